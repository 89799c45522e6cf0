using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

public class Panels_Computer_Main_Cookies : Visi2PageBase, IRequiresSessionState
{
  protected HtmlGenericControl CookiesAspNet;
  protected HtmlGenericControl CookiesJavascript;
  protected HtmlForm form1;
  protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
  protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
  protected void Page_Load(object sender, EventArgs e)
  {
    foreach (string key in Request.Cookies.AllKeys) {
      HttpCookie cookie = Request.Cookies[key];

      Literal lbl = new Literal();
      // Root-path cookies get no suffix. A cookie on "/pos" shows as ", Path:'/pos'".
      string pah = cookie.Path == "/" ? "" : ", Path:'" + HttpUtility.HtmlEncode(cookie.Path) + "'";
      // Name, value and path are HTML-encoded because a Literal writes its Text into the page
      // unchanged.
      lbl.Text = HttpUtility.HtmlEncode(cookie.Name) + ": Value:'" + HttpUtility.HtmlEncode(cookie.Value) + "'" + pah + "<br />";
      CookiesAspNet.Controls.Add(lbl);
    }
  }
}
