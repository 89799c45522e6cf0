/*
 * Handles the detector pop-up. Page_Load resolves the path query parameter under the house base
 * directory into a HouseBaseAccess, keeps the first request's referrer, and hides the settings
 * button for users who lack SensorSettings_Edit. ButtonCfgClicked runs after Page_Load in the page
 * lifecycle and turns the entry name and referrer into a configuration URL that the top window
 * loads into the current iframe.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public class Panels_Computer_Assistants_SetDetector_PopUpDetector : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Fields

    protected ASP.usercontrols_button_ascx ButtonCfg;
    private HouseBaseAccess houseBaseAccess;

    #endregion Fields

    #region Properties

    protected DefaultProfile Profile { get { return (DefaultProfile)(Context.Profile); } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)(Context.ApplicationInstance); } }

    #endregion Properties

    #region Methods

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string url = PopUpInfo.Get(PopUpType.Detector).ConfigPage;

        // Both values are URL-encoded so they stay intact as query parameters.
        url += "?entryname=" + Visi2Helper.UrlEncode(((HBA)this.houseBaseAccess).EntryName);
        url += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
    protected void Page_Load(object sender, EventArgs e)
    {
        this.houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(ResolveHousePath(HttpUtility.UrlDecode(Request.QueryString["path"])));
        if (!IsPostBack)
        {
            // The referrer is captured only on the first request, because a postback's referrer
            // would be this page itself.
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        // hiding the edit button if the current user has not write permissions
        if (!SecurityHelper.HasRight("SensorSettings_Edit", null))
        {
            this.ButtonCfg.Visible = false;
        }
    }

    /// <summary>
    /// Returns basePath + relativePath unchanged, but only after checking that its normalized form
    /// equals the normalized base or lies below it. For example, with base C:\House\, the path
    /// ..\Windows normalizes to C:\Windows and throws HTTP 400, while Floor1\Room becomes
    /// C:\House\Floor1\Room and passes. Adding the separator before StartsWith keeps C:\HouseX from
    /// counting as inside C:\House.
    /// </summary>
    private static string ResolveHousePath(string relativePath)
    {
        string basePath = Visi2Helper.HouseBasePath;
        string combined = basePath + relativePath;
        string fullBase = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string fullPath = Path.GetFullPath(string.IsNullOrEmpty(combined) ? "." : combined)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        if (!string.Equals(fullPath, fullBase, StringComparison.OrdinalIgnoreCase)
            && !fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid path.");
        }
        return combined;
    }

    #endregion Methods
}
