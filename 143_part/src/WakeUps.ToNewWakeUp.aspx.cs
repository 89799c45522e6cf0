/*
 * Offers one button that redirects the browser to the page for creating a new wake-up; page load
 * does nothing.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using Remoting;
using Member;

public partial class Panels_PDA_Assistant_WakeUps : Visi2PageBase
{ 
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    protected void ButtonNewWakeUpClicked(object sender, System.EventArgs e)
    {
        Response.Redirect("NewWakeUp.aspx");
    }
}
