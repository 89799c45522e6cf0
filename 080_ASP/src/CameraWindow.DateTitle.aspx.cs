/*
 * Sets the page's title literal on every load, postbacks included, to "Videos vom" plus today's
 * date.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_VideoCamera_CameraWindow : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // DateTime.Now reads the server's local clock, not the viewer's.
        LiteralTitle.Text = "Videos vom " + Tools.DateTools.DateTimeToDateString(DateTime.Now);
    }
}
