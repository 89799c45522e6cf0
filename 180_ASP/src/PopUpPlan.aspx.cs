/*
 * Page class with an empty load handler, adding no server-side behaviour.
 */
using System;
using System.Web;
using System.Web.UI;

public partial class Panels_Computer_Map_PopUpPlan : System.Web.UI.Page
{

    protected void Page_Load(object sender, EventArgs e)
    {
    }

}
