/*
 * Makes a page element clickable so that it calls the client-side Text_Anzeigen function with both
 * elements' rendered IDs, and gives it a random id2 attribute on each load.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public class Panels_PDA_Assistant_PanelConfig : Visi2PageBase
{
    protected HtmlGenericControl Anzeige;
    protected HtmlGenericControl DivAnzeige;

    protected void Page_Load(object sender, EventArgs e)
    {
        // ClientID is passed because ASP.NET can prefix server IDs when rendering, so the script
        // needs the rendered IDs.
        Anzeige.Attributes["onclick"] = "Text_Anzeigen('" + Anzeige.ClientID + "','" + DivAnzeige.ClientID + "','Anzeige')";
        // Next() returns a nonnegative int, giving values such as Anzeige12345.
        Anzeige.Attributes["id2"] = "Anzeige" + new Random().Next();

    }
}
