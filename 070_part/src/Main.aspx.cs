/*
 * Builds the main desktop page of the visualization. On the first non-postback request it loads
 * maps, panels, media tubes, video consumers and info panels, then fills a top-level tab bar and a
 * second-level menu under each tab, checking the user's rights for every entry. Each second-level
 * entry is a div with hidden EntryName and Url inputs. Page_Load assembles one startup script from
 * setTab, setTab2, createNewIframe and initPeriodicMethods calls, which picks the starting tab and
 * preloads iframes. Postback handlers store a new tab order, refresh the page, empty the shop cart
 * or dismiss the welcome box, and a static page method clears the session on logout.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Configuration;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Maps;
using HouseBaseData.Panel;
using HouseBaseData.Panel.PC_InfoWeb;
using InterfacesAndClasses;
using ButtonS = ASP.usercontrols_button_ascx;
using System.IO;
using System.Web.Services;

/// <summary>
/// IRequiresSessionState gives the page read-write session access. Page_Load relies on it for the
/// FirstLoad flag and the HouseBaseGuid value.
/// </summary>
public class Panels_Computer_Main_Main : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioMainStyleSheet;
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioMainStyleSheetNew;
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleDisableSelection;
    protected System.Web.UI.ScriptManager MainScriptManager;
    /// <summary>
    /// These hidden fields pass panel settings to client script as strings: "1"/"0" flags and
    /// numeric sizes or steps. InitSidePanel and InitTouchPanelAndScrolling fill them on the first
    /// load.
    /// </summary>
    protected System.Web.UI.WebControls.HiddenField SidePanelEnabled;
    protected System.Web.UI.WebControls.HiddenField SidePanelMinSize;
    protected System.Web.UI.WebControls.HiddenField SidePanelMaxSize;
    protected System.Web.UI.WebControls.HiddenField ScrollBarsEnabled;
    protected System.Web.UI.WebControls.HiddenField ScrollButtonsEnabled;
    protected System.Web.UI.WebControls.HiddenField ScrollButtonsScrolling;
    protected System.Web.UI.WebControls.HiddenField IsSimpleTouchPanel;
    protected System.Web.UI.WebControls.HiddenField Tab2MenuEnabled;
    /// <summary>
    /// CurrentHousebaseGuid is copied from the session on every load, postbacks included.
    /// CurrentRedirect and CurrentRedirectVisi receive the CloudUrl and VisiUrl app settings when
    /// either one is empty.
    /// </summary>
    protected System.Web.UI.WebControls.HiddenField CurrentHousebaseGuid;
    protected System.Web.UI.WebControls.HiddenField CurrentRedirect;
    protected System.Web.UI.WebControls.HiddenField CurrentRedirectVisi;
    protected System.Web.UI.HtmlControls.HtmlGenericControl SpanDebug;

    /// <summary>
    /// Gives typed access to the request's profile. The cast throws InvalidCastException if the
    /// context holds a different profile type.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    /// <summary>
    /// Gives typed access to the application object created from global.asax. The cast fails if the
    /// context holds another application type.
    /// </summary>
    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_Main_Menu_MenuElementsContainer;
    /// <summary>
    /// SortTabsClicked reads these two fields after a postback: the main tab name and a
    /// semicolon-separated list of entry directory names in their new order.
    /// </summary>
    protected System.Web.UI.WebControls.HiddenField HiddenFieldSortTabsMainTab;
    protected System.Web.UI.WebControls.HiddenField HiddenFieldSortTabsOrder;
    /// <summary>
    /// Each main tab has a container named after it plus "Tabs" for its second-level entries. Some
    /// tabs also have a Div...Prg element, which the matching Init method either moves to the end
    /// of that container or removes, depending on the user's add right.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlGenericControl StarTabs;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Star;
    protected System.Web.UI.HtmlControls.HtmlGenericControl TopoTabs;
    protected ButtonS ButtonTopoSaveNewPositions;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivTopoPrg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Topo;
    protected System.Web.UI.HtmlControls.HtmlGenericControl AssistTabs;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Assist;
    protected System.Web.UI.HtmlControls.HtmlGenericControl EnergyTabs;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Energy;
    protected System.Web.UI.HtmlControls.HtmlGenericControl PanelTabs;
    protected ButtonS ButtonPanelSaveNewPositions;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivPanelPrg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Panel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl MediaTabs;
    protected ButtonS ButtonMediaSaveNewPositions;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivMediaPrg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Media;
    protected System.Web.UI.HtmlControls.HtmlGenericControl VideoTabs;
    protected ButtonS ButtonVideoSaveNewPositions;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivVideoPrg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Video;
    protected System.Web.UI.HtmlControls.HtmlGenericControl InfoTabs;
    protected ButtonS ButtonInfoSaveNewPositions;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivInfoPrg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Info;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ServiceTabs;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Service;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconMessage_New;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_IconLanguage_Language;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconLanguage;
    protected System.Web.UI.WebControls.Button ButtonRefresh;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconRefresh_New;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_Logo;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconSettings_New;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_IconCart;
    protected System.Web.UI.WebControls.Button ButtonShop;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconCart;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconSecurityAlert_New_Icon;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconSecurityAlert_New;
    protected System.Web.UI.WebControls.Button ButtonLogout;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_InfoBar_IconLogout_New;
    // The iframes are HtmlGenericControls: Mono 6.8 has no HtmlIframe and makes them so.
    protected System.Web.UI.HtmlControls.HtmlGenericControl Anzeige;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Anzeige2;
    protected ButtonS ButtonUp;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonUp;
    protected ButtonS ButtonDown;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonDown;
    protected System.Web.UI.HtmlControls.HtmlGenericControl body3;
    protected System.Web.UI.HtmlControls.HtmlGenericControl SidePanel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl body4;
    protected System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;
    protected ButtonS ButtonContinue;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivWelcomeVersion9;
    protected System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected System.Web.UI.HtmlControls.HtmlGenericControl altaVio_BODY;

    /// <summary>
    /// Collects createNewIframe calls from the Init methods whose preload parameter is true.
    /// Page_Load appends it to the startup script, so every Init method must run before that script
    /// is built.
    /// </summary>
    private string scriptToInitIframes = string.Empty;
    /// <summary>
    /// These lists are loaded only on a non-postback request, just before the Init methods run, and
    /// are null during postbacks. PrepareStarPage, InitTopo and InitPanel read them, so those
    /// methods only work on the first-load path.
    /// </summary>
    private List<HouseBaseData.Maps.HBMap> Maps { get; set; }
    private List<HouseBaseData.Panel.HBPanel> Panels { get; set; }
    private List<HBMediaTube> Tubes { get; set; }
    private List<HBMediaConsumer> Videos { get; set; }
    private List<HBInfoPanel> Infos { get; set; }
    /// <summary>
    /// A new helper is created at the start of every Page_Load. Postback handlers such as
    /// ButtonCheckOutClicked use it, which works because the Load stage runs before control events.
    /// </summary>
    protected Visi2Helper visi2Helper;
    /// <summary>
    /// Holds the name of the first main tab that CreateTab builds, which is the first one the user
    /// has a right to. Page_Load uses it as the starting tab when neither the query string nor the
    /// cookie names an allowed tab.
    /// </summary>
    private string _initialTab = string.Empty;

    /// <summary>
    /// The welcome box starts hidden on every request. Only the cloud branch in Page_Load can show
    /// it again.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        DivWelcomeVersion9.Visible        = false;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        visi2Helper = new Visi2Helper(this.Request, this.Response);

        if (HttpContext.Current.Session != null)
        {
            // A missing session value counts as an empty string. Any value other than "false" in
            // any letter case (for example "true") counts as a first load.
            string firstLoad = HttpContext.Current.Session["FirstLoad"] != null ? (string)HttpContext.Current.Session["FirstLoad"] : string.Empty;
            if (string.IsNullOrWhiteSpace(firstLoad) || !firstLoad.Equals("false", StringComparison.CurrentCultureIgnoreCase))
            {
                // Example: a new session has no FirstLoad value, so the flag is set to "false" and
                // the browser is sent back to the same RawUrl. The repeated request finds "false"
                // and builds the page. The return stops Page_Load from going any further on the
                // first request.
                HttpContext.Current.Session["FirstLoad"] = "false";
                this.Response.Redirect(this.Request.RawUrl);
                return;
            }
        }

        // In cloud mode the welcome box is shown unless the root entry has HideWelcomeV9 set.
        // ButtonContinue_OnClick sets that flag.
        if (CloudDataStoreHelper.IsCloud)
        {
            HBRoot root = new HBRoot(InterfacesAndClasses.GlobalParameters.HousBaseRoot);
            DivWelcomeVersion9.Visible = !root.HideWelcomeV9;
        }

        // Both URLs are filled whenever either one is empty. After that the values come back with
        // each postback and are not read from configuration again.
        if (string.IsNullOrEmpty(CurrentRedirect.Value) || string.IsNullOrEmpty(CurrentRedirectVisi.Value))
        {
            CurrentRedirect.Value = WebConfigurationManager.AppSettings["CloudUrl"];
            CurrentRedirectVisi.Value = WebConfigurationManager.AppSettings["VisiUrl"];
        }

        CurrentHousebaseGuid.Value = (Session["HouseBaseGuid"] != null ? (string)Session["HouseBaseGuid"] : (string)null);

        // Everything below runs only on the initial request. On a postback, the page relies on the
        // rendered controls and only the event handlers do work.
        if (!IsPostBack)
        {
            CheckCPPS();

            // Both display iframes call the client function contentChangedInIFrame each time a
            // document finishes loading in them.
            Anzeige.Attributes["onload"] = "contentChangedInIFrame();";
            Anzeige2.Attributes["onload"] = "contentChangedInIFrame();";

            // The five lists must be filled before InitFavorites, because PrepareStarPage looks
            // favorites up in them. Tubes is loaded with false as the first FindAll argument,
            // while InitMedia and InitMainTabs call FindAll with true.
            Maps = HouseBaseData.Maps.HBMap.FindAll();
            Panels = HouseBaseData.Panel.HBPanel.FindAll();
            Tubes = HBMediaTube.FindAll(false, null, string.Empty);
            Videos = HBMediaConsumer.FindAll();
            Infos = HBInfoPanel.FindAll();

            // InitMainTabs runs before the second-level builders so that _initialTab is set.
            // InitTopo, InitPanel, InitMedia and InitVideo fill scriptToInitIframes, which is read
            // a few lines below.
            InitBackground();
            InitMainTabs();
            InitFavorites();
            InitTopo();
            InitAssist();
            InitEnergy();
            InitPanel();
            InitMedia();
            InitVideo();
            InitInfo();
            InitService();
            UpdateOwner();

            InitSidePanel();
            InitTouchPanelAndScrolling();

            string script = string.Empty;
            // Registers resizeIFrame for window resizing and also runs it once, one second after
            // the page loads. The preload calls follow in the same script.
            script += "window.onresize = resizeIFrame; setTimeout('resizeIFrame()', 1000);";
            if (!string.IsNullOrEmpty(scriptToInitIframes))
            {
                script += scriptToInitIframes;
            }
            // The starting view is chosen in this order: security level 0 opens the security page
            // with no tabs; otherwise an allowed Tab query value; otherwise an allowed
            // Visi2MainTab cookie; otherwise _initialTab; and finally the splash screen.
            if (visi2Helper.GetSecurityLevel() == 0)
            {
                script += "setUrlWithoutTabs('/Visi2/Panels/Computer/Assistants/Security/SetSecurity.aspx');";
            }
            else if (!string.IsNullOrEmpty(Request.QueryString["Tab"]) && visi2Helper.HasRightMainTab(Request.QueryString["Tab"]))
            {
                // JavaScriptStringEncode escapes quotes and backslashes so the query value stays
                // inside the single-quoted script literal.
                script += "setTab('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["Tab"]) + "');";

                // Gezielt eine Unterseite öffnen ...
                if (!string.IsNullOrEmpty(Request.QueryString["Tab2"]))
                {
                    // Example: ?Tab=Info&Tab2=X for a user with the Info right produces
                    // setTab('Info'); setTab2('Info', 'X', '', true);
                    script += "setTab2('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["Tab"]) + "', '" + HttpUtility.JavaScriptStringEncode(Request.QueryString["Tab2"]) + "', '', true);";
                }
            }
            else if (Visi2Helper.ReadCookie(this.Request, "Visi2MainTab") != null && visi2Helper.HasRightMainTab(Visi2Helper.ReadCookie(this.Request, "Visi2MainTab")))
            {
                // The cookie is read twice for the check and a third time here. Each read gives
                // the value sent with this request.
                script += "setTab('" + HttpUtility.JavaScriptStringEncode(Visi2Helper.ReadCookie(this.Request, "Visi2MainTab")) + "');";
            }
            else
            {
                if (!string.IsNullOrEmpty(_initialTab))
                {
                    // _initialTab is inserted without encoding. It can only be one of the fixed
                    // tab names passed to CreateTab in InitMainTabs.
                    script += "setTab('" + _initialTab + "');";
                }
                else
                {
                    script += "setUrlWithoutTabs('/Visi2/Panels/Computer/Main/SplashScreen.aspx');";
                }
            }

            string clockformat = visi2Helper.GetPanelParameter("ClockDateFormat", "dddd, d. mmmm yyyy");
            // The clock format is the date format and the time format joined by one space. The
            // defaults give "dddd, d. mmmm yyyy HH:MM:ss".
            clockformat = clockformat + " " + visi2Helper.GetPanelParameter("ClockTimeFormat", "HH:MM:ss");
            string fallbackLocale = visi2Helper.GetPanelParameter("ActualLanguage", "DE");
            // Only de, en or fr, in any letter case, is kept as the locale; any other value, for
            // example "it", becomes "DE". initPeriodicMethods below receives the unfiltered
            // fallbackLocale value instead.
            string locale = fallbackLocale.Equals("de", StringComparison.CurrentCultureIgnoreCase) || fallbackLocale.Equals("en", StringComparison.CurrentCultureIgnoreCase) || fallbackLocale.Equals("fr", StringComparison.CurrentCultureIgnoreCase) ? fallbackLocale : "DE";

            // Trim removes the joining space when one part is empty. Example: an empty date format
            // and a time format of "HH:MM" give " HH:MM", which is trimmed to "HH:MM".
            clockformat = clockformat.Trim();
            ClientScript.RegisterStartupScript(GetType(), "locale", "setLocale('" + locale + "');", true);
            script += "initPeriodicMethods('" + clockformat + "','" + fallbackLocale + "');";

            // Startup scripts are keyed by type and key, and "locale" and the empty key differ, so
            // both blocks are rendered. A second registration under the same key would be ignored.
            ClientScript.RegisterStartupScript(GetType(), string.Empty, script, true);

            // The info-bar icons are set up after the startup script is registered. None of these
            // methods adds to that script.
            InitLogo();
            InitLanguage();
            InitCheckNewDevices();
            InitMessaging();
            InitSecurityLevel();
            InitRefresh();
            InitLogout();
            InitCart();
        }
    }

    /// <summary>
    /// Appends one createNewIframe call per preloaded entry, in the order the Init methods call it.
    /// The id and url are joined into single-quoted literals as given.
    /// </summary>
    private void AddIFrameToInit(string id, string url)
    {
        scriptToInitIframes += "createNewIframe('" + id + "', '" + url + "');";
    }

    private void UpdateOwner()
    {
        if (!CPPS.YesOrNo(this.Application) && !CloudDataStoreHelper.IsCloud)
        {
            string error0 = string.Format(Resources.Resource.MSG_ERROR_0, SecurityHelper.CPPS_ErrorCode);
            string error1 = Resources.Resource.UNLICENSED_VERSION;
        }
        else
        {
            string ok = Resources.Resource.OK;
            string nameGui = visi2Helper.Owner;
        }
    }

    protected void CheckCPPS()
    {
        CPPS.YesOrNo(this.Application);
    }

    /// <summary>
    /// A value that does not parse as a bool leaves the flag false. NoHighlight takes priority over
    /// NoGrid: when both are true, only " no-grid-no-highlight" is appended to the body's existing
    /// class, with a leading space.
    /// </summary>
    protected void InitBackground()
    {
        bool bkNoGrid;
        bool.TryParse(visi2Helper.GetPanelParameter("BackgroundNoGrid", Boolean.FalseString), out bkNoGrid);
        bool bkNoHighlight;
        bool.TryParse(visi2Helper.GetPanelParameter("BackgroundNoHighlight", Boolean.FalseString), out bkNoHighlight);
        if (bkNoHighlight)
        {
            AttributeCollection attributeCollection = altaVio_BODY.Attributes;
            attributeCollection["class"] = attributeCollection["class"] + " no-grid-no-highlight";
        }
        else if (bkNoGrid)
        {
            AttributeCollection attributeCollection = altaVio_BODY.Attributes;
            attributeCollection["class"] = attributeCollection["class"] + " no-grid";
        }
    }

    /// <summary>
    /// Adds one top-level tab for each category the user holds a right to, in a fixed order: Star,
    /// Topo, Assist, Energy, Panel, Media, Video, Info, Service. Only the dashboard tab is created
    /// selected. The first tab created becomes _initialTab through CreateTab.
    /// </summary>
    protected void InitMainTabs()
    {
        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Dashboard))
        {
            // The menu icon class goes into CreateTab's optionalClass. That parameter also decides
            // whether the label text is rendered.
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Star", Resources.Resource.TAB_DASHBOARD, true,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Dashboard.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Building))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Topo", Resources.Resource.TAB_MAP, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Building.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Assistent))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Assist", Resources.Resource.TAB_ASSISTANT, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Assistent.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Energy))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Energy", Resources.Resource.TAB_ENERGY, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Energy.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Panel))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Panel", Resources.Resource.PANELS, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Panel.ToString("G"))));
        }
        // The Audio right check also receives the number of media tubes that FindAll returns with
        // true, the root path and "cloud.mediatube" as arguments.
        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Audio, HBMediaTube.FindAll(true, InterfacesAndClasses.GlobalParameters.HousBaseRoot, "cloud.mediatube").Count))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Media", Resources.Resource.AUDIO, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Audio.ToString("G"))));
        }
        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Video))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Video", Resources.Resource.VIDEO, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Video.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Information))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Info", Resources.Resource.INFORMATION, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Information.ToString("G"))));
        }

        if (SecurityHelper.HasRightTopLevel(TopLevelCategories.Configuration))
        {
            altaVio_Main_Menu_MenuElementsContainer.Controls.Add(CreateTab("Service", Resources.Resource.CONFIGURATION, false,
                Visi2Helper.GetMainMenuIcon(TopLevelCategories.Configuration.ToString("G"))));
        }
    }

    protected void InitFavorites()
    {
        // Clearing the Star container first means its entries come only from this method: the
        // dashboard, then favorites, then most-used pages.
        StarTabs.Controls.Clear();

        // Core-Elements 
        // Dashboard
        string url = this.Page.ResolveUrl("~") + "Panels/Computer/Dashboard/dashboard.aspx?Standalone=false";
        string id = "StarDashboard";

        // The dashboard entry is the first child of StarTabs. Its id is the fixed "StarDashboard",
        // and it has no entry name.
        HtmlControl tab2Menu = CreateTab2("Star", Resources.Resource.TAB_DASHBOARD, url, id, null, false, false, false, "tmi-star");
        StarTabs.Controls.Add(tab2Menu);

        // Favorites may be of type Building, Assistent, Panel, Audio, Video or Information; other
        // types are skipped. PrepareStarPage can still return null, for example when the user
        // lacks the right.
        var favorites = HBFavorites.FindAllMapped();
        if (favorites.Any())
        {
            // Higher Index values come first. Example: favorites with Index 30, 10 and 20 are
            // added in the order 30, 20, 10.
            foreach (var fav in favorites.OrderByDescending((o) => o.Index))
            {
                tab2Menu = null;
                switch (fav.Type)
                {
                    case TopLevelCategories.Building:
                    case TopLevelCategories.Assistent:
                    case TopLevelCategories.Panel:
                    case TopLevelCategories.Audio:
                    case TopLevelCategories.Video:
                    case TopLevelCategories.Information:
                        tab2Menu = PrepareStarPage(favorite: fav);
                        break;
                }
                if (tab2Menu != null)
                {
                    StarTabs.Controls.Add(tab2Menu);
                }
            }
        }

        // MostUsedAmmount sets how many most-used pages to request, and the favorites list is
        // passed along to FindMostUsed. A value of 0 or less, or an empty result, skips this
        // section.
        HBFavorites hBFavorites = new HBFavorites();
        int number = hBFavorites.MostUsedAmmount;
        var mostUsed = hBFavorites.FindMostUsed(number, favorites);
        if (number > 0 && mostUsed.Any())
        {
            foreach (var fav in mostUsed)
            {
                tab2Menu = null;
                // Unlike favorites, most-used pages also accept the Configuration type. Those
                // pages are resolved through the Configuration branch of PrepareStarPage.
                switch (fav.Type)
                {
                    case TopLevelCategories.Building:
                    case TopLevelCategories.Assistent:
                    case TopLevelCategories.Panel:
                    case TopLevelCategories.Audio:
                    case TopLevelCategories.Video:
                    case TopLevelCategories.Information:
                    case TopLevelCategories.Configuration:
                        tab2Menu = PrepareStarPage(mostUsed: fav);
                        break;
                }
                if (tab2Menu != null)
                {
                    StarTabs.Controls.Add(tab2Menu);
                }
            }
        }
    }

    /// <summary>
    /// Builds a Star menu entry for one favorite or one most-used page. If both are given, the
    /// favorite wins. Returns null when neither is given, when the user lacks the right, when the
    /// name is not found in the loaded lists, or when the type has no branch. The label is the
    /// favorite's non-blank Description, otherwise the matched entry's LocalizedDisplayName.
    /// Most-used pages have no description, so they get the localized name. Ids start with "Star",
    /// so they differ from the ids of the regular tab entries.
    /// </summary>
    private HtmlControl PrepareStarPage(HBFavorites.Favorite favorite = null, HBFavorites.MostUsed mostUsed = null)
    {
        if (favorite == null && mostUsed == null)
        {
            return null;
        }
        string url = string.Empty;
        HtmlControl tab2Menu = null;
        string id = "";
        TopLevelCategories type = favorite != null ? favorite.Type : mostUsed.Type;
        string name = favorite != null ? favorite.NodeName : mostUsed.Page;
        string description = favorite != null ? favorite.Description : "";

        switch (type)
        {
            case TopLevelCategories.Building:
                // Building entries named "room=..." produce no Star entry. A "map=" prefix is
                // removed, so "map=Ground floor" is looked up as "Ground floor".
                if (name.StartsWith("room="))
                {
                    return null;
                }
                if (name.StartsWith("map="))
                {
                    name = name.Substring("map=".Length);
                }
                // string.Equals is ordinal and case-sensitive, so the stored name must match
                // EntryName exactly. Because First below uses the same predicate as Any, it cannot
                // throw here.
                if (SecurityHelper.HasRight(TopLevelCategories.Building, name) && Maps.Any((o) => o.EntryName.Equals(name)))
                {
                    url = this.Page.ResolveUrl("~") + "/Panels/Computer/Map/ShowMap.aspx?map=" + Visi2Helper.UrlEncode(name) + "&Standalone=false";
                    id = "StarTopo" + Visi2Helper.GetStringWithoutSpecialChars(name);
                    tab2Menu = CreateTab2Topo("Star", string.IsNullOrWhiteSpace(description) ? Maps.First((o) => o.EntryName.Equals(name)).LocalizedDisplayName : description,
                    url, id, null, false, false, false,
                                                                                                                      "tmi-house");
                }
                break;
            case TopLevelCategories.Panel:
                // Panel, Audio, Video and Information follow the same pattern: a per-entry right,
                // an exact EntryName match in the loaded list, a category-specific URL and id
                // prefix, and a fixed icon class.
                if (SecurityHelper.HasRight(TopLevelCategories.Panel, name) && Panels.Any((o) => o.EntryName.Equals(name)))
                {
                    url = this.Page.ResolveUrl("~") + "Panels/Computer/Panel/ShowPanel.aspx?Panel=" + Visi2Helper.UrlEncode(name) + "&HideButtons=false&Standalone=false";
                    id = "StarPanel" + Visi2Helper.GetStringWithoutSpecialChars(name);
                    tab2Menu = CreateTab2Topo("Star", string.IsNullOrWhiteSpace(description) ? Panels.First((o) => o.EntryName.Equals(name)).LocalizedDisplayName : description,
                    url, id, null, false, false, false,
                                                                                                                        "tmi-images");
                }
                break;
            case TopLevelCategories.Audio:
                if (SecurityHelper.HasRight(TopLevelCategories.Audio, name) && Tubes.Any((o) => o.EntryName.Equals(name)))
                {
                    url = this.Page.ResolveUrl("~") + "Panels/Computer/Media/ShowMedia.aspx?mediatube=" + Visi2Helper.UrlEncode(name);
                    id = "StarAudio" + Visi2Helper.GetStringWithoutSpecialChars(name);
                    tab2Menu = CreateTab2Topo("Star", string.IsNullOrWhiteSpace(description) ? Tubes.First((o) => o.EntryName.Equals(name)).LocalizedDisplayName : description,
                    url, id, null, false, false, false,
                                                                                                                       "tmi-music");
                }
                break;
            case TopLevelCategories.Video:
                if (SecurityHelper.HasRight(TopLevelCategories.Video, name) && Videos.Any((o) => o.EntryName.Equals(name)))
                {
                    url = this.Page.ResolveUrl("~") + "Panels/Computer/Video/ShowVideo.aspx?consumer=" + Visi2Helper.UrlEncode(name);
                    id = "StarVideo" + Visi2Helper.GetStringWithoutSpecialChars(name);
                    tab2Menu = CreateTab2Topo("Star", string.IsNullOrWhiteSpace(description) ? Videos.First((o) => o.EntryName.Equals(name)).LocalizedDisplayName : description,
                    url, id, null, false, false, false,
                                                                                                                      "tmi-movie");
                }
                break;
            case TopLevelCategories.Information:
                if (SecurityHelper.HasRight(TopLevelCategories.Information, name) && Infos.Any((o) => o.EntryName.Equals(name)))
                {
                    url = this.Page.ResolveUrl("~") + "Panels/Computer/InfoPanel/ShowInfoPanel.aspx?Panel=" + Visi2Helper.UrlEncode(name);
                    id = "StarInfo" + Visi2Helper.GetStringWithoutSpecialChars(name);
                    tab2Menu = CreateTab2Topo("Star", string.IsNullOrWhiteSpace(description) ? Infos.First((o) => o.EntryName.Equals(name)).LocalizedDisplayName : description,
                    url, id, null, false, false, false,
                                                                                                                        "tmi-globe");
                }
                break;
            case TopLevelCategories.Assistent:
                // The Assistent URL starts as a template with a {URL} placeholder, which the
                // matching branch replaces with a page path. Example: "timeswitch" parses
                // case-insensitively to Assistants.Timeswitch and becomes
                // .../Assistants/TimeSwitch/TimeSwitch.aspx?Standalone=false.
                url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/{URL}?Standalone=false";
                // Enum.TryParse also accepts numeric strings. "3" can parse to a value, but it
                // matches no name comparison below, so the placeholder stays and no entry is made.
                if (Enum.TryParse(name, true, out Assistants assistant) && SecurityHelper.HasRight(assistant))
                {
                    if (name.Equals(Assistants.Status.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Status/Status.aspx");
                    }
                    else if (name.Equals(Assistants.Group.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Groups/Groups.aspx");
                    }
                    else if (name.Equals(Assistants.Timeswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "TimeSwitch/TimeSwitch.aspx");
                    }
                    else if (name.Equals(Assistants.Sunswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "SunSwitch/Sunswitch.aspx");
                    }
                    else if (name.Equals(Assistants.Alarmclock.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "WakeUp/WakeUp.aspx");
                    }
                    else if (name.Equals(Assistants.Calendar.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Calendar/ConfigCalendars.aspx");
                    }
                    else if (name.Equals(Assistants.Scene.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Scenes/Scenes.aspx");
                    }
                    else if (name.Equals(Assistants.AttendSim.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "AttendSim/AttendSim.aspx");
                    }
                    else if (name.Equals(Assistants.Recording.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "LogAndRecord/Records.aspx");
                    }
                    else if (name.Equals(Assistants.Persons.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "IdentityManagement/Identities.aspx");
                    }
                    else if (name.Equals(Assistants.Alarmzone.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Alarm/ConfigAlarms.aspx");
                    }
                    else if (name.Equals(Assistants.Address.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Messageing/Messageing.aspx");
                    }
                    else if (name.Equals(Assistants.Statistics.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Statistics/Statistics.aspx");
                    }
                    else if (name.Equals(Assistants.Message.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        // The Message assistant uses a relative path that leaves the Assistants
                        // folder for the Messageing page beside it.
                        url = url.Replace("{URL}", "../Messageing/Messaging.aspx");
                    }
                    else if (name.Equals(Assistants.Security.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Security/SetSecurity.aspx");
                    }

                    // A remaining placeholder means the parsed assistant has no page mapping, so
                    // tab2Menu stays null.
                    if (!url.Contains("{URL}"))
                    {
                        id = "StarAssistant" + Visi2Helper.GetStringWithoutSpecialChars(name);
                        tab2Menu = CreateTab2Topo("Star", Visi2Helper.GetAssistNameLocalized(name), url, id, null, false, false, false, Visi2Helper.GetAssistIcon(name));
                    }
                }
                break;

            case TopLevelCategories.Configuration:
                // Each Configuration member maps to a complete URL. If none matches, url stays
                // empty and the method returns null.
                if (Enum.TryParse(name, true, out Configuration configuration) && SecurityHelper.HasRight(configuration))
                {
                    if (name.Equals(Configuration.System.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/System/System.aspx";
                    }
                    else if (name.Equals(Configuration.Script.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/FunctionWizards/NewAssistant.aspx";
                    }
                    else if (name.Equals(Configuration.Interfaces.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Interface/Interfaces.aspx";
                    }
                    else if (name.Equals(Configuration.Devices.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Devices/Devices.aspx";
                    }
                    else if (name.Equals(Configuration.Documentation.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Documentation/Documentation.aspx";
                    }
                    else if (name.Equals(Configuration.Memo.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Memo/Memo.aspx";
                    }
                    else if (name.Equals(Configuration.Room.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Rooms/Rooms.aspx";
                    }
                    else if (name.Equals(Configuration.Process.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/SetProcess/Processes.aspx";
                    }
                    else if (name.Equals(Configuration.Processor.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/computer/Assistants/Processors/Processors.aspx";
                    }
                    else if (name.Equals(Configuration.Messaging.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Messageing/MessagePrg.aspx";
                    }
                    else if (name.Equals(Configuration.Terminal.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/PanelData/PanelConfig.aspx";
                    }
                    else if (name.Equals(Configuration.Functions.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Functions/Functions.aspx";
                    }
                    else if (name.Equals(Configuration.DeviceControl.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/DeviceControl/DeviceControls.aspx";
                    }
                    else if (name.Equals(Configuration.MediaMixers.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Media/Config/MediaMixers.aspx";
                    }
                    else if (name.Equals(Configuration.BusAddresses.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx";
                    }
                    else if (name.Equals(Configuration.Lists.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Lists/ListMain.aspx";
                    }
                    else if (name.Equals(Configuration.ImportExport.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/ImportExport/ImportExport.aspx";
                    }
                    else if (name.Equals(Configuration.Telephone.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Telephony/ShowPBXManager.aspx";
                    }
                    else if (name.Equals(Configuration.ProcessControl.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx";
                    }
                    else if (name.Equals(Configuration.UserRights.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
                    }
                    else if (name.Equals(Configuration.Cloud.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Cloud/ConfigCloud.aspx";
                    }
                    else if (name.Equals(Configuration.Browser.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx";
                    }
                    if (!string.IsNullOrWhiteSpace(url))
                    {
                        // name is replaced with its localized label before the id is built. As a
                        // result, both the id and the label depend on the current language.
                        name = Visi2Helper.GetServiceNameLocalized(name);
                        id = "StarConfig" + Visi2Helper.GetStringWithoutSpecialChars(name);
                        tab2Menu = CreateTab2Topo("Star", name, url, id, null, false, false,
                                                  false,
                                                  "tmi-settings");
                    }
                }
                break;

        }
        return tab2Menu;
    }

    /// <summary>
    /// Adds one entry per map the user may see. An entry is rendered hidden when the map is hidden
    /// or not shown on the desktop. When PreloadTopo is true, each entry is also queued for an
    /// early iframe.
    /// </summary>
    protected void InitTopo()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Building))
        {
            return;
        }
        foreach (HouseBaseData.Maps.HBMap map in Maps)
        {
            if (SecurityHelper.HasRight(TopLevelCategories.Building, map.EntryName))
            {
                string url = this.Page.ResolveUrl("~") + "Panels/Computer/Map/ShowMap.aspx?map=" + Visi2Helper.UrlEncode(map.EntryName) + "&Standalone=false";
                string id = "Topo" + Visi2Helper.GetStringWithoutSpecialChars(map.EntryName);
                string name = map.EntryName;

                // This list uses LocalizedDescription, while the Star favorites use
                // LocalizedDisplayName of the same map.
                TopoTabs.Controls.Add(CreateTab2Topo("Topo", map.LocalizedDescription, url, id, name, map.IsHidden || !map.DisplayOnDesktop));

                bool preload;
                // The parameter is read again for each map. A value that does not parse as a bool
                // means no preload.
                if (bool.TryParse(visi2Helper.GetPanelParameter("PreloadTopo", Boolean.FalseString), out preload))
                {
                    if (preload)
                    {
                        AddIFrameToInit(id, url);
                    }
                }
            }
        }
        // Adding DivTopoPrg to TopoTabs moves it out of its current parent and places it after all
        // map entries. Without the add right, it is removed from the page.
        if (!SecurityHelper.HasRight(TopLevelCategories.Building, UserRightCategory.Add))
        {
            DivTopoPrg.Parent.Controls.Remove(DivTopoPrg);
        }
        else
        {
            TopoTabs.Controls.Add(DivTopoPrg);
        }
    }

    /// <summary>
    /// GetSortedAssistants supplies the label, URL and icon. No id is passed, so CreateTab2 derives
    /// one from "Assist" and the display text.
    /// </summary>
    protected void InitAssist()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Assistent))
        {
            return;
        }
        foreach (Visi2Helper.Tab2Menu assists in Visi2Helper.GetSortedAssistants(this.Page.ResolveUrl("~")))
        {
            HtmlControl tab2Menu = CreateTab2("Assist", assists.DisplayText, assists.Url, icon: assists.Icon);
            AddTab2Menu(AssistTabs, tab2Menu);
        }
    }

    /// <summary>
    /// Builds up to four fixed Energy entries in this order: flow overview, diagrams, control loops
    /// and ecology. Three of them need the "Energy_Show" right; the control-loop entry needs the
    /// Processor configuration right instead.
    /// </summary>
    protected void InitEnergy()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Energy))
        {
            return;
        }

        if (SecurityHelper.HasRight("Energy_Show"))
        {
            string url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Energy/EnergyFlow.aspx";
            // The labels of the first two entries are literal strings rather than resource texts,
            // so they do not change with the language.
            HtmlControl tab2Menu = CreateTab2("Energy", "Übersicht", url);
            AddTab2Menu(EnergyTabs, tab2Menu);
        }

        if (SecurityHelper.HasRight("Energy_Show"))
        {
            string url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Energy/EnergyMonitor.aspx";
            HtmlControl tab2Menu = CreateTab2("Energy", "Diagramme", url);
            AddTab2Menu(EnergyTabs, tab2Menu);
        }

        if (SecurityHelper.HasRight(Configuration.Processor))
        {
            string url = this.Page.ResolveUrl("~") + "Panels/computer/Assistants/Processors/Processors.aspx";
            HtmlControl tab2Menu = CreateTab2("Energy", Resources.Resource.TAB_ASSISTANT_SUB_CONTROL_LOOPS, url);
            AddTab2Menu(EnergyTabs, tab2Menu);
        }

        if (SecurityHelper.HasRight("Energy_Show"))
        {
            string url = this.Page.ResolveUrl("~") + "Panels/Computer/Assistants/Ecology/Ecology.aspx";
            HtmlControl tab2Menu = CreateTab2("Energy", Resources.Resource.TAB_ASSISTANT_SUB_ECOLOGY, url);
            AddTab2Menu(EnergyTabs, tab2Menu);
        }
    }

    protected void InitPanel()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Panel))
        {
            return;
        }

        // When no panels exist, a default panel built with an empty name is added to the shared
        // Panels list. InitFavorites has already run by then, so Star favorites never see this
        // default panel.
        if (!Panels.Any())
        {
            Panels.Add(HouseBaseData.Panel.HBPanel.CreateDefaultPanel(string.Empty));
        }

        foreach (HouseBaseData.Panel.HBPanel panel in Panels)
        {
            if (SecurityHelper.HasRight(TopLevelCategories.Panel, panel.EntryName))
            {
                // Unlike the favorite URL, the panel name is inserted here without
                // Visi2Helper.UrlEncode.
                string url = this.Page.ResolveUrl("~") + "Panels/Computer/Panel/ShowPanel.aspx?Panel=" + panel.EntryName + "&HideButtons=false&Standalone=false";
                string id = "Panel" + Visi2Helper.GetStringWithoutSpecialChars(panel.EntryName);
                string name = panel.EntryName;

                // A panel is rendered hidden when it is marked hidden or is not meant for the PC
                // display.
                PanelTabs.Controls.Add(CreateTab2("Panel", panel.LocalizedDescription, url, id, name, panel.IsHidden || !panel.DisplayOnPC));

                bool preload;
                if (bool.TryParse(visi2Helper.GetPanelParameter("PreloadPanels", Boolean.FalseString), out preload))
                {
                    if (preload)
                    {
                        AddIFrameToInit(id, url);
                    }
                }
            }
        }

        // The add button for panels is gated by the "Panel_Add" right string. The other tabs use
        // UserRightCategory.Add for this check.
        if (!SecurityHelper.HasRight("Panel_Add"))
        {
            DivPanelPrg.Parent.Controls.Remove(DivPanelPrg);
        }
        else
        {
            PanelTabs.Controls.Add(DivPanelPrg);
        }
    }

    protected void InitMedia()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Audio))
        {
            return;
        }

        // If the MediaTubes directory is missing, the Audio tab gets no entries and its
        // DivMediaPrg is left where the markup put it.
        if (!Directory.Exists(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "\\Actors\\MediaTubes"))
        {
            return;
        }
        // This loop calls FindAll again with true as the first argument instead of using the Tubes
        // list.
        foreach (HBMediaTube tube in HBMediaTube.FindAll(true, null, string.Empty))
        {
            if (SecurityHelper.HasRight(TopLevelCategories.Audio, tube.EntryName))
            {
                string description = tube.ReadText("Description", string.Empty);
                string url = this.Page.ResolveUrl("~") + "Panels/Computer/Media/ShowMedia.aspx?mediatube=" + Visi2Helper.UrlEncode(tube.EntryName);
                string id = "Media" + Visi2Helper.GetStringWithoutSpecialChars(tube.EntryName);
                string name = tube.EntryName;
                bool disabled = tube.Disabled;

                // Tubes flagged IsNebenzone are built through CreateTab2Sub and get the extra
                // "Small" class. A disabled tube is rendered hidden.
                MediaTabs.Controls.Add(tube.IsNebenzone
                                           ? CreateTab2Sub("Media", description, url,
                                                           id, name, disabled)
                                           : CreateTab2("Media", description, url, id,
                                                        name, disabled));

                bool preload;
                if (bool.TryParse(visi2Helper.GetPanelParameter("PreloadAudio", Boolean.FalseString), out preload))
                {
                    if (preload)
                    {
                        AddIFrameToInit(id, url);
                    }
                }
            }
        }

        if (!SecurityHelper.HasRight(TopLevelCategories.Audio, UserRightCategory.Add))
        {
            DivMediaPrg.Parent.Controls.Remove(DivMediaPrg);
        }
        else
        {
            MediaTabs.Controls.Add(DivMediaPrg);
        }
    }

    protected void InitVideo()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Video))
        {
            return;
        }
        // As in InitMedia, a missing MediaConsumer directory stops the method before the add
        // button is moved or removed.
        if (!Directory.Exists(InterfacesAndClasses.GlobalParameters.HousBaseRoot + "\\Actors\\MediaConsumer"))
        {
            return;
        }
        foreach (HouseBaseAccess video in Visi2Helper.GetSortedVideos())
        {
            if (SecurityHelper.HasRight(TopLevelCategories.Video, video.EntryName))
            {
                string description = video.ReadText("Description", string.Empty);
                string id = "Video" + Visi2Helper.GetStringWithoutSpecialChars(video.EntryName);
                string name = video.EntryName;
                string url = this.Page.ResolveUrl("~") + "Panels/Computer/Video/ShowVideo.aspx?consumer=" + video.EntryName;
                // Disabled is read as boolean text that defaults to false. A true value hides the
                // entry.
                bool disabled = video.ReadBooleanText("Disabled", Boolean.FalseString);

                VideoTabs.Controls.Add(CreateTab2("Video", description, url, id, name, disabled));

                bool preload;
                if (bool.TryParse(visi2Helper.GetPanelParameter("PreloadVideo", Boolean.FalseString), out preload))
                {
                    if (preload)
                    {
                        AddIFrameToInit(id, url);
                    }
                }
            }
        }

        if (!SecurityHelper.HasRight(TopLevelCategories.Video, UserRightCategory.Add))
        {
            DivVideoPrg.Parent.Controls.Remove(DivVideoPrg);
        }
        else
        {
            VideoTabs.Controls.Add(DivVideoPrg);
        }
    }

    /// <summary>
    /// Lists the information panels the user may see. Entries with an empty or blank Description
    /// are skipped. These entries are never preloaded or hidden.
    /// </summary>
    protected void InitInfo()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Information))
        {
            return;
        }
        foreach (HouseBaseAccess info in Visi2Helper.GetSortedInfos())
        {
            if (SecurityHelper.HasRight(TopLevelCategories.Information, info.EntryName))
            {
                string description = info.ReadText("Description", string.Empty);
                if (!string.IsNullOrEmpty(description) && !description.Trim().Equals(string.Empty))
                {
                    string id = "Info" + Visi2Helper.GetStringWithoutSpecialChars(info.EntryName);
                    string name = info.EntryName;
                    // The Panel query value is the file name of the entry's storage path, not its
                    // EntryName.
                    string url = this.Page.ResolveUrl("~") + "Panels/Computer/InfoPanel/ShowInfoPanel.aspx?Panel=" + Path.GetFileName(info.HauseBasePath);

                    InfoTabs.Controls.Add(CreateTab2("Info", description, url, id, name));
                }
            }
        }

        // The add button follows the same move-or-remove rule as the other tabs, based on the
        // Information add right.
        if (!SecurityHelper.HasRight(TopLevelCategories.Information, UserRightCategory.Add))
        {
            DivInfoPrg.Parent.Controls.Remove(DivInfoPrg);
        }
        else
        {
            InfoTabs.Controls.Add(DivInfoPrg);
        }
    }

    /// <summary>
    /// GetSortedServices supplies labels and URLs for the Service tab. These entries have no icon,
    /// and their ids come from "Service" plus the sanitized label.
    /// </summary>
    protected void InitService()
    {
        if (!SecurityHelper.HasRight(TopLevelCategories.Configuration))
        {
            return;
        }
        foreach (Visi2Helper.Tab2Menu configuration in Visi2Helper.GetSortedServices(this.Page.ResolveUrl("~")))
        {
            HtmlControl tab2Menu = CreateTab2("Service", configuration.DisplayText, configuration.Url);
            AddTab2Menu(ServiceTabs, tab2Menu);
        }
    }

    /// <summary>
    /// Builds a second-level entry with the extra "Small" class; all other arguments pass straight
    /// through.
    /// </summary>
    private HtmlControl CreateTab2Sub(string mainTab, string desc, string url, string id = null, string name = null, bool isHidden = false, bool isSelected = false)
    {
        return CreateTab2(mainTab, desc, url, id, name, isHidden, isSelected, true);
    }

    /// <summary>
    /// Passes every argument unchanged to CreateTab2 and adds nothing of its own.
    /// </summary>
    private HtmlControl CreateTab2Topo(string mainTab, string desc, string url, string id = null, string name = null, bool isHidden = false, bool isSelected = false, bool isSubMenu = false, string icon = "")
    {
        HtmlControl menu = CreateTab2(mainTab, desc, url, id, name, isHidden, isSelected, isSubMenu, icon);
        return menu;
    }

    /// <summary>
    /// Builds one second-level entry: a div holding an optional icon div, a text div and two hidden
    /// inputs named EntryName and Url, which client script reads to open the page. Example:
    /// isSelected false, isSubMenu true and isHidden true give the class "SubMenu_Element
    /// SubmenuOff Small Hidden HideHidden".
    /// </summary>
    private HtmlControl CreateTab2(string mainTab, string desc, string url, string id = null, string name = null, bool isHidden = false, bool isSelected = false, bool isSubMenu = false,
                                   string icon = "")
    {
        HtmlControl tab2 = new HtmlGenericControl("div");

        // Without an explicit id, the id is mainTab plus the sanitized description, so two entries
        // with the same label in one tab get the same ID.
        if (string.IsNullOrEmpty(id))
        {
            tab2.ID = mainTab + Visi2Helper.GetStringWithoutSpecialChars(desc);
        }
        else
        {
            tab2.ID = id;
        }
        tab2.Attributes["class"] = "SubMenu_Element";
        AttributeCollection attributes = tab2.Attributes;
        attributes["class"] = attributes["class"] + (isSelected ? " SubmenuOn" : " SubmenuOff");
        if (isSubMenu)
        {
            AttributeCollection attributes1 = tab2.Attributes;
            attributes1["class"] = attributes1["class"] + " Small";
        }
        if (isHidden)
        {
            AttributeCollection attributes1 = tab2.Attributes;
            attributes1["class"] = attributes1["class"] + " Hidden HideHidden";
        }

        // The icon div is added only for a non-blank icon, and it comes before the text div.
        if (!string.IsNullOrWhiteSpace(icon))
        {
            HtmlControl iconDiv = new HtmlGenericControl("div");
            iconDiv.Attributes["class"] = "align-left Icon " + icon;
            tab2.Controls.Add(iconDiv);
        }

        HtmlControl textDiv = new HtmlGenericControl("div");
        textDiv.Attributes["class"] = "align-left text-left Text";
        AttributeCollection attributes2 = textDiv.Attributes;
        attributes2["style"] = attributes2["style"] + "width:100%;max-width:110px;";
        // The description passes through ConvertReplaceCharToCRLF and is placed inside a span as
        // literal markup. The text div is capped at 110px wide.
        textDiv.Controls.Add(new LiteralControl("<span>" + Visi2Helper.ConvertReplaceCharToCRLF(desc) + "</span>"));
        tab2.Controls.Add(textDiv);

        // name may be null for entries built without one, as in the Assist, Energy and Service
        // tabs.
        HtmlInputHidden hidden = new HtmlInputHidden();
        hidden.ID = "EntryName";
        hidden.Value = name;
        tab2.Controls.Add(hidden);

        hidden = new HtmlInputHidden();
        hidden.ID = "Url";
        hidden.Value = url;
        tab2.Controls.Add(hidden);

        return tab2;
    }

    /// <summary>
    /// Builds one top-level tab. Example: ("Topo", text, false, "abc") gives the class
    /// "MainMenuElement MainMenuElement_Topo abc MainMenuElementOff" and an onclick of
    /// setTab('Topo'). The tab name is also kept in a hidden input named Tab.
    /// </summary>
    private HtmlControl CreateTab(string mainTab, string text, bool selected, string optionalClass = "")
    {
        // The first call on a request sets _initialTab. Later calls keep that first value.
        if (string.IsNullOrEmpty(_initialTab))
        {
            _initialTab = mainTab;
        }

        HtmlControl mainDiv = new HtmlGenericControl("div");
        mainDiv.Attributes["class"] = "MainMenuElement";
        AttributeCollection attributes = mainDiv.Attributes;
        attributes["class"] = attributes["class"] + " MainMenuElement_" + mainTab;
        AttributeCollection attributes1 = mainDiv.Attributes;
        attributes1["class"] = attributes1["class"] + " " + optionalClass;
        AttributeCollection attributes2 = mainDiv.Attributes;
        attributes2["class"] = attributes2["class"] + (selected ? " MainMenuElementOn" : " MainMenuElementOff");
        mainDiv.Attributes["onclick"] = "setTab('" + mainTab + "');";


        HtmlInputHidden hidden = new HtmlInputHidden();
        hidden.ID = "Tab";
        hidden.Value = mainTab;
        mainDiv.Controls.Add(hidden);

        // A blank label gives the tab a fixed height of 40px.
        if (string.IsNullOrWhiteSpace(text))
        {
            mainDiv.Attributes["style"] = "height:40px";
        }

        HtmlControl textDiv = new HtmlGenericControl("div");
        textDiv.Attributes["class"] = "MainMenuElementLabel";
        // The label text is rendered only when optionalClass is non-blank. With an empty class,
        // the label div stays empty.
        if (!string.IsNullOrWhiteSpace(optionalClass))
        {
            textDiv.Controls.Add(new LiteralControl(text));
        }
        mainDiv.Controls.Add(textDiv);

        return mainDiv;
    }

    /// <summary>
    /// Does nothing when either argument is null, so callers may pass builder results without
    /// checking them.
    /// </summary>
    private void AddTab2Menu(Control control, HtmlControl tab2)
    {
        if (control == null || tab2 == null)
        {
            return;
        }
        control.Controls.Add(tab2);
    }

    /// <summary>
    /// A SidePanelEnabled value that fails to parse counts as disabled. The side panel iframe gets
    /// a src only when enabled, pointing to the configured panel or "_nopanel_". The min and max
    /// sizes are passed as strings without checks, with defaults of 80 and 300.
    /// </summary>
    protected void InitSidePanel()
    {
        bool enabled;
        bool value = false;
        if (bool.TryParse(visi2Helper.GetPanelParameter("SidePanelEnabled", Boolean.FalseString), out enabled))
        {
            value = enabled;
        }
        SidePanelEnabled.Value = value ? "1" : "0";
        if (value)
        {
            // The URL is relative, so it resolves against this page's folder to the Panel folder
            // next to Main.
            SidePanel.Attributes["src"] = "../Panel/ShowPanel.aspx?Panel=" + visi2Helper.GetPanelParameter("SidePanel", "_nopanel_") + "&HideButtons=true&Standalone=false";
        }
        
        SidePanelMinSize.Value = visi2Helper.GetPanelParameter("SidePanelMinSize", "80");
        SidePanelMaxSize.Value = visi2Helper.GetPanelParameter("SidePanelMaxSize", "300");        
    }

    /// <summary>
    /// Publishes the touch-panel flag and the scroll step to the client, and swaps the arrow
    /// symbols for inverted themes. ScrollButtonsEnabled is set to "0" with no parameter lookup.
    /// </summary>
    protected void InitTouchPanelAndScrolling()
    {
        // IsSimpleTouchPanel
        bool enabled;
        bool value = false;
        if (bool.TryParse(visi2Helper.GetPanelParameter("IsSimpleTouchPanel", Boolean.FalseString), out enabled))
        {
            value = enabled;
        }
        IsSimpleTouchPanel.Value = value ? "1" : "0";

        // PanelScrolling
        ScrollButtonsEnabled.Value = "0";

        ScrollButtonsScrolling.Value = "500";
        int scrollButtonsScrolling;
        // int.TryParse allows surrounding whitespace and a sign. Example: " 250" gives "250",
        // while "abc" leaves the preset "500".
        if (int.TryParse(visi2Helper.GetPanelParameter("ScrollButtonsScrolling", "500"), out scrollButtonsScrolling))
        {
            ScrollButtonsScrolling.Value = scrollButtonsScrolling.ToString();
        }

        // ScrollBarsEnabled
        ScrollBarsEnabled.Value = "1";
        if (ScrollBarsEnabled.Value == "0")
        {
            Anzeige.Attributes["scrolling"] = "no";
            Anzeige2.Attributes["scrolling"] = "no";
            Anzeige.Attributes["style"] = "overflow:hidden";
            Anzeige2.Attributes["style"] = "overflow:hidden";
        }

        // With an inverted theme, the up and down buttons use the full bold-arrow symbols.
        if (visi2Helper.IsThemeInverted())
        {
            ButtonUp.Symbol = "tmi-boldarrow-full-up";
            ButtonDown.Symbol = "tmi-boldarrow-full-down";
        }
    }

    /// <summary>
    /// Stores a new display order for one main tab. Each listed directory under that tab's data
    /// folder gets an Index of 10, 20, 30 and so on, and then the page is reloaded.
    /// </summary>
    protected void SortTabsClicked(object sender, EventArgs e)
    {
        // MainTab
        string mainTab = HiddenFieldSortTabsMainTab.Value;
        string path = string.Empty;
        // Only Star, Topo, Panel, Media, Video and Info have a folder. Any other tab, such as
        // Assist, leaves path empty, so nothing is written before the redirect.
        switch (mainTab)
        {
            case "Star":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Favorites");
                break;
            case "Topo":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Maps");
                break;
            case "Panel":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web");
                break;
            case "Media":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes");
                break;
            case "Video":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaConsumer");
                break;
            case "Info":
                path = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb");
                break;
        }
        int order = 10;
        string[] orders = HiddenFieldSortTabsOrder.Value.Split(';');
        foreach (string dirname in orders)
        {
            // Skips empty or blank names, names with a directory part (GetFileName returns only
            // their last segment), and names made only of dots. Example: with "A;;B;..;C/D" where
            // A and B exist, A gets 10 and B gets 20, while "..", "C/D" and the empty item are
            // skipped.
            if (string.IsNullOrEmpty(dirname) || dirname.Trim().Length == 0 || string.IsNullOrEmpty(path)
                || dirname != Path.GetFileName(dirname) || dirname.Trim('.').Length == 0)
            {
                continue;
            }
            string itempath = Path.Combine(path, dirname);
            HouseBaseAccess hba = new HouseBaseAccess(itempath);
            if (Directory.Exists(itempath))
            {
                // The counter advances only for existing directories, so missing names leave no
                // gaps in the numbering.
                hba.WriteText("Index", order.ToString());
                order += 10;
            }
        }
        // The redirect starts a fresh non-postback request, which rebuilds the menus in the new
        // order.
        this.Response.Redirect("Main.aspx");
    }

    /// <summary>
    /// Clicking the logo reloads the whole page in the browser.
    /// </summary>
    private void InitLogo()
    {
        altaVio_InfoBar_Logo.Attributes["onclick"] = "location.reload();";
    }
    private void InitSecurityLevel()
    {
        int securityLevel = visi2Helper.GetSecurityLevel();
        // Example: security level 2 gives the icon class "tmi-lock-2". The tooltip shows the level
        // and its description.
        altaVio_InfoBar_IconSecurityAlert_New_Icon.Attributes["class"] = "tmi-lock-" + securityLevel;
        altaVio_InfoBar_IconSecurityAlert_New.Attributes["title"] = string.Format(Resources.Resource.MSG_SECURITYLEVEL_0_1, securityLevel, visi2Helper.GetSecurityLevelDescription());
        // The click is handled in the top window: it switches to the Assist tab and opens the
        // security page, and return false stops the default action.
        altaVio_InfoBar_IconSecurityAlert_New.Attributes["onclick"] = "top.setTab('Assist'); top.setTab2('Assist', '/Visi2/Panels/Computer/Assistants/Security/SetSecurity.aspx', 'AssistSicherheitslevel', false); return false;";
    }

    private void InitMessaging()
    {
        altaVio_InfoBar_IconMessage_New.Attributes["onclick"] = string.Empty;
        // The handler is cleared first, so the message icon does nothing unless the user has both
        // the assistants right and the messages right.
        if (SecurityHelper.HasRight("TopLevel_Assistants") && SecurityHelper.HasRight("CallFunction_Meldungen"))
        {
            altaVio_InfoBar_IconMessage_New.Attributes["onclick"] = string.Format("top.setTab('Assist'); top.setTab2('Assist', '/Visi2/Panels/Computer/Messageing/Messaging.aspx', '{0}', false); return false;", "AssistMeldungen");
        }
    }
    private void InitCheckNewDevices()
    {
        // Opens the new-devices popup through the top window's showMainPopUp.
        altaVio_InfoBar_IconSettings_New.Attributes["onclick"] = "top.showMainPopUp('../ZeroConfig/PopUpNewDevices.aspx', 330, 600); return false;";
    }
    private void InitLanguage()
    {
        // Shows the current language code in the info bar. Clicking it opens the language popup.
        altaVio_IconLanguage_Language.InnerText = visi2Helper.ActualLanguage;
        altaVio_InfoBar_IconLanguage.Attributes["onclick"] = "top.showMainPopUp('PopUpLanguage.aspx', 175, 165, null, 60); return false;";
    }

    private void InitRefresh()
    {
        // Clicking the icon clicks the hidden ButtonRefresh through its client id, which raises a
        // postback to ButtonRefreshClicked.
        altaVio_InfoBar_IconRefresh_New.Attributes["onclick"] = "document.getElementById('" + ButtonRefresh.ClientID + "').click();";
    }

    protected void ButtonRefreshClicked(object sender, EventArgs e)
    {
        // Refreshes the page through the helper with all three flags true. The cart checkout
        // handler passes false for the same flags.
        Visi2Helper.RefreshPage(this, true, true, true);
    }

    protected void ButtonLogoutClicked(object sender, EventArgs e)
    {
        CloudDataStoreHelper.Logout();
    }

    /// <summary>
    /// The logout icon works only in cloud mode, where it calls the client logout function with the
    /// CloudUrl setting. Otherwise it is hidden with display:none.
    /// </summary>
    private void InitLogout()
    {
        altaVio_InfoBar_IconLogout_New.Attributes["title"] = Resources.Resource.BUTTON_LOGOUT;
        if (CloudDataStoreHelper.IsCloud)
        {
            altaVio_InfoBar_IconLogout_New.Attributes["onclick"] = "logout('" + WebConfigurationManager.AppSettings["CloudUrl"] + "');";
        }
        else
        {
            altaVio_InfoBar_IconLogout_New.Attributes["style"] = "display:none";
        }
    }

    private void InitCart()
    {
        // The cart icon is made visible only when the shop has items. Its click is forwarded to
        // the hidden ButtonShop.
        if ((new HBShop()).HasCartItems)
        {
            altaVio_InfoBar_IconCart.Attributes["style"] = "display:initial";
        }
        altaVio_InfoBar_IconCart.Attributes["onclick"] = "document.getElementById('" + ButtonShop.ClientID + "').click();";
    }

    /// <summary>
    /// Empties the shop cart and blanks the NormalIntegrate and SelectedProduct shop parameters
    /// before refreshing. It uses the visi2Helper that Page_Load created earlier in the same
    /// request.
    /// </summary>
    protected void ButtonCheckOutClicked(object sender, EventArgs e)
    {
        new HBShop().ClearCart();
        visi2Helper.SetShopParameter("NormalIntegrate", string.Empty);
        visi2Helper.SetShopParameter("SelectedProduct", string.Empty);
        Visi2Helper.RefreshPage(this, false, false, false);
    }

    /// <summary>
    /// A static page method that client script can call. EnableSession gives it session access; it
    /// cannot reach any page controls.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string Logout()
    {
        try
        {
            // Manuelles Ausloggen aus dem Browser über JavaScript
            HttpSessionState session = HttpContext.Current.Session;
            if (session != null)
            {
                // HouseBasePath is saved before the session is cleared and written back
                // afterwards. HouseBaseGuid is set to empty rather than removed.
                string hbPath = (string)session["HouseBasePath"];
                session.Clear();              // Session Dictionary
                session.RemoveAll();          // Sessionstate
                session["HouseBasePath"] = hbPath;
                session["HouseBaseGuid"] = string.Empty;
            }
            else
            {
                return "Session null";
            }

            // An empty string means success. "Session null" means there was no session, and "[ERR]
            // -> " followed by the inner exception text reports a failure.
            return string.Empty;
        }
        catch (Exception ex)
        {
            return "[ERR] -> " + ex.InnerException;
        }
    }

    protected void ButtonContinue_OnClick(object sender, EventArgs e)
    {
        HBRoot root = new HBRoot(InterfacesAndClasses.GlobalParameters.HousBaseRoot);
        // The flag is set on a root object created for this request. The redirect reruns
        // Page_Load, which reads HideWelcomeV9 from a new HBRoot in cloud mode.
        root.HideWelcomeV9 = true;

        this.Response.Redirect(this.Request.RawUrl);
    }
}
