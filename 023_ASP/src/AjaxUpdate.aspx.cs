/*
 * Static page methods that browser script can call over AJAX, each answering one small status
 * query for a panel. GetCallPanel and IsInactiveTooLong write to the house event log, prefixing
 * each entry with the caller's host address. SetLastAccessed and IsInactiveTooLong share the
 * session key "LastAccessed": the first stamps activity and the second compares it with a one-hour
 * limit. CreateHouseBaseAccess picks the data location from the panel named by the current
 * request, so it relies on HttpContext.Current.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Services;
using InterfacesAndClasses;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Drawing;

public partial class Panels_Computer_Main_AjaxUpdate : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    [WebMethod]
    public static bool IsVisiLocked()
    {
        return SecurityHelper.IsVisiLocked;
    }

    [WebMethod]
    public static string GetDateTime()
    {
        // "HH" is the 24-hour clock, so a quarter past two in the afternoon gives "14:15:00".
        return DateTime.Now.ToString("HH:mm:ss");
    }

    [WebMethod]
    public static string GetCallPanel()
    {
        HouseBaseAccess houseBaseAccess = CreateHouseBaseAccess();

        string callPanel = string.Empty;

        // An existing but empty file is treated like a missing one, and both cases end in a null
        // result.
        if (File.Exists(Path.Combine(houseBaseAccess.HauseBasePath, Visi2Helper.MESSAGE_FILE)))
        {
            callPanel = File.ReadAllText(Path.Combine(houseBaseAccess.HauseBasePath, Visi2Helper.MESSAGE_FILE));
        }

        if (!string.IsNullOrEmpty(callPanel))
        {
            // The CALL_INFO_NUM entry is cleared and the call is logged only when the message text
            // is non-empty.
            houseBaseAccess.WriteText(HouseBaseAccess.CALL_INFO_NUM, string.Empty);
            houseBaseAccess.WriteEventLog(HttpContext.Current.Request.UserHostAddress + ";Call;OK;" + callPanel + ";");
            return callPanel;
        }

        return null;
    }

    [WebMethod]
    public static string GetMessagingImage()
    {
        string dataDir = Path.Combine(Visi2Helper.HouseBasePath, "data");
        // The patterns are tested in a fixed order and the first match wins, so if both vskype and
        // vmsn files exist the Skype icon is returned.
        if (Directory.GetFiles(dataDir + @"\VISIMail", "vskype*.html").Length > 0)
        {
            return Visi2Helper.SKYPE_ICON;
        }

        if (Directory.GetFiles(dataDir + @"\VISIMail", "vmsn*.html").Length > 0)
        {
            return Visi2Helper.MSN_ICON;
        }

        if (Directory.GetFiles(dataDir + @"\VISIMail", "vfacebook*.html").Length > 0)
        {
            return Visi2Helper.FACEBOOK_ICON;
        }

        if (Directory.GetFiles(dataDir + @"\VISIMail", "gmail*.html").Length > 0)
        {
            return Visi2Helper.GMAIL_ICON;
        }

        return null;
    }

    [WebMethod(EnableSession = true)]
    public static void SetLastAccessed()
    {
        HttpContext.Current.Session["LastAccessed"] = DateTime.Now;
    }

    [WebMethod(EnableSession = true)]
    public static bool IsInactiveTooLong()
    {
        // With no stamp yet, the first check stores the current time and so always reports false.
        if (HttpContext.Current.Session["LastAccessed"] == null)
        {
            HttpContext.Current.Session["LastAccessed"] = DateTime.Now;
        }

        DateTime time = (DateTime)HttpContext.Current.Session["LastAccessed"];
        // For example, a last access at 10:00 times out on any check after 11:00.
        DateTime newTime = time.AddHours(1);
        if (DateTime.Now > newTime)
        {
            // The session is abandoned before the timeout is logged, so the next request starts
            // with no "LastAccessed" value.
            HttpContext.Current.Session.Abandon();
            CreateHouseBaseAccess().WriteEventLog(HttpContext.Current.Request.UserHostAddress + ";Timeout");
            return true;
        }

        return false;
    }

    [WebMethod]
    public static string GetOverviewMapUrl(string map)
    {
        Visi2Helper visi2Helper = new Visi2Helper(HttpContext.Current.Request);
        string overviewMapUrl = MapHelper.GetOverviewMapHref(visi2Helper.IsThemeInverted());
        Rectangle coordinates = MapHelper.LoadMapArea(map, false);
        // Rectangle.IsEmpty is true only when X, Y, Width and Height are all zero, and in that
        // case the base URL is returned unchanged. Otherwise a rectangle of (10, 20, 300, 200)
        // appends "&X=10&Y=20&Width=300&Height=200".
        if (!coordinates.IsEmpty)
        {
            overviewMapUrl += "&X=" + coordinates.X;
            overviewMapUrl += "&Y=" + coordinates.Y;
            overviewMapUrl += "&Width=" + coordinates.Width;
            overviewMapUrl += "&Height=" + coordinates.Height;
        }

        return overviewMapUrl;
    }

    private static HouseBaseAccess CreateHouseBaseAccess()
    {
        Visi2Helper visi2Helper = new Visi2Helper(HttpContext.Current.Request);
        // The path is built by plain concatenation with DASH, not by Path.Combine, so the panel
        // name becomes part of the folder name.
        return new HouseBaseAccess(Visi2Helper.HouseBasePath + Visi2Helper.DASH + visi2Helper.Panel);
    }
}
