using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Configuration;
using System.Web.SessionState;
using System.Web.UI;
using HouseBaseData.Enum;
using InterfacesAndClasses;

/// <summary>
/// The site's helper for the request's terminal (the browser's panel, a node under
/// Sensors/MMIs), its parameters, cookies and the main menus.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The status level of the professional licence, passed to the store.
    /// </summary>
    public const string STATUS_LEVEL_PROFESSIONAL = "Professional";

    /// <summary>
    /// The terminal a browser shows when none is named.
    /// </summary>
    public const string DEFAULT_PANEL = "_default";

    private const string PANEL_QUERY = "MMIName";
    private const string PANEL_COOKIE = "Visi2Panel";

    private readonly HttpRequest _request;

    public Visi2Helper(HttpRequest request)
        : this(request, null)
    {
    }

    /// <summary>
    /// With a response, a terminal named in the query (MMIName) is kept in a cookie, so the later
    /// pages of that browser show the same terminal.
    /// </summary>
    public Visi2Helper(HttpRequest request, HttpResponse response)
    {
        _request = request;
        string named = request.QueryString[PANEL_QUERY];
        if (!string.IsNullOrEmpty(named) && response != null)
        {
            WriteCookie(response, PANEL_COOKIE, named);
        }
    }

    /// <summary>
    /// The mobile pages' form; their terminal is found the same way.
    /// </summary>
    public Visi2Helper(HttpRequest request, HttpResponse response, bool mobile)
        : this(request, response)
    {
    }

    /// <summary>
    /// The HouseBase data root: the session's (a cloud user's base) or the web.config setting
    /// HouseBasePath, a relative one taken from the site folder.
    /// </summary>
    public static string HouseBasePath
    {
        get
        {
            HttpContext context = HttpContext.Current;
            if (context != null && context.Session != null)
            {
                string sessionPath = context.Session["HouseBasePath"] as string;
                if (!string.IsNullOrEmpty(sessionPath))
                {
                    return sessionPath;
                }
            }
            string path = WebConfigurationManager.AppSettings["HouseBasePath"] ?? string.Empty;
            if (!Path.IsPathRooted(path) && HttpRuntime.AppDomainAppPath != null)
            {
                path = Path.Combine(HttpRuntime.AppDomainAppPath, path);
            }
            return Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar);
        }
    }

    /// <summary>
    /// The terminal of this browser: named in the query (MMIName), else kept in its cookie, else
    /// the default terminal.
    /// </summary>
    public string Panel
    {
        get
        {
            string named = _request.QueryString[PANEL_QUERY];
            if (string.IsNullOrEmpty(named))
            {
                named = ReadCookie(_request, PANEL_COOKIE);
            }
            return string.IsNullOrEmpty(named) ? DEFAULT_PANEL : named;
        }
    }

    private HouseBaseAccess PanelParameters
    {
        get { return new HouseBaseAccess(Path.Combine(HouseBasePath, "Sensors", "MMIs", Panel, "ViewParameter")); }
    }

    /// <summary>
    /// A setting of this browser's terminal (a property of its ViewParameter node).
    /// </summary>
    public string GetPanelParameter(string name, string defaultValue)
    {
        return PanelParameters.ReadText(name, defaultValue);
    }

    public void SetPanelParameter(string name, string value)
    {
        HouseBaseAccess parameters = PanelParameters;
        parameters.MakePath();
        parameters.WriteText(name, value);
    }

    /// <summary>
    /// A value of the shop's cart, kept per session.
    /// </summary>
    public void SetShopParameter(string name, string value)
    {
        HttpContext.Current.Session["Shop_" + name] = value;
    }

    /// <summary>
    /// The terminal's language (two letters), "DE" when none is set.
    /// </summary>
    public string ActualLanguage
    {
        get { return GetPanelParameter("ActualLanguage", "DE"); }
    }

    /// <summary>
    /// The owner of the house, as the data root names it.
    /// </summary>
    public string Owner
    {
        get { return new HouseBaseAccess(HouseBasePath).ReadText("Owner", string.Empty); }
    }

    public bool IsThemeInverted()
    {
        return GetPanelParameter("ThemeInverted", bool.FalseString).Equals(bool.TrueString, StringComparison.OrdinalIgnoreCase);
    }

    public bool IsSimpleTouchPanel()
    {
        return GetPanelParameter("IsSimpleTouchPanel", bool.FalseString).Equals(bool.TrueString, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// The security level this terminal runs at.
    /// </summary>
    public int GetSecurityLevel()
    {
        return SecurityHelper.GetSecurityLevel(Panel);
    }

    public string GetSecurityLevelDescription()
    {
        return SecurityHelper.GetSecurityLevelDescription(GetSecurityLevel());
    }

    /// <summary>
    /// Whether this terminal may open the main tab, by the names the main page gives them (Star,
    /// Topo, Assist, Energy, Panel, Media, Video, Info, Service).
    /// </summary>
    public bool HasRightMainTab(string tab)
    {
        TopLevelCategories category;
        switch (tab)
        {
            case "Star":
                category = TopLevelCategories.Dashboard;
                break;
            case "Topo":
                category = TopLevelCategories.Building;
                break;
            case "Assist":
                category = TopLevelCategories.Assistent;
                break;
            case "Energy":
                category = TopLevelCategories.Energy;
                break;
            case "Panel":
                category = TopLevelCategories.Panel;
                break;
            case "Media":
                category = TopLevelCategories.Audio;
                break;
            case "Video":
                category = TopLevelCategories.Video;
                break;
            case "Info":
                category = TopLevelCategories.Information;
                break;
            case "Service":
                category = TopLevelCategories.Configuration;
                break;
            default:
                return false;
        }
        return SecurityHelper.HasRightTopLevel(category);
    }

    public static string UrlEncode(string s)
    {
        return HttpUtility.UrlEncode(s ?? string.Empty);
    }

    /// <summary>
    /// The reverse of <see cref="UrlEncode"/>, for values the pages pass in their query strings.
    /// </summary>
    public static string UrlDecode(string s)
    {
        return HttpUtility.UrlDecode(s ?? string.Empty);
    }

    /// <summary>
    /// The text with only letters and digits left, fit for a control ID: "Living room 1" gives
    /// "Livingroom1".
    /// </summary>
    public static string GetStringWithoutSpecialChars(string s)
    {
        return Regex.Replace(s ?? string.Empty, "[^A-Za-z0-9]", string.Empty);
    }

    /// <summary>
    /// Stored texts keep their line breaks as "|"; the menus show them as HTML breaks.
    /// </summary>
    public static string ConvertReplaceCharToCRLF(string s)
    {
        return (s ?? string.Empty).Replace("|", "<br/>");
    }

    public static string ReadCookie(HttpRequest request, string name)
    {
        HttpCookie cookie = request.Cookies[name];
        return cookie != null ? HttpUtility.UrlDecode(cookie.Value) : null;
    }

    public static void WriteCookie(HttpResponse response, string name, string value)
    {
        HttpCookie cookie = new HttpCookie(name, HttpUtility.UrlEncode(value));
        cookie.Expires = DateTime.Now.AddYears(1);
        response.Cookies.Set(cookie);
    }

    /// <summary>
    /// Notes the time of the user's last page; the main page's inactivity check reads it.
    /// </summary>
    public static void SetLastAccessed(Page page, HttpSessionState session)
    {
        if (session != null)
        {
            session["LastAccessed"] = DateTime.Now;
        }
    }

    /// <summary>
    /// Empties the session; with keepHouseBase a cloud user's data root stays.
    /// </summary>
    public static void ClearSession(bool keepHouseBase)
    {
        HttpSessionState session = HttpContext.Current.Session;
        if (session == null)
        {
            return;
        }
        object houseBasePath = session["HouseBasePath"];
        session.Clear();
        if (keepHouseBase)
        {
            session["HouseBasePath"] = houseBasePath;
        }
    }

    /// <summary>
    /// Reloads the site in the browser: the whole window (top) or the page's frame, at url or
    /// else at the site's start (top) or the page's own address; clearSession first empties the
    /// session, keeping the data root with keepHouseBase.
    /// </summary>
    public static void RefreshPage(Page page, bool top, bool clearSession, bool keepHouseBase, string url = null)
    {
        if (clearSession)
        {
            ClearSession(keepHouseBase);
        }
        if (string.IsNullOrEmpty(url))
        {
            url = top ? page.ResolveUrl("~/") : page.Request.RawUrl;
        }
        string target = top ? "top.location.href" : "location.href";
        page.ClientScript.RegisterStartupScript(page.GetType(), "RefreshPage", target + " = '" + HttpUtility.JavaScriptStringEncode(url) + "';", true);
    }

    /// <summary>
    /// The version of the site.
    /// </summary>
    public static string GetVisiVersion()
    {
        return Assembly.GetExecutingAssembly().GetName().Version.ToString();
    }

    /// <summary>
    /// The icon class of a main menu, by its category's name.
    /// </summary>
    public static string GetMainMenuIcon(string category)
    {
        switch (category)
        {
            case "Dashboard":
                return "tmi-star";
            case "Building":
                return "tmi-house";
            case "Assistent":
                return "tmi-timer";
            case "Energy":
                return "tmi-energy";
            case "Panel":
                return "tmi-images";
            case "Audio":
                return "tmi-music";
            case "Video":
                return "tmi-movie";
            case "Information":
                return "tmi-globe";
            case "Configuration":
                return "tmi-settings";
            default:
                return string.Empty;
        }
    }

    /// <summary>
    /// One entry of a main tab's menu.
    /// </summary>
    public partial class Tab2Menu
    {
        public string DisplayText { get; set; }
        public string Url { get; set; }
        public string Icon { get; set; }
    }

    /// <summary>
    /// The assistants' pages, under Panels/Computer/Assistants/ (as HouseBaseData's
    /// EnumHelper.ParseFromUrl names them).
    /// </summary>
    private static readonly Dictionary<Assistants, string> AssistantPages = new Dictionary<Assistants, string>
    {
        { Assistants.Status, "Status/Status.aspx" },
        { Assistants.Group, "Groups/Groups.aspx" },
        { Assistants.Timeswitch, "TimeSwitch/TimeSwitch.aspx" },
        { Assistants.Sunswitch, "SunSwitch/Sunswitch.aspx" },
        { Assistants.Alarmclock, "WakeUp/WakeUp.aspx" },
        { Assistants.Calendar, "Calendar/ConfigCalendars.aspx" },
        { Assistants.Scene, "Scenes/Scenes.aspx" },
        { Assistants.AttendSim, "AttendSim/AttendSim.aspx" },
        { Assistants.Recording, "LogAndRecord/Records.aspx" },
        { Assistants.Persons, "IdentityManagement/Identities.aspx" },
        { Assistants.Alarmzone, "Alarm/ConfigAlarms.aspx" },
        { Assistants.Address, "Messageing/Messageing.aspx" },
        { Assistants.Statistics, "Statistics/Statistics.aspx" },
        { Assistants.Message, "../Messageing/Messaging.aspx" },
        { Assistants.Security, "Security/SetSecurity.aspx" },
    };

    /// <summary>
    /// The configuration pages, under Panels/Computer/ (as EnumHelper.ParseFromUrl names them).
    /// </summary>
    private static readonly Dictionary<HouseBaseData.Enum.Configuration, string> ServicePages = new Dictionary<HouseBaseData.Enum.Configuration, string>
    {
        { HouseBaseData.Enum.Configuration.System, "Assistants/System/System.aspx" },
        { HouseBaseData.Enum.Configuration.Script, "FunctionWizards/NewAssistant.aspx" },
        { HouseBaseData.Enum.Configuration.Interfaces, "Assistants/Interface/Interfaces.aspx" },
        { HouseBaseData.Enum.Configuration.Devices, "Assistants/Devices/Devices.aspx" },
        { HouseBaseData.Enum.Configuration.Documentation, "Assistants/Documentation/Documentation.aspx" },
        { HouseBaseData.Enum.Configuration.Memo, "Assistants/Memo/Memo.aspx" },
        { HouseBaseData.Enum.Configuration.Room, "Assistants/Rooms/Rooms.aspx" },
        { HouseBaseData.Enum.Configuration.Process, "Assistants/SetProcess/Processes.aspx" },
        { HouseBaseData.Enum.Configuration.Processor, "Assistants/Processors/Processors.aspx" },
        { HouseBaseData.Enum.Configuration.Messaging, "Assistants/Messageing/MessagePrg.aspx" },
        { HouseBaseData.Enum.Configuration.Terminal, "Assistants/PanelData/PanelConfig.aspx" },
        { HouseBaseData.Enum.Configuration.Functions, "Assistants/Functions/Functions.aspx" },
        { HouseBaseData.Enum.Configuration.DeviceControl, "Assistants/DeviceControl/DeviceControls.aspx" },
        { HouseBaseData.Enum.Configuration.MediaMixers, "Media/Config/MediaMixers.aspx" },
        { HouseBaseData.Enum.Configuration.BusAddresses, "Assistants/Diagnosis/BusAddresses.aspx" },
        { HouseBaseData.Enum.Configuration.Lists, "Assistants/Lists/ListMain.aspx" },
        { HouseBaseData.Enum.Configuration.ImportExport, "Assistants/ImportExport/ImportExport.aspx" },
        { HouseBaseData.Enum.Configuration.Telephone, "Assistants/Telephony/ShowPBXManager.aspx" },
        { HouseBaseData.Enum.Configuration.ProcessControl, "Assistants/ProcessControl/ProcessControl.aspx" },
        { HouseBaseData.Enum.Configuration.UserRights, "Assistants/Security/ConfigUserLevels.aspx" },
        { HouseBaseData.Enum.Configuration.Cloud, "Assistants/Cloud/ConfigCloud.aspx" },
        { HouseBaseData.Enum.Configuration.Browser, "Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx" },
    };

    /// <summary>
    /// The assistants this terminal may open, in menu order; root is the site's root URL.
    /// </summary>
    public static List<Tab2Menu> GetSortedAssistants(string root)
    {
        return AssistantPages.Where(o => SecurityHelper.HasRight(o.Key))
            .Select(o => new Tab2Menu
            {
                DisplayText = GetAssistNameLocalized(o.Key.ToString("G")),
                Url = root + "Panels/Computer/Assistants/" + o.Value,
                Icon = GetAssistIcon(o.Key.ToString("G")),
                UserRight = UserRight.Get("CallFunction_" + o.Key.ToString("G")),
            })
            .ToList();
    }

    /// <summary>
    /// The configuration pages this terminal may open, in menu order.
    /// </summary>
    public static List<Tab2Menu> GetSortedServices(string root)
    {
        return ServicePages.Where(o => SecurityHelper.HasRight(o.Key))
            .Select(o => new Tab2Menu
            {
                DisplayText = GetServiceNameLocalized(o.Key.ToString("G")),
                Url = root + "Panels/Computer/" + o.Value,
                Icon = "tmi-settings",
            })
            .ToList();
    }

    /// <summary>
    /// The display name of an assistant; the localized names are hidden strings, so its name.
    /// </summary>
    public static string GetAssistNameLocalized(string name)
    {
        return name;
    }

    public static string GetServiceNameLocalized(string name)
    {
        return name;
    }

    public static string GetAssistIcon(string name)
    {
        return "tmi-" + (name ?? string.Empty).ToLowerInvariant();
    }

    /// <summary>
    /// The nodes under a folder of the data root, by their "Index" property, then by name.
    /// </summary>
    private static List<HouseBaseAccess> GetSorted(params string[] folder)
    {
        string path = Path.Combine(new[] { HouseBasePath }.Concat(folder).ToArray());
        if (!Directory.Exists(path))
        {
            return new List<HouseBaseAccess>();
        }
        return Directory.GetDirectories(path)
            .Select(o => new HouseBaseAccess(o))
            .OrderBy(o => o.ReadIntegerText("Index", int.MaxValue))
            .ThenBy(o => o.EntryName, StringComparer.Ordinal)
            .ToList();
    }

    public static List<HouseBaseAccess> GetSortedVideos()
    {
        return GetSorted("Actors", "MediaConsumer");
    }

    public static List<HouseBaseAccess> GetSortedInfos()
    {
        return GetSorted("Panels", "PC_InfoWeb");
    }

    public static List<HouseBaseAccess> GetSortedMaps()
    {
        return GetSorted("Maps");
    }

    /// <summary>
    /// The templates new nodes are made from: the folder Templates beside the data root (the
    /// product keeps Data\HouseBase and Data\Templates side by side).
    /// </summary>
    public static string TemplatePath
    {
        get { return Path.Combine(Path.GetDirectoryName(HouseBasePath), "Templates"); }
    }

    /// <summary>
    /// A new node made from a template (<see cref="HouseBaseData.HBNode.InstantiateFromTemplate"/>);
    /// with no template named, an empty node.
    /// </summary>
    public static HouseBaseAccess InstantiateFromTemplate(string templatePath, string destinationPath, string description = null)
    {
        if (string.IsNullOrEmpty(templatePath))
        {
            Directory.CreateDirectory(destinationPath);
        }
        else
        {
            HouseBaseData.HBNode.InstantiateFromTemplate(templatePath, destinationPath, description);
        }
        return new HouseBaseAccess(destinationPath);
    }

    /// <summary>
    /// Copies a node with its properties and sub nodes (<see cref="HouseBaseData.HouseBaseNode.CopyFolder"/>).
    /// </summary>
    public static void CopyFolder(string sourcePath, string destinationPath, string prefixToIgnore = null)
    {
        HouseBaseData.HouseBaseNode.CopyFolder(sourcePath, destinationPath, prefixToIgnore);
    }

    /// <summary>
    /// Selects the list's item with that value; a value the list lacks (a stored one no longer
    /// offered) is added first, so it stays selected.
    /// </summary>
    public static void ListBoxSelectOrInsertValue(System.Web.UI.WebControls.ListControl listBox, string value)
    {
        value = value ?? string.Empty;
        System.Web.UI.WebControls.ListItem item = listBox.Items.FindByValue(value);
        if (item == null)
        {
            item = new System.Web.UI.WebControls.ListItem(value, value);
            listBox.Items.Add(item);
        }
        listBox.ClearSelection();
        item.Selected = true;
    }

    /// <summary>
    /// Whether a name (a node's folder name, already made fit for a file name) holds a character
    /// other than letters, digits, blanks and - _ . ( ), which the pages' links and scripts
    /// would break on.
    /// </summary>
    public static bool HasStringSpecialChars(string s)
    {
        return (s ?? string.Empty).Any(c => !char.IsLetterOrDigit(c) && !char.IsWhiteSpace(c) && "-_.()".IndexOf(c) < 0);
    }

    /// <summary>
    /// The control that caused the postback: the one named in __EVENTTARGET, else the button
    /// (or image button) found among the posted fields; null on a first request.
    /// </summary>
    public static Control GetPostBackControl(Page page)
    {
        if (!page.IsPostBack)
        {
            return null;
        }
        string target = page.Request.Params["__EVENTTARGET"];
        if (!string.IsNullOrEmpty(target))
        {
            return page.FindControl(target);
        }
        foreach (string key in page.Request.Form)
        {
            if (key == null)
            {
                continue;
            }
            string name = key.EndsWith(".x") || key.EndsWith(".y") ? key.Substring(0, key.Length - 2) : key;
            Control control = page.FindControl(name);
            if (control is System.Web.UI.WebControls.IButtonControl)
            {
                return control;
            }
        }
        return null;
    }

    /// <summary>
    /// A stored colour as the controls take it: six hex digits without "#"; a colour name
    /// ("Red") is turned into them; an empty one stays empty.
    /// </summary>
    public static string GetColor(string color)
    {
        color = (color ?? string.Empty).Trim().TrimStart('#');
        if (color.Length == 0 || Regex.IsMatch(color, "^[0-9A-Fa-f]{6}$"))
        {
            return color.ToUpperInvariant();
        }
        System.Drawing.Color named = System.Drawing.Color.FromName(color);
        return named.IsKnownColor ? (named.R.ToString("X2") + named.G.ToString("X2") + named.B.ToString("X2")) : color;
    }

    /// <summary>
    /// Whether the site runs in debug mode (web.config compilation debug).
    /// </summary>
    public static bool IsDebug
    {
        get { return HttpContext.Current != null && HttpContext.Current.IsDebuggingEnabled; }
    }

    /// <summary>
    /// The address that shows a file of the data root (an element's document), the site's file
    /// page that the common tab links other documents to.
    /// </summary>
    public static string GetImageUrl(string file)
    {
        return "/Visi2/_Library/File.aspx?File=" + UrlEncode(file);
    }

    /// <summary>
    /// The client script that shows such an image on its own, in a new window.
    /// </summary>
    public static string GetScriptShowImageFullscreen(string file)
    {
        return "window.open('" + HttpUtility.JavaScriptStringEncode(GetImageUrl(file)) + "');";
    }

    /// <summary>
    /// Whether the path (made absolute, ".." resolved) lies within the data root.
    /// </summary>
    public static bool IsPathWithinHouseBasePath(string path)
    {
        return IsPathWithin(path, HouseBasePath);
    }

    /// <summary>
    /// Whether the path (made absolute, ".." resolved) lies within the templates folder.
    /// </summary>
    public static bool IsPathWithinTemplatesPath(string path)
    {
        return IsPathWithin(path, TemplatePath);
    }

    /// <summary>
    /// Whether a back address stays on this site: relative with no scheme or host, or an http or
    /// https address on this request's host and port (pages pass on their own full address).
    /// </summary>
    public static bool IsLocalUrl(string url)
    {
        if (string.IsNullOrEmpty(url))
            return false;
        Uri uri;
        if (Uri.TryCreate(url, UriKind.Absolute, out uri) && (uri.Scheme == Uri.UriSchemeHttp || uri.Scheme == Uri.UriSchemeHttps))
            return string.Equals(uri.Authority, HttpContext.Current.Request.Url.Authority, StringComparison.OrdinalIgnoreCase);
        string s = new string(url.Where(c => c > ' ').ToArray()).Replace('\\', '/');
        int colon = s.IndexOf(':');
        int end = s.IndexOfAny(new[] { '/', '?', '#' });
        return !s.StartsWith("//") && (colon < 0 || (end >= 0 && end < colon));
    }

    /// <summary>
    /// Whether the path (made absolute, ".." resolved) lies within the folder root.
    /// </summary>
    public static bool IsPathWithin(string path, string root)
    {
        string folder = Path.GetFullPath(root).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return Path.GetFullPath(path).StartsWith(folder, StringComparison.OrdinalIgnoreCase);
    }
}
