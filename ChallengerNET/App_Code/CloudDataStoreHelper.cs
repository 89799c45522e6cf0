using System.Diagnostics;
using System.IO;
using System.Web;
using System.Web.Configuration;

/// <summary>
/// The cloud mode of the site: it runs in the cloud when web.config names the cloud data store
/// (appSettings CloudDataStore); here it runs on the house's own server.
/// </summary>
public static partial class CloudDataStoreHelper
{
    public static bool IsCloud
    {
        get { return !string.IsNullOrEmpty(WebConfigurationManager.AppSettings["CloudDataStore"]); }
    }

    /// <summary>
    /// Ends the user's session and goes to the cloud's start page.
    /// </summary>
    public static void Logout()
    {
        HttpContext.Current.Session.Abandon();
        string cloudUrl = WebConfigurationManager.AppSettings["CloudUrl"];
        HttpContext.Current.Response.Redirect(string.IsNullOrEmpty(cloudUrl) ? "~/" : cloudUrl);
    }

    /// <summary>
    /// Whether the cloud user may use the house base: the user's node in the cloud data store
    /// (UserBases/&lt;user id&gt;) holds one sub-node per house base they may use.
    /// </summary>
    public static bool IsUserAllowedHouseBase(string userId, string houseBaseGuid)
    {
        return !string.IsNullOrEmpty(userId) && !string.IsNullOrEmpty(houseBaseGuid)
            && Directory.Exists(Path.Combine(WebConfigurationManager.AppSettings["CloudDataStore"], "UserBases", userId, houseBaseGuid));
    }

    /// <summary>
    /// The cloud's log of the site, written to the trace output.
    /// </summary>
    public static void LogCloudData(string text)
    {
        Trace.WriteLine(text, "Cloud");
    }
}
