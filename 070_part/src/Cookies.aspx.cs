using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

/// <summary>
/// Lists all cookies that the browser sent to the server
/// </summary>
public class Panels_Computer_Main_Cookies : Lanrovia2PageBase
{
    protected HtmlGenericControl CookiesAspNet;
    protected HtmlGenericControl CookiesJavascript;
    protected HtmlForm form1;

    /// <summary>
    /// Lists cookies sent with the request
    /// </summary>
    protected void Page_Load(object sender, System.EventArgs e)
    {
        // Only name and value reach the server; Path stays "/" unless set, so the path note rarely
        // shows.
        foreach (string s in Request.Cookies.AllKeys)
        {
            System.Web.HttpCookie c = Request.Cookies[s];
            Literal literal = new Literal();
            string path = (c.Path != "/") ? " (path='" + System.Web.HttpUtility.HtmlEncode(c.Path) + "')" : string.Empty;
            // Name, value and path are HTML-encoded because cookie text comes from the client and
            // is written into the page as markup.
            literal.Text = System.Web.HttpUtility.HtmlEncode(c.Name) + " = " + System.Web.HttpUtility.HtmlEncode(c.Value) + path + "<br/>";
            CookiesAspNet.Controls.Add(literal);
        }
    }
}
