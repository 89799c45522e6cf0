/*
 * Code-behind for the splash page; its load handler does nothing.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Main_SplashScreen : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {

    }
}
