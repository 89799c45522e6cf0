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
}
