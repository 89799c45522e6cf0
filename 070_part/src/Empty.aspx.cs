/*
 * A blank ASP.NET page whose load handler does nothing.
 */
using System.Web.UI.HtmlControls;

/// <summary>
/// Blank page
/// </summary>
public class Panels_Computer_Main_Empty : System.Web.UI.Page
{
    protected HtmlForm form1;

    protected void Page_Load(object sender, System.EventArgs e)
    {
    }
}
