/*
 * Shows a lock screen that unlocks only with the correct keypad password. Page_Load picks the
 * return address from the Base64 "referer" query value and keeps it only if it is a local path. A
 * correct password writes Locked=false to the VisiLock store and redirects to that address.
 */
using System;
using System.Web;
using InterfacesAndClasses;
using System.IO;

public partial class Panels_Computer_Assistants_Security_Locking : System.Web.UI.Page
{
    private string _referer;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Page_Load runs on every request, postbacks included, so _referer is set again before
        // KeyPadOkClicked reads it.
        _referer = "/Visi2/";
        if (!string.IsNullOrEmpty(Request.QueryString["referer"]))
        {
            string decodedReferer = Visi2Helper.Base64Decode(Request.QueryString["referer"]);
            if (IsLocalUrl(decodedReferer))
                _referer = decodedReferer;
        }
        Visi2Helper helper = new Visi2Helper(Request);
        helper.InitBackgroundIfStandalone(Request, Page, Server, PageBody, PageDiv, true, "000000", "70");
    }

    protected void KeyPadOkClicked(object sender, EventArgs e)
    {
        HouseBaseAccess DataAccess = new HouseBaseAccess(Path.Combine ( Visi2Helper.HouseBasePath, "System", "Security", "VisiLock"));
        if (!SecurityHelper.ComparePasswords(DataAccess, Keypad.KeyPadText))
            div_error.InnerText = Resources.Resource.INVALID_PASSWORD;
        else
        {
            DataAccess.WriteText("Locked", "false");
            Response.Redirect(_referer);
        }
    }

    private static bool IsLocalUrl(string url)
    {
        // Accepts only paths that start with a single slash. "/Visi2/x" passes, but "//host" or
        // "/\host" would point the browser at another host, so they fall back to the default.
        return !string.IsNullOrEmpty(url)
            && url[0] == '/'
            && (url.Length == 1 || (url[1] != '/' && url[1] != '\\'));
    }
}
