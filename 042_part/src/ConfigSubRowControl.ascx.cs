/*
 * A lighter row variant with a title, a subtitle and templated content in a table. It shares the
 * border and system-settings behaviour of the main row control. Its system layout, however, clears
 * the label classes, right-aligns the edit area and removes the content padding instead of
 * indenting.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigSubRowControl : System.Web.UI.UserControl
{
    /// <summary>
    /// Captured while the markup is parsed and instantiated into ContentPlaceHolder in OnInit; it
    /// stays null when no content is declared.
    /// </summary>
    ITemplate contentTemplate;

    #region -------------------------------------------------------- public properties

    [PersistenceMode(PersistenceMode.InnerProperty)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content
    {
        set { contentTemplate = value; }
    }

    public String Title
    {
        get { return TitleLabel.Text; }
        set { TitleLabel.Text = value; }
    }

    public String Subtitle
    {
        get { return SubtitleLabel.Text; }
        set { SubtitleLabel.Text = value; }
    }

    public Boolean ShowBorders
    {
        get { return Convert.ToBoolean(ViewState["SHOW_BORDERS"]); }
        set { ViewState["SHOW_BORDERS"] = value; updateView(); }
    }

    public Boolean UseSystemSettings
    {
        get { return Convert.ToBoolean(ViewState["USE_SYSTEM_SETTING"]); }
        // Only true applies the layout; false is stored but changes nothing on screen.
        set { ViewState["USE_SYSTEM_SETTING"] = value; if (value == true) updateSystemView(); }
    }

    #endregion

    #region -------------------------------------------------------- protected events

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);

        if (contentTemplate != null)
            contentTemplate.InstantiateIn(ContentPlaceHolder);
    }

    #endregion

    #region -------------------------------------------------------- private methodes

    void updateView()
    {
        if (ShowBorders == true)
        {
            Table.BorderColor = System.Drawing.Color.LightGray;
            Table.BorderWidth = 2;
        }
        else
        {
            Table.BorderColor = System.Drawing.Color.White;
            Table.BorderWidth = 0;
        }
    }

    void updateSystemView()
    {
        if (UseSystemSettings == true)
        {
            Table.CssClass = "ConfigRow";

            // Empty strings remove any CSS class the labels had from markup.
            TitleLabel.CssClass = "";
            SubtitleLabel.CssClass = "";

            EditElement.Style.Value = "text-align: right";

            ContentPlaceHolder.Style.Value = "";
        }
    }

    #endregion
}
