/*
 * Serves page-level web methods that client script calls for status and session state. Most are
 * independent queries: lock state, server time, message and new-device indicators, and
 * authorization of the cloud house base. GetCallPanel reads the current panel's call-panel command
 * and clears it, reaching the panel through HbaCurrentPanel, which rebuilds a HouseBaseAccess from
 * the current request on each use. SetLastAccessed and IsInactiveTooLong share the session's
 * LastAccessed value. The three string methods share Temp_ session keys, and SetStringToSession
 * issues the key the other two need.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Log;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Microsoft.AspNet.Identity;
using ScriptRunner;
using static Microsoft.AspNet.Identity.IdentityExtensions;

public partial class Panels_Computer_Main_AjaxUpdate : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    [WebMethod(EnableSession = true)]
    public static bool IsVisiLocked()
    {
        return SecurityHelper.IsVisiLocked;
    }

    [WebMethod(EnableSession = true)]
    public static string GetDateTime()
    {
        // Formats the server's local time, taking day and month names from the current culture.
        return DateTime.Now.ToString("ddd, d. MMMM yyyy HH:mm:ss");
    }

    [WebMethod(EnableSession = true)]
    public static string GetCallPanel()
    {
        HouseBaseAccess hba = HbaCurrentPanel;
        //Check for call panel cmd
        string wwwAddr = String.Empty;
        // The file sits in the current panel's folder; a missing or empty file makes the method
        // return null.
        string filePath = Path.Combine(hba.HauseBasePath, "CallPanel.txt");
        if (File.Exists(filePath))
        {
            wwwAddr = File.ReadAllText(Path.Combine(hba.HauseBasePath, "CallPanel.txt"));
        }
        if (!String.IsNullOrEmpty(wwwAddr))
        {
            // Clears the CallPanel text entry, then runs the optional Prg_CallPanel script and
            // logs the caller's address with the URL.
            hba.WriteText("CallPanel", String.Empty);

            if (hba.ExistsText("Prg_CallPanel"))
            {
                ScriptRunnerWrapper.RunScript(new HBNode(hba.HauseBasePath), "Prg_CallPanel");
            }

            // Write to Eventlog
            hba.WriteEventLog(HttpContext.Current.Request.UserHostAddress + " - CallPanel executed with URL '" + wwwAddr + "'");

            return wwwAddr;
        }

        return null;
    }

    [WebMethod(EnableSession = true)]
    public static string GetMessagingImage()
    {
        string path = Path.Combine(Visi2Helper.HouseBasePath, "Controls/Messageing/Chanels/Local/In/InBox/");

        // Folders are checked by priority: Alert, Warning, Info, Message. The first that holds any
        // .txt file decides, so with Warning and Info both filled the result is NewMessageYellow.
        // Directory.GetFiles throws if a folder is missing.
        if (Directory.GetFiles(Path.Combine(path, "Alert"), "*.txt").Length > 0)
            return "NewMessageRed";

        if (Directory.GetFiles(Path.Combine(path, "Warning"), "*.txt").Length > 0)
            return "NewMessageYellow";

        if (Directory.GetFiles(Path.Combine(path, "Info"), "*.txt").Length > 0)
            return "NewMessageBlue";

        if (Directory.GetFiles(Path.Combine(path, "Message"), "*.txt").Length > 0)
            return "NewMessageGreen";

        return null;
    }

    [WebMethod(EnableSession = true)]
    public static int CheckForNewDevices()
    {
        // HasNewDevices(1) is only asked once HasNewDevices(0) is true. Neither true gives 0, only
        // the first gives 1, and both give 2.
        if (HBZeroConfigNewDevice.HasNewDevices(0))
        {
            if (HBZeroConfigNewDevice.HasNewDevices(1))
            {
                return 2;
            }
            return 1;
        }
        return 0;
    }

    [WebMethod(EnableSession = true)]
    public static int CheckForCartItems()
    {
        return 0;
    }

    [WebMethod(EnableSession = true)]
    public static void SetLastAccessed()
    {
        HttpContext.Current.Session["LastAccessed"] = DateTime.Now;
    }

    [WebMethod(EnableSession = true)]
    public static bool IsInactiveTooLong()
    {
        // A first call with no stored time starts the clock now, so that call returns false.
        if (HttpContext.Current.Session["LastAccessed"] == null)
        {
            HttpContext.Current.Session["LastAccessed"] = DateTime.Now;
        }

        DateTime lastAccessed = (DateTime)HttpContext.Current.Session["LastAccessed"];
        DateTime tenMinsLater = lastAccessed.AddHours(1); // 1 Stunde altes Session-Limit

        // For example, a last access at 10:00 makes any call after 11:00 return true and clear the
        // session.
        if (DateTime.Now > tenMinsLater)
        {
            Visi2Helper.ClearSession(true);
            return true;
        }
        return false;
    }

    [WebMethod(EnableSession = true)]
    public static string SetStringToSession(string s)
    {
        // The random key lets one session hold several values. The key is returned even when no
        // session exists, and GetStringFromSession then returns an empty string for it.
        string id = "Temp_" + Guid.NewGuid();
        if (HttpContext.Current.Session != null)
        {
            HttpContext.Current.Session[id] = s;
        }
        return id;
    }

    [WebMethod(EnableSession = true)]
    public static string GetStringFromSession(string id)
    {
        if (!String.IsNullOrEmpty(id) && HttpContext.Current.Session != null && HttpContext.Current.Session[id] != null)
        {
            return (string)HttpContext.Current.Session[id];
        }
        return String.Empty;
    }

    [WebMethod(EnableSession = true)]
    public static void DeleteStringFromSession(string id)
    {
        if (!String.IsNullOrEmpty(id) && HttpContext.Current.Session != null && HttpContext.Current.Session[id] != null)
        {
            // Setting null leaves the key in place, but GetStringFromSession treats it as missing.
            HttpContext.Current.Session[id] = null; ;
        }
    }

    [WebMethod(EnableSession = true)]
    public static string Authenticated()
    {
        // Returns local outside the cloud. Otherwise it returns the house base GUID or DENIED, or
        // an empty string when the request is unauthenticated, no base is known, or an exception
        // occurs.
        if (!CloudDataStoreHelper.IsCloud) return "local";
        String result = "";

        try
        {
            string currentBase = HttpContext.Current.Session["HouseBaseGuid"] != null ? HttpContext.Current.Session["HouseBaseGuid"].ToString() : "";

            if (HttpContext.Current.Request.IsAuthenticated && String.IsNullOrWhiteSpace(currentBase))
            {
                // With no base in the session, the last accessed one is read from the user's
                // folder under the CloudDataStore setting and cached in the session for later
                // calls.
                string userRoot = Path.Combine(System.Web.Configuration.WebConfigurationManager.AppSettings["CloudDataStore"], "UserBases", HttpContext.Current.User.Identity.GetUserId()); 
                HBNode node = new HBNode(userRoot);
                var lastAccessed = node.ReadText("LastAccessedHouseBase", "", false);
                currentBase = lastAccessed;
                HttpContext.Current.Session["HouseBaseGuid"] = currentBase;
            }

            if (HttpContext.Current.Request.IsAuthenticated && !String.IsNullOrWhiteSpace(currentBase))
            {
                result = CloudDataStoreHelper.IsUserAllowedHouseBase(HttpContext.Current.User.Identity.GetUserId(), currentBase) ? currentBase : "DENIED";
            }

        }
        catch(Exception ex)
        {
            if (!CloudDataStoreHelper.IsCloud)
            {
                DebugLogger.LogVisi("Authenticated->Exception: " + ex.Message, null);
            }
            else
            {
                CloudDataStoreHelper.LogCloudData("Authenticated->Exception: " + ex.Message);
            }
        }

        return result;
    }

    static HouseBaseAccess HbaCurrentPanel
    {
        get
        {
            Visi2Helper visi2Helper = new Visi2Helper(HttpContext.Current.Request);
            // Builds a new access object for the request's panel folder under Sensors\MMIs on each
            // read.
            return new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + visi2Helper.Panel);
        }
    }
}
