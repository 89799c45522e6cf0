/*
 * Redirects every request for this page to the computer panel's main page, keeping its query
 * string.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class PC_Default : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // Url.Query already starts with "?" or is empty, so appending it directly gives a valid
        // URL.
        Response.Redirect(ResolveClientUrl("~/Panels/Computer/Main/Main.aspx" + Request.Url.Query));
    }
}
