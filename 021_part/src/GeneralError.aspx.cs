/*
 * Shows the most recently recorded error once, reading it from application state first and from
 * session state otherwise, and then deleting it. The first request carries no "redirected" query
 * value and only emits a script that reloads the page with redirected=true, through the top frame
 * if it has an Anzeige member or else directly. On that second request the five error values go to
 * ErrorHandler.RaiseError and are rendered into title, content2 and infos. A shorter HTML block
 * without the stack trace is built in parallel in _emailBody. PrepareEmail turns both blocks into
 * a mailto link in HiddenFieldEmail, and the home button navigates to the URL kept in
 * HiddenFieldUrlReferer.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Text.RegularExpressions;
using System.Web;
using System.Text;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class Errors_GeneralError : Page
{
    /// <summary>
    /// Collects the detail rows without the stack trace, from the Type/URL/Source rows through the
    /// environment rows; PrepareEmail uses it as the short mail body.
    /// </summary>
    private string _emailBody = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Both flags are taken before the redirect check, but nothing is consumed on the first
        // pass, so the stored error is still there when the redirected request arrives.
        bool orgApplicationObjectUsed = Application["Visi2_LastError_Message"] != null;
        bool orgSessionObjectUsed = Session["Visi2_LastError_Message"] != null;

        string requestRedirectedStartupParameter = Request.QueryString["redirected"];

        if (string.IsNullOrEmpty(requestRedirectedStartupParameter))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty,
                "if (top != null && top.Anzeige != null) top.setUrlOfCurrentIframe('/Visi2/errors/GeneralError.aspx?redirected=true'); else location.href = '/Visi2/errors/GeneralError.aspx?redirected=true';", true);
            return;
        }

        string message;
        string type;
        string url;
        string source;
        string stacktrace;

        // Application state wins when both stores hold an error, and the session entries then stay
        // in place for a later request. Removing the entries means a reload of this page falls
        // through to the "no longer available" branch.
        if (orgApplicationObjectUsed)
        {
            // A missing key becomes an empty string, so the matching row is skipped later by the
            // IsNullOrEmpty checks.
            message = Application["Visi2_LastError_Message"] != null ? (string)Application["Visi2_LastError_Message"] : string.Empty;
            type = Application["Visi2_LastError_Type"] != null ? (string)Application["Visi2_LastError_Type"] : string.Empty;
            url = Application["Visi2_LastError_Url"] != null ? (string)Application["Visi2_LastError_Url"] : string.Empty;
            source = Application["Visi2_LastError_Source"] != null ? (string)Application["Visi2_LastError_Source"] : string.Empty;
            stacktrace = Application["Visi2_LastError_Stacktrace"] != null ? (string)Application["Visi2_LastError_Stacktrace"] : string.Empty;

            //Clears the error of the Application approach
            Application.Remove("Visi2_LastError_Message");
            Application.Remove("Visi2_LastError_Type");
            Application.Remove("Visi2_LastError_Url");
            Application.Remove("Visi2_LastError_Source");
            Application.Remove("Visi2_LastError_Stacktrace");
        }
        else if (orgSessionObjectUsed)
        {
            message = Session["Visi2_LastError_Message"] != null ? (string)Session["Visi2_LastError_Message"] : string.Empty;
            type = Session["Visi2_LastError_Type"] != null ? (string)Session["Visi2_LastError_Type"] : string.Empty;
            url = Session["Visi2_LastError_Url"] != null ? (string)Session["Visi2_LastError_Url"] : string.Empty;
            source = Session["Visi2_LastError_Source"] != null ? (string)Session["Visi2_LastError_Source"] : string.Empty;
            stacktrace = Session["Visi2_LastError_Stacktrace"] != null ? (string)Session["Visi2_LastError_Stacktrace"] : string.Empty;

            //Clears the error of the Session approach
            Session.Remove("Visi2_LastError_Message");
            Session.Remove("Visi2_LastError_Type");
            Session.Remove("Visi2_LastError_Url");
            Session.Remove("Visi2_LastError_Source");
            Session.Remove("Visi2_LastError_Stacktrace");
        }
        else
        {
            // Nothing is stored, so only a short notice is shown, and the details and email
            // buttons are removed from their parent so they are not rendered.
            title.InnerText = Resources.Resource.MSG_ERR_ERROR_IN_VISI;

            content2.InnerHtml = Resources.Resource.MSG_ERR_ERROR_NO_LONGER_AVAILIBLE;
            content2.InnerHtml += "<br/><br/>";

            ButtonDetails.Parent.Controls.Remove(ButtonDetails);
            ButtonEmail.Parent.Controls.Remove(ButtonEmail);
            return;
        }

        // The error is passed on, with 0 as the second argument, before any markup is built.
        ErrorHandler.RaiseError(url, 0, message, stacktrace);

        title.InnerText = Resources.Resource.MSG_ERR_ERROR_IN_VISI;

        content2.InnerHtml = Resources.Resource.MSG_ERR_ERROR_OCCURED + ":<br/>\n";
        if (!string.IsNullOrEmpty(message))
            content2.InnerHtml += "<b>" + HttpUtility.HtmlEncode(message) + "</b><br/><br/>\n";

        // The "unhandled" heading appears only for errors taken from application state.
        if (orgApplicationObjectUsed)
            infos.InnerHtml += "<b>" + Resources.Resource.MSG_ERR_ERROR_UNHANDLED + "</b><br/>\n";

        if (!string.IsNullOrEmpty(message))
            infos.InnerHtml += "<b>" + Resources.Resource.MESSAGE + ": </b>" + HttpUtility.HtmlEncode(message) + "<br/>\n";

        if (!string.IsNullOrEmpty(type))
            infos.InnerHtml += "<b>" + Resources.Resource.TYPE + ": </b>" + HttpUtility.HtmlEncode(type) + "<br/>\n";

        if (!string.IsNullOrEmpty(url))
            infos.InnerHtml += "<b>" + Resources.Resource.URL + ": </b>" + HttpUtility.HtmlEncode(url) + "<br/>\n";

        if (!string.IsNullOrEmpty(source))
            infos.InnerHtml += "<b>" + Resources.Resource.SOURCE + ": </b>" + HttpUtility.HtmlEncode(source) + "<br/>\n";

        // The snapshot is taken before the stack trace is appended. The mail's short body
        // therefore omits the stack trace, while infos, used as the long body, includes it.
        _emailBody = infos.InnerHtml;

        if (!string.IsNullOrEmpty(stacktrace))
            infos.InnerHtml += "<b>" + Resources.Resource.STACKTRACE + ": </b><br/>\n" + HttpUtility.HtmlEncode(stacktrace) + "<br/><br/>\n\n";

        //Location and owner
        string locationOwner = "<b>" + Resources.Resource.OWNER + ": </b>" + HttpUtility.HtmlEncode(GetOwnerAndLocation()) + "<br/>\n";
        infos.InnerHtml += locationOwner;
        _emailBody += locationOwner;

        //Serial
        string serial = "<b>" + Resources.Resource.SERIAL + ": </b>" + HttpUtility.HtmlEncode(GetSerial()) + "<br/>\n";
        infos.InnerHtml += serial;
        _emailBody += serial;

        //Visi Version
        string version = "<b>" + Resources.Resource.VISI_VERSION + ": </b>" + Visi2Helper.GetVisiVersion() + "<br/>\n";
        infos.InnerHtml += version;
        _emailBody += version;

        //Browser version
        string browser = "<b>" + Resources.Resource.BROWSER_VERSION + ": </b>" + HttpUtility.HtmlEncode(HttpContext.Current.Request.UserAgent) + "<br/>\n";
        infos.InnerHtml += browser;
        _emailBody += browser;

        //.Net framework version
        string framework = "<b>" + Resources.Resource.NET_FRAMEWORK + ": </b>" + Environment.Version + "<br/>\n";
        infos.InnerHtml += framework;
        _emailBody += framework;

        // The raw error message becomes the mail subject.
        PrepareEmail(message, _emailBody, infos.InnerHtml);

        //Record last page before error occured
        HiddenFieldUrlReferer.Value = url;
    }

    /// <summary>
    /// Joins Owner and Location with " / " and collapses every whitespace run to one space, so "A\n
    /// B" and "C" give "A B / C". If the house base is absent, the result is empty.
    /// </summary>
    private static string GetOwnerAndLocation()
    {
        string ret = string.Empty;

        HouseBaseAccess houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath);
        if (houseBaseAccess.Exists())
        {
            ret += houseBaseAccess.ReadText("Owner", string.Empty) + " / ";
            ret += houseBaseAccess.ReadText("Location", string.Empty);

            ret = Regex.Replace(ret, @"\s+", " ");
        }

        return ret;
    }

    /// <summary>
    /// An existing house base without a Serial entry yields "0", and a missing house base yields an
    /// empty string.
    /// </summary>
    private static string GetSerial()
    {
        string ret = string.Empty;

        HouseBaseAccess houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath);
        if (houseBaseAccess.Exists())
        {
            return houseBaseAccess.ReadText("Serial", "0");
        }

        return ret;
    }

    private void PrepareEmail(string mailTitle, string message, string longmessage)
    {
        // The short body loses its bold and break tags, so each "<br/>\n" leaves a plain newline,
        // and entities are decoded. The long body is only decoded and keeps its tags.
        message = message.Replace("<b>", string.Empty);
        message = message.Replace("</b>", string.Empty);
        message = message.Replace("<br/>", string.Empty);
        message = HttpUtility.HtmlDecode(message);
        longmessage = HttpUtility.HtmlDecode(longmessage);

        string title = UrlEncodeUTF8("[Visi2] " + mailTitle);
        string bodyLong = UrlEncodeUTF8(longmessage);
        string bodyShort = UrlEncodeUTF8(message);

        string prefix = "mailto:report@support.example?subject=" + title + "&body=";

        // The long body is used only if the whole link stays within 1950 characters. For example,
        // with an 80-character prefix, an encoded long body of 2000 characters exceeds 1870, so
        // the short body is used. The short body itself is not length-checked.
        if (bodyLong.Length > 1950 - prefix.Length)
            prefix += bodyShort;
        else
            prefix += bodyLong;

        HiddenFieldEmail.Value = prefix;
    }

    private string UrlEncodeUTF8(string s)
    {
        // HttpUtility.UrlEncode writes spaces as "+", which a mailto link would keep literally, so
        // each one is replaced by "%20".
        return HttpUtility.UrlEncode(Encoding.GetEncoding("UTF-8").GetBytes(s)).Replace("+", "%20");
    }

    protected void ButtonHomeClicked(object sender, EventArgs e)
    {
        // Goes back to the URL of the page where the error occurred, as stored during Page_Load.
        Visi2Helper.RefreshPage(this, true, true, true, HiddenFieldUrlReferer.Value);
    }
}
