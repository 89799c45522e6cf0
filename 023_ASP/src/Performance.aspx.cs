/*
 * Empty Page_Load on a Visi2PageBase subclass, so any behaviour comes from the base class and the
 * markup.
 */
using System;
using System.Web;
using InterfacesAndClasses;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

public partial class Panels_Computer_Main_Performance : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }
}
