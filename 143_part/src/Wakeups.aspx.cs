/*
 * Builds a list of one button per subdirectory of REPEATINGALARMS/LISTS under the house base path.
 * Each button shows the entry's localized LABEL and opens panelconfig.aspx for that entry through
 * client script. Page_Load sets the title and rebuilds the list on every request, including
 * postbacks, while the new-entry handler redirects to wakeupconfig.aspx.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.IO;
using InterfacesAndClasses;

public partial class Panels_PDA_Assistant_WakeUps : Visi2PageBase
{
    protected HtmlGenericControl pdatitle;
    protected HtmlGenericControl content;

    protected void Page_Load(object sender, EventArgs e)
    {
        pdatitle.InnerText = "Weckz√§hlungen";
        InitData();
    }

    private void InitData()
    {
        // Each subdirectory is one entry, and an empty directory yields no buttons.
        foreach (string filename in Directory.GetDirectories(Path.Combine(Visi2Helper.HouseBasePath, "REPEATINGALARMS", "LISTS")))
        {
            HouseBaseAccess houseBaseAccess = new HouseBaseAccess(filename);

            string name = houseBaseAccess.ReadText("LABEL", houseBaseAccess.EntryName);

            name = new Visi2Helper(Request).GetLocalizedText(name);

            UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            button.Width = 280;
            button.Height = 50;
            button.Opaque = "true";
            button.Text = Visi2Helper.UrlEncode(name);
            string jscode = "panelconfig.aspx?HBlist=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
            // Returning false cancels the button's postback, so only the client-side OnOpenConfig
            // call runs.
            button.OnClientClick = "javascript:OnOpenConfig('" + jscode + "');return false;";
            button.GetImageButton().Attributes["data-external-link"] = "true";
            content.Controls.Add(button);
            Literal linebreak = new Literal();
            linebreak.Text = "<br />";
            // The line break after each button stacks the buttons vertically.
            content.Controls.Add(linebreak);
        }
    }

    protected void ButtonNewWakeUpClicked(object sender, EventArgs e)
    {
        Response.Redirect("wakeupconfig.aspx");
    }
}
