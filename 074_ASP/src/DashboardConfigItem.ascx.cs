/*
 * Code-behind for one dashboard configuration entry. The protected fields receive the controls
 * built from its markup, and Page_Load copies a Favorite and the Recommend flag into them.
 * Favorite must be assigned before Load, because it is read with no null check.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBFavorites;

public class Panels_Computer_Dashboard_DashboardConfigItem : UserControl
{
    protected HiddenField SelectedPriority;
    protected HiddenField HiddenFieldDescription;
    protected ASP.usercontrols_bootstrapbutton_ascx ToogleItem;
    protected Label ItemLabel;
    protected TextBox DescTextBox;
    protected DropDownList PriorityDropdown;
    protected Panel PrioPanel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ExtraConfigPanel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl RecommendedPanel;

    protected System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile) Context.Profile;
    protected ASP.global_asax ApplicationInstance => (ASP.global_asax) Context.ApplicationInstance;

    public Favorite Favorite { get; set; }
    public Boolean Recommend { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Shows Description unless it is null, empty or whitespace; in that case NodeName is shown
        // instead.
        ItemLabel.Text = !String.IsNullOrWhiteSpace(Favorite.Description) ? Favorite.Description : Favorite.NodeName;
        ExtraConfigPanel.Attributes["style"] = Favorite.IsAdded ? "" : "display:none !important";
        ToogleItem.SetAttribute("type", $"{Favorite.Type:G}");
        ToogleItem.SetAttribute("entryName", Favorite.NodeName);
        ToogleItem.SetAttribute("btnVisible", Favorite.IsAdded ? "true" : "false");
        DescTextBox.Text = Favorite.Description;
        // Selects the item whose value equals Index; for example, 3 selects PRIORITY_HIGH.
        PriorityDropdown.SelectedValue = Favorite.Index.ToString();
        RecommendedPanel.Visible = Recommend;
    }
}
