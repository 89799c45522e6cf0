/*
 * Menu page whose button handlers redirect the browser to the configuration or wake-up pages;
 * loading the page does no work.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_PDA_Assistant_Assistants : Visi2PageBase
{ 

    protected void Page_Load(object sender, EventArgs e)
    {

    }

    protected void ButtonPanelConfigClicked(object sender, System.EventArgs e)
    {
        // Relative URL, resolved against this page's folder.
        Response.Redirect("Configuration.aspx");
    }

    protected void ButtonWakeUpClicked(object sender, System.EventArgs e)
    {
        Response.Redirect("WakeUps.aspx");
    }

}
