/*
 * Each load delegates to Visi2Helper.RefreshPage, passing this page, three true flags and null.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Main_Refresh : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.RefreshPage(this, true, true, true, null);
    }
}
