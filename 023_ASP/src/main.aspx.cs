using System;
using Dialogs;
using System.Web.UI;
using System.IO;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using System.Web.UI.HtmlControls;
using System.Resources;
using System.Web;
using System.Security.Cryptography;
using System.Web.Security;
using ExceptionHandler;
using InterfacesAndClasses;

public partial class Panels_Computer_Main_Main : Visi2PageBase
{
    protected Visi2Helper visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        visi2Helper = new Visi2Helper(Request, Response);
        // All initialisation runs only on the first request; postbacks such as the sort and
        // refresh handlers do not rebuild the page here.
        if (Page.IsPostBack == false)
        {
            CheckCPPS();

            // test for chrome browser
            if (Request.ServerVariables["HTTP_USER_AGENT"].Contains("chrome") ||
                Request.ServerVariables["HTTP_USER_AGENT"].Contains("Chrome") ||
                Request.ServerVariables["HTTP_USER_AGENT"].Contains("CrMo") ||

                (Request.ServerVariables["HTTP_USER_AGENT"].Contains("CriOS") &&
                Request.ServerVariables["HTTP_USER_AGENT"].Contains("like Mac")))
            {
                AltaVioMainStyleSheet.Href = Page.ResolveUrl("/css/fragments/computer/main/altaVio.chrome.main.css");
            }

            // Page-Colors
            PageBody.Attributes["style"] += visi2Helper.GetBackgroundStyle(Page, Server);

            // ScrollBars
            Anzeige.Attributes["class"] = "anzeige";
            Anzeige2.Attributes["class"] = "anzeige2";

            // Result of server side init
            string strOP = string.Empty;
            
            
            // The order matters: InitMainTabs must run before the tab lists, and the theme, side
            // panel and scrolling settings are applied after the tabs are built.
            InitRequestedTeaser();
            InitMainTabs();
            InitTopo();
            InitAssist();
            InitPanel();
            InitMedia();
            InitVideo();
            InitInfo();
            InitService();
            
            LogPageVisit();
            InitThemeStyles();
            InitSidePanel();
            InitTouchPanelAndScrolling();

            //
            strOP += "<script type='text/javascript'>$(document).ready(function(){";

            // panel method call
            if (string.IsNullOrEmpty(m_strGetForInvokePanelMethod) == false)
            {
                strOP += m_strGetForInvokePanelMethod;
            }

            // Security level 0 always sends the user to the login page before any other redirect
            // is considered.
            if (visi2Helper.GetSecurityLevel() == 0)        // Zustand "Speicherschonern"
            {
                strOP += JavaScriptCases.ShowLoginPageJS;
            }
            else if (!string.IsNullOrEmpty(Request.QueryString["NotState"]))       // Zurückkommen aus dem User-Account
            {
                // Query values are encoded with JavaScriptStringEncode because they are placed
                // inside a quoted JavaScript string.
                strOP += JavaScriptCases.ShowLoginPageJS + "?Portal=Computer&NotState=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["NotState"]) + "';";

                // When Returnpage is also present, a second login redirect with both parameters is
                // appended after the first one.
                if (!string.IsNullOrEmpty(Request.QueryString["Returnpage"]))
                {
                    strOP += JavaScriptCases.ShowLoginPageJS + "?Portal=Computer&NotState=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["NotState"]) +
                        "&Returnpage=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["Returnpage"]) + "';";
                }
            }
            else if (Visi2Helper.ReadCookie(Request, Visi2Helper.COOKIE_POWERSAVING) != null)
            {
                strOP += JavaScriptCases.ShowLoginPageJS + "?Portal=Computer&Returnpage=" + HttpUtility.JavaScriptStringEncode(Visi2Helper.ReadCookie(Request, Visi2Helper.COOKIE_POWERSAVING)) + "';";
            }
            else
            {
                // The refresh timer is started only when none of the login redirects above apply.
                strOP += JavaScriptCases.StartRefreshTimer;
            }

            // The selected tab string is the first-tab value, the separator and the grid type
            // value, passed to the client InitSelectedTab call.
            string strSelectedTab = visi2Helper.GetPanelParameter(UserControls_MainMenuTab.PanelSelectedTabFirstTab, UserControls_MainMenuTab.PanelSelectedTabFirstTabDefault);
            strSelectedTab += UserControls_MainMenuTab.PanelSelectedTabTypSeperator + visi2Helper.GetPanelParameter(UserControls_MainMenuTab.PanelSelectedTabTypGrids, UserControls_MainMenuTab.PanelSelectedTabTypGridsDefault);
            strSelectedTab = strSelectedTab.Trim();
            // The "});" closes the document-ready function opened above, so InitSelectedTab runs
            // at once when the script executes, not on ready.
            strOP += "});InitSelectedTab('" + strSelectedTab + "');";
            strOP += "</script>";

            // popout client script
            Page.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, strOP, true);

            InitLanguage();
            InitLoginTab();
            InitMessageOverview();
            InitRefreshButton();
            RegisterSetLoadingMessage();
        }
    }
        
    private void RegisterSetLoadingMessage()
    {
        // The loading image change is registered only when the CPPS check fails.
        if (CPPS.YesOrNo(Application) == false)
            ScriptManager.RegisterStartupScript(this, this.GetType(), "LoadingMessage", "ChangeLoadingImage()", true);
    }

    string m_strGetForInvokePanelMethod = string.Empty;

    /// <summary>
    /// Demo installs show a fixed demo domain in red; licensed installs show the owner in grey.
    /// </summary>
    private void LogPageVisit()
    {
        string portal;
        string domainName;
        string headerColor;

        if (CPPS.YesOrNo(Application) == false)
        {
            portal = "Demo " + (string)Application[GlobalParameters.PANELTYPECOMPUTER];
            domainName = "panel.example";
            headerColor = "#C00000";
        }
        else
        {
            portal = "PC";
            domainName = visi2Helper.Owner;
            headerColor = "#889C9C";
        }
        
        // Set header next to information icon
        header_left.InnerText = domainName;
        header_left.Attributes["style"] = "color:" + headerColor;
        
        // Record user access 
        HouseBaseAccess haInfo = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\" + visi2Helper.Panel);
        // Every first load of the page writes one log line with the client address and connect
        // date.
        haInfo.WriteEventLog(Request.UserHostAddress + ": MAIN.ASPX: " + portal + " connected since " + Application[GlobalParameters.CONNECTDATE] + ".");

    }

    private void InitThemeStyles()
    {
        // The theme cookie is written as "inverted" or as an empty value, so a later page sees the
        // last choice.
        if (visi2Helper.IsThemeInverted())
        {
            Visi2Helper.WriteCookie(Response, "ThemeStyle", "inverted");
            header_top.Attributes["style"] += GetThemeBackgroundStyle("header_top", "dark");
            header.Attributes["style"] += GetThemeBackgroundStyle("header", "dark");
            footer.Attributes["style"] += GetThemeBackgroundStyle("footer", "dark");
            body2bottom.Attributes["style"] += GetThemeBackgroundStyle("body2bottom", "dark");
            body3.Attributes["style"] += GetThemeBackgroundStyle("body3", "dark");
            body4.Attributes["style"] += GetThemeBackgroundStyle("body4", "dark");
            return;
        }

        Visi2Helper.WriteCookie(Response, "ThemeStyle", "");
        header_top.Attributes["style"] += GetThemeBackgroundStyle("header_top", "light");
        header.Attributes["style"] += GetThemeBackgroundStyle("header", "light");
        footer.Attributes["style"] += GetThemeBackgroundStyle("footer", "light");
        body2bottom.Attributes["style"] += GetThemeBackgroundStyle("body2bottom", "light");
        body3.Attributes["style"] += GetThemeBackgroundStyle("body3", "light");
        body4.Attributes["style"] += GetThemeBackgroundStyle("body4", "light");
    }

    /// <summary>
    /// Builds the background image style for a page part from its name and the theme folder.
    /// </summary>
    private static string GetThemeBackgroundStyle(string strImageName, string strTheme)
    {
        return "background-image:url(/images/fragments/computer/main/" + strTheme + "/" + strImageName + ".png);";
    }

    protected void CheckCPPS()
    {
        CPPS.YesOrNo(Application);
    }

    /// <summary>
    /// Picks the first teaser image found, searching the program folder before the program data
    /// folder and JPG before PNG.
    /// </summary>
    private void InitRequestedTeaser()
    {
        TeaserMode.Value = "No";

        // Teaser
        HouseBaseAccess haValues = new HouseBaseAccess(Visi2Helper.HouseBasePath + GlobalParameters.PRGRAM_CONSUMER_VALUES);

        string FilenamePrg = Visi2Helper.HouseBasePath + "/" + Visi2Helper.DIRECTORY_PRGS;
        string FilenameProgram = Visi2Helper.HouseBasePath + "/" + Visi2Helper.DIRECTORY_PROGRAM_DATA;
        string FilenameConsumer = string.Empty;

        if (File.Exists(FilenamePrg + "/" + Visi2Helper.FILENAME_JPG_INTEGRATOR_TEASER))
        {
            FilenameConsumer = FilenamePrg + "/" + Visi2Helper.FILENAME_JPG_INTEGRATOR_TEASER;
        }
        else if (File.Exists(FilenamePrg + "/" + Visi2Helper.FILENAME_PNG_INTEGRATOR_TEASER))
        {
            FilenameConsumer = FilenamePrg + "/" + Visi2Helper.FILENAME_PNG_INTEGRATOR_TEASER;
        }
        else if (File.Exists(FilenameProgram + "/" + Visi2Helper.FILENAME_JPG_INTEGRATOR_TEASER))
        {
            FilenameConsumer = FilenameProgram + "/" + Visi2Helper.FILENAME_JPG_INTEGRATOR_TEASER;
        }
        else if (File.Exists(FilenameProgram + "/" + Visi2Helper.FILENAME_PNG_INTEGRATOR_TEASER))
        {
            FilenameConsumer = FilenameProgram + "/" + Visi2Helper.FILENAME_PNG_INTEGRATOR_TEASER;
        }

        if (string.IsNullOrEmpty(FilenameConsumer) == false)
        {
            integratorteaser.Src = "/controls/ImageReader.aspx?src=" + Visi2Helper.UrlEncode(FilenameConsumer);
        }

        // Product mode is on when the stored value, trimmed, equals "P" ignoring case.
        bool pm = haValues.ReadText(InterfacesAndClasses.GlobalParameters.PRGRAM_CONSUMER_VALUES_PRODUCT_MODE, string.Empty).Trim().ToUpper() == "P".ToUpper();
        if (pm == true)
        {
            TeaserMode.Value = "Yes";

            // In product mode the found teaser moves to the product slot and the integrator slot
            // gets a fixed image.
            productteaser.Src = integratorteaser.Src;

            // get teaser picture
            integratorteaser.Src = "/faces.jpg";

            // show teaser powered by text
            footer_integratorteaser.Attributes["style"] = "display:inline";
        }
    }
    protected void InitMainTabs()
    {
        // Each main tab needs both the user right and the feature switch; only the computer tab
        // starts selected.
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_MAIN, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_COMPUTER) == true)
            {
                body1top.Controls.Add(InitMainTab("#COMPUTERTAB", "#COMPUTERTAB", "/images/fragments/computer/main/computertab.png", true));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_TOURISM, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_TOURISM) == true)
            {
                body1top.Controls.Add(InitMainTab("#TOURISMTAB", "#TOURISMTAB", "/images/fragments/computer/main/tourismtab.png", false));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_ENERGY, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_ENERGY) == true)
            {
                body1top.Controls.Add(InitMainTab("#ENERGYTAB", "#ENERGYTAB", "/images/fragments/computer/main/energytab.png", false));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_EMERGENCY, null))
        {
            // Emergency and security tabs also need the Linux flag from application state; the
            // cast fails if that entry is missing.
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_EMERGENCY) == true && (bool)Application[GlobalParameters.COMPUTER_LINUX])
            {
                body1top.Controls.Add(InitMainTab("#EMERGENCYTAB", "#EMERGENCYTAB", "/images/fragments/computer/main/emergencytab.png", false));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_SECURITY, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_SECURITY) == true && (bool)Application[GlobalParameters.COMPUTER_LINUX])
            {
                body1top.Controls.Add(InitMainTab("#SECURITYTAB", "#SECURITYTAB", "/images/fragments/computer/main/securitytab.png", false));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_COMMON, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_COMMON) == true)
            {
                body1top.Controls.Add(InitMainTab("#COMMONTAB", "#COMMONTAB", "/images/fragments/computer/main/commontab.png", false));
            }
        }
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_COMPUTER_SERVICE, null))
        {
            if (visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_SERVICE) == true)
            {
                body1top.Controls.Add(InitMainTab("#SERVICETAB", "#SERVICETAB", "/images/fragments/computer/main/servicetab.png", false));
            }
        }

        if (visi2Helper.IsThemeInverted())
        {
            body1center.Attributes["style"] += GetThemeBackgroundStyle("center_up", "dark");
        }
        else
        {
            body1center.Attributes["style"] += GetThemeBackgroundStyle("center_up", "light");
        }
        // The background is shifted down by 60 px per main tab added above, e.g. four visible main
        // tabs give "right 240px". This relies on InitMainTabs adding only main tabs to body1top.
        body1center.Attributes["style"] += "background-position: right " + (body1top.Controls.Count * 60) + "px;";

        if (visi2Helper.IsThemeInverted())
        {
            imgShowHide.Src = "/images/partimages/share/showmenu_dark.png";

            imgShowHide.Attributes["onmousedown"] =
            "this.src='/images/partimages/share/hidemenu_dark.png'";

            imgShowHide.Attributes["onmouseup"] =
            "this.src='/images/partimages/share/showmenu_dark.png'";
        }
        else
        {
            imgShowHide.Src = "/images/partimages/share/showmenu.png";

            imgShowHide.Attributes["onmousedown"] =
            "this.src='/images/partimages/share/hidemenu.png'";

            imgShowHide.Attributes["onmouseup"] =
            "this.src='/images/partimages/share/showmenu.png'";
        }
    }

    protected void InitTopo()
    {
        // Without the map right or with the map tab feature off, the map control is removed from
        // the page and no map tabs are built.
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MAP, null) == false ||
            visi2Helper.IsFeatureOn(GlobalParameters.MAIN_TAB_TOPO) == false)
        {
            Topo.Controls.Remove(GebauedeMap);
            return;
        }
        string strOverviewMap = MapHelper.GetOverviewMap();

        // With no overview map the map is hidden but the list of map tabs below is still built.
        if (string.IsNullOrEmpty(strOverviewMap))
        {
            GebauedeMap.Attributes["style"] = "display:none";
        }
        else
        {
            GebauedeMapImg1.Src = MapHelper.GetOverviewMapTopHref(visi2Helper.IsThemeInverted());
            GebauedeMapImg2Left.Src = MapHelper.GetOverviewMapLeftHref(visi2Helper.IsThemeInverted());
            GebauedeMapImg2.Src = MapHelper.GetOverviewMapHref(visi2Helper.IsThemeInverted());
            GebauedeMapImg3.Src = MapHelper.GetOverviewMapBottomHref(visi2Helper.IsThemeInverted());
            Map_Schnitt.InnerHtml = MapHelper.ReadAllMapArea();
        }

        foreach (HouseBaseAccess uridm in Visi2Helper.GetSortedMaps())
        {
            string strName = uridm.ReadText(HouseBaseAccess.UNIT_DISPLAY_NAME, string.Empty);
            // Maps with a blank display name get no tab.
            if (string.IsNullOrEmpty(strName.Trim()) == false)
            {
                strName = visi2Helper.GetLocalizedText(strName);

                // The right is checked per map entry, after the general map right above.
                if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MAP, uridm.EntryName))
                {
                    string strReferenceUrl = Page.ResolveUrl("~/Panels/Computer/Simulation/PseudoPanel.aspx") +
                    "?reference=" + Visi2Helper.UrlEncode(Path.GetFileName(uridm.HauseBasePath)) +
                    "&readfromsubservercache=False";

                    string strPicName = "#" + Visi2Helper.GetStringWithoutSpecialChars(uridm.EntryName);
                    string strUnitName = uridm.EntryName;
                    TopoTabs.Controls.Add(InitMainMenuTab2("Topo", strName, strReferenceUrl, strPicName, strUnitName, false));
                }
            }
        }

        // Without the program right the edit area stays in the layout but is invisible.
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MAP_PRG, null) == false)
        {
            DivTopoPrg.Attributes["style"] = "visibility:hidden";
        }
    }
    /// <summary>
    /// Assistant tabs are added only when the menu has a user right and the user holds it for this
    /// panel.
    /// </summary>
    protected void InitAssist()
    {
        UserControls_MainMenuTab2 tab;
        foreach (Visi2Helper.Tab2Menu menu in Visi2Helper.GetSortedAssistants(Page.ResolveUrl("~/panels/computer/simulation/pseudopanel.aspx")))
        {
            tab = InitMainMenuTabAbsPath2("Assist", menu.DisplayText, menu.Url);
            // A text size of zero or below keeps the tab's own default.
            if (menu.TextSize > 0)
            {
                tab.TextSize = menu.TextSize;
            }
            InitMenu2PusheTab(Assist, tab, menu.UserRight);
        }
    }

    protected void InitPanel()
    {

        string strPanelFolderPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_PANELS);
        // No panel folder means no panel tabs and the program area is left as it is.
        if (System.IO.Directory.Exists(strPanelFolderPath) == false)
            return;

        foreach (HouseBaseAccess uridm in Visi2Helper.GetSortedPanels())
        {
            string strName = uridm.ReadText(HouseBaseAccess.UNIT_DISPLAY_NAME, string.Empty);
            strName = visi2Helper.GetLocalizedText(strName);

            // A panel opens in a popout when the popout button flag is true or when the popout
            // JavaScript flag is false; values that do not parse as booleans are ignored and keep
            // the default.
            bool popoutTab = false;
            bool localPopoutTab;
            if (Boolean.TryParse(uridm.ReadText(HouseBaseAccess.UNIT_POPOUT_BUTTON, bool.FalseString), out localPopoutTab))
            {
                popoutTab = localPopoutTab;
            }
            if (Boolean.TryParse(uridm.ReadText(HouseBaseAccess.UNIT_POPOUT_JAVASCRIPT, bool.TrueString), out localPopoutTab))
            {
                popoutTab = popoutTab || (localPopoutTab == false);
            }

            // A panel gets a tab only with a non-blank name, a folder name and the panel right for
            // this entry.
            if (string.IsNullOrEmpty(strName) == false &&
                string.IsNullOrEmpty(strName.Trim()) == false &&
                string.IsNullOrEmpty(Path.GetFileName(uridm.HauseBasePath)) == false &&
                SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_PANEL, uridm.EntryName))
            {
                string strReferenceUrl = Page.ResolveUrl("~/Panels/Computer/Simulation/PseudoPanel.aspx") +
                    "?reference=" + Path.GetFileName(uridm.HauseBasePath) +
                    "&readfromsubservercache=" +
                    "False";
                string strPicName = "#" + Visi2Helper.GetStringWithoutSpecialChars(uridm.EntryName);
                string strUnitName = uridm.EntryName;
                PanelTabs.Controls.Add(InitMainMenuTabAbsPath2("Panel", strName, strReferenceUrl, strPicName, strUnitName, popoutTab));
            }
        }

        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_PANEL_PRG, null) == false)
        {
            DivPanelPrg.Attributes["style"] = "visibility:hidden";
        }
    }
    protected void InitMedia()
    {
        string strDirectoryPath = GlobalParameters.HousBaseRoot + "/" + Visi2Helper.DIRECTORY_MEDIATUBES;
        if (Directory.Exists(strDirectoryPath) == false)
            return;

        // Media entries must pass both the media-tube filter and the per-entry right.
        foreach (HouseBaseAccess md in Visi2Helper.GetSortedMediaTubes(true))
        {
            if (visi2Helper.IsMediaTubeAllowed(md))
            {
                string strDisplayName = md.ReadText(HouseBaseAccess.UNIT_DISPLAY_NAME, string.Empty);
                string strReferenceUrl = Page.ResolveUrl(Visi2Helper.PAGE_MEDIATUBES) + "?reference=" + md.EntryName;
                string strPicName = "#" + Visi2Helper.GetStringWithoutSpecialChars(md.EntryName);
                string strUnitName = md.EntryName;
                if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MEDIATUBE, md.EntryName))
                {
                    bool popoutTab = md.ReadBooleanText(HouseBaseAccess.UNIT_POPOUT_BUTTON, "False");
                    // Entries with a non-blank slides setting are shown as sub-menu tabs, the
                    // others as normal tabs.
                    bool doSlides = (string.IsNullOrEmpty(md.ReadText(HouseBaseAccess.UNIT_SLIDES, string.Empty).Trim()) == false);

                    MediaTabs.Controls.Add(doSlides ? InitMenu2PusheTab("Media", strDisplayName, strReferenceUrl, strPicName, strUnitName, popoutTab) :
                                                      InitMainMenuTabAbsPath2("Media", strDisplayName, strReferenceUrl, strPicName, strUnitName, popoutTab));
                }
            }
        }

        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MEDIATUBE_PRG, null) == false)
        {
            DivMediaPrg.Attributes["style"] = "visibility:hidden";
        }
    }

    protected void InitVideo()
    {
        string strDirectoryPath = GlobalParameters.HousBaseRoot + "/" + Visi2Helper.DIRECTORY_VIDEOS;
        if (Directory.Exists(strDirectoryPath) == false)
            return;

        foreach (HouseBaseAccess md in Visi2Helper.GetSortedVideos())
        {
            if (visi2Helper.IsMediaConumerAllowed(md))
            {
                string strDisplayName = md.ReadText(HouseBaseAccess.UNIT_DISPLAY_NAME, string.Empty);
                string strPicName = "#" + Visi2Helper.GetStringWithoutSpecialChars(md.EntryName);
                string strUnitName = md.EntryName;
                string strReferenceUrl = Page.ResolveUrl(Visi2Helper.PAGE_VIDEOS) + "?reference=" + md.EntryName;
                // For videos the terms-and-conditions flag is passed as the hidden flag, so such
                // tabs get the hidden styling.
                bool doTermsAndConditions = md.ReadBooleanText(HouseBaseAccess.TERMS_AND_CONDITIONS_ENABLED, "False");
                if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_VIDEO, md.EntryName))
                {
                    VideoTabs.Controls.Add(InitMainMenuTabAbsPath2("Video", strDisplayName, strReferenceUrl, strPicName, strUnitName, doTermsAndConditions));
                }
            }
        }

        if (SecurityHelper.HasRight(Visi2Helper.SECRIGHT_PANEL_VIDEO_PRG, null) == false)
        {
            DivVideoPrg.Attributes["style"] = "visibility:hidden";
        }
    }

    protected void InitInfo()
    {
        foreach (HouseBaseAccess strObj in Visi2Helper.GetSortedInfos())
        {
            string strDisplayName = strObj.ReadText(HouseBaseAccess.UNIT_DISPLAY_NAME, string.Empty);
            if (string.IsNullOrEmpty(strDisplayName) == false &&
                string.IsNullOrEmpty(strDisplayName.Trim()) == false &&
                SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_INFO, strObj.EntryName))
            {
                string strPicName = "#" + Visi2Helper.GetStringWithoutSpecialChars(strObj.EntryName);
                string strUnitName = strObj.EntryName;
                string strImagePath = string.Empty;
                // A small preview image is used only when the matching full-size info image
                // exists; JPG is checked before PNG.
                if (File.Exists(Path.Combine(strObj.HauseBasePath, HouseBaseAccess.INFO_HIDDEN_FILE_NAME_JPG)))
                {
                    strImagePath = Visi2Helper.UrlEncode(Path.Combine(strObj.HauseBasePath, HouseBaseAccess.INFO_HIDDEN_FILE_NAME_SMALL_JPG));
                }
                else if (File.Exists(Path.Combine(strObj.HauseBasePath, HouseBaseAccess.INFO_HIDDEN_FILE_NAME_PNG)))
                {
                    strImagePath = Visi2Helper.UrlEncode(Path.Combine(strObj.HauseBasePath, HouseBaseAccess.INFO_HIDDEN_FILE_NAME_SMALL_PNG));
                }
                // Tabs with a preview image are 45 high, tabs without one 40.
                int infoHeight = string.IsNullOrEmpty(strImagePath) ? 40 : 45;
                InfoTabs.Controls.Add(InitMainMenuTabAbsPath2("Info", strDisplayName, Page.ResolveUrl("~/panels/computer/simulation/pseudopanel.aspx") + "?reference=" + Path.GetFileName(strObj.HauseBasePath), strPicName, strUnitName, false, strImagePath, infoHeight));
            }
        }

        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_INFO_PRG, null) == false)
        {
            DivInfoPrg.Attributes["style"] = "visibility:hidden";
        }
    }

    protected void InitService()
    {
        UserControls_MainMenuTab2 tab;
        foreach (Visi2Helper.Tab2Menu menu in Visi2Helper.GetSortedServices(Page.ResolveUrl("~/panels/computer/simulation/pseudopanel.aspx")))
        {
                tab = InitMainMenuTabAbsPath2("Service", menu.DisplayText, menu.Url);
                if (menu.TextSize > 0)
                {
                    tab.TextSize = menu.TextSize;
                }
                InitMenu2PusheTab(Service, tab, menu.UserRight);
        }
    }

    /// <summary>
    /// Builds a tab shown as a sub-menu with a fixed text size of 13.
    /// </summary>
    private UserControls_MainMenuTab2 InitMenu2PusheTab(string strMainTab, string strText, string strPageUrl,
        string strId = null, string strName = null, bool isHidden = false)
    {
        UserControls_MainMenuTab2 obj = InitMainMenuTabAbsPath2(strMainTab, strText, strPageUrl, strId, strName, isHidden);
        obj.IsSubMenu = true;
        obj.TextSize = 13;
        return obj;
    }

    private UserControls_MainMenuTab2 InitMainMenuTab2(string strMainTab, string strText, string strPageUrl,
        string strId = null, string strName = null, bool isHidden = false)
    {
        UserControls_MainMenuTab2 obj = InitMainMenuTabAbsPath2(strMainTab, strText, strPageUrl, strId, strName, isHidden);
        return obj;
    }
    /// <summary>
    /// Builds one menu tab. Without an id the id is the main tab name plus the text without special
    /// characters, so two tabs with the same text in one list would get the same id.
    /// </summary>
    private UserControls_MainMenuTab2 InitMainMenuTabAbsPath2(string strMainTab, string strText, string strPageUrl,
        string strId = null, string strName = null, bool isHidden = false, string strPicFileAbsPath = null, int height = -1)
    {
        UserControls_MainMenuTab2 uc = (UserControls_MainMenuTab2)LoadControl("~/Controls/fragments/computer/main/MainMenuTab2.ascx");

        uc.MainTab = strMainTab;
        // The text is URL-encoded after line breaks are replaced, so the control receives it in
        // encoded form.
        uc.Text = Visi2Helper.UrlEncode(Visi2Helper.ConvertLineBreaksToReplaceChar(strText));
        if (string.IsNullOrEmpty(strId))
        {
            uc.ID = strMainTab + Visi2Helper.GetStringWithoutSpecialChars(strText);
        }
        else
        {
            uc.ID = strId;
        }
        uc.Url = strPageUrl;
        if (string.IsNullOrEmpty(strName) == false)
        {
            uc.Name = strName;
        }
        if (string.IsNullOrEmpty(strPicFileAbsPath) == false)
        {
            uc.PicFile = strPicFileAbsPath;
        }
        if (height > 0)
        {
          uc.Height = height;
        }

        if (visi2Helper.IsThemeInverted())
        {
            uc.Theme = "dark";
            uc.Color = "lightgray";
            uc.Opaque = "0.3";
            uc.TextColor = "#E6A609";
        }

        // Hidden styling is applied after the theme so its text colour wins over the dark theme
        // colour.
        if (isHidden)
        {
            uc.Hidden = true;
            uc.TextColor = "#EEDC88";
        }

        return uc;
    }

    private UserControls_MainMenuTab InitMainTab(string strId, string strText, string strPicFileAbsPath, bool selected)
    {
        UserControls_MainMenuTab uc = (UserControls_MainMenuTab)LoadControl("~/Controls/fragments/computer/main/MainMenuTab.ascx");

        uc.MainTab = strId;
        uc.PicFile = strPicFileAbsPath;
        // On a simple touch panel the main tab shows only its image.
        if(visi2Helper.IsSimpleTouchPanel() == false)
        {
            uc.Text = strText;
        }
        uc.Selected = selected;

        if (visi2Helper.IsThemeInverted())
        {
            uc.Theme = "dark";
            uc.Color = "lightgray";
            uc.Opaque = "0.3";
        }
        return uc;
    }

    /// <summary>
    /// Adds the tab only when a right is given and the user holds it for the current panel; a null
    /// right always leaves the tab out.
    /// </summary>
    private void InitMenu2PusheTab(Control ctrlToAdd, UserControls_MainMenuTab2 tab, UserRight right = null)
    {
        if (ctrlToAdd == null || tab == null)
            return;

        if (right != null && SecurityHelper.HasRight(right, visi2Helper.Panel))
        {
            ctrlToAdd.Controls.Add(tab);
        }
    }

    protected void InitSidePanel()
    {
        bool enabled;
        bool editSidePanelEnabled = false;
        // Values that do not parse as booleans leave the side panel off, not at its default.
        if (Boolean.TryParse(visi2Helper.GetPanelParameter(HouseBaseAccess.EDITSIDEPANEL_ENABLED, Visi2Helper.DEFAULT_SIDE_PANEL_ENABLED.ToString()), out enabled))
        {
            editSidePanelEnabled = enabled;
        }
        SidePanelEnabled.Value = editSidePanelEnabled ? "1" : "0";
        
        if (editSidePanelEnabled)
        {
            // The configured left value is used as the panel width in pixels without checking that
            // it is a number.
            SidePanel.Attributes["style"] = "display:block;width:" + visi2Helper.GetPanelParameter(HouseBaseAccess.EDITSIDEPANEL_LEFT, Visi2Helper.DEFAULT_SIDE_PANEL_LEFT) 
                + "px;";
        }

        SidePanelMinSize.Value = visi2Helper.GetPanelParameter(HouseBaseAccess.EDITSIDEPANEL_MIN, Visi2Helper.DEFAULT_SIDE_PANEL_MIN_SIZE);
        SidePanelMaxSize.Value = visi2Helper.GetPanelParameter(HouseBaseAccess.EDITSIDEPANEL_MAX, Visi2Helper.DEFAULT_SIDE_PANEL_MAX_SIZE);
    }

    protected void InitTouchPanelAndScrolling()
    {
        bool enabled;
        bool simpleTouchPanelEnabled = false;
        if (Boolean.TryParse(visi2Helper.GetPanelParameter(HouseBaseAccess.SIMPLE_TOUCHPANEL_ENABLED, Visi2Helper.DEFAULT_SIMPLE_TOUCH_PANEL_ENABLED.ToString()), out enabled))
        {
            simpleTouchPanelEnabled = enabled;
        }
        IsSimpleTouchPanel.Value = simpleTouchPanelEnabled ? "1" : "0";


        // Scroll buttons default enabled
        ScrollButtonsEnabled.Value = "1";
        if (Boolean.TryParse(visi2Helper.GetPanelParameter(Visi2Helper.SCROLL_BUTTONS_ENABLED, Visi2Helper.DEFAULT_SCROLL_BUTTONS_ENABLED.ToString()), out enabled))
        {
            ScrollButtonsEnabled.Value = enabled ? "1" : "0";
        }

        int nValue;
        ScrollButtonsScrolling.Value = Visi2Helper.DEFAULT_SCROLL_BUTTONS_SCROLLING.ToString();
        if (Int32.TryParse(visi2Helper.GetPanelParameter(Visi2Helper.SCROLL_BUTTONS_SCROLLING, Visi2Helper.DEFAULT_SCROLL_BUTTONS_SCROLLING.ToString()), out nValue))
        {
            ScrollButtonsScrolling.Value = nValue.ToString();
        }

        // Scroll bars default enabled
        ScrollBarsEnabled.Value = "1";
        if (Boolean.TryParse(visi2Helper.GetPanelParameter(Visi2Helper.SCROLL_BARS_ENABLED, Visi2Helper.DEFAULT_SCROLL_BARS_ENABLED.ToString()), out enabled))
        {
            ScrollBarsEnabled.Value = enabled ? "1" : "0";
        }
        // Visible scroll bars replace the classes set in Page_Load, so this must run after them.
        if (ScrollBarsEnabled.Value == "1")
        {
            // Disable class="hidrscrollbar" --> Shows the bars
            Anzeige.Attributes["class"] = "anzeigenohidden";
            Anzeige2.Attributes["class"] = "anzeige2nohidden";

            Anzeige.Attributes["style"] = "overflow: auto; height:100%; width:100%; border-style:none";
            Anzeige2.Attributes["style"] = "overflow: auto; height:100%; width:100%; border-style:none";

        }

        if (visi2Helper.IsThemeInverted())
        {
            ButtonTab2Up.Symbol = "symbol_page_arrow_up_dark.png";
            ButtonTab2Down.Symbol = "symbol_page_arrow_down_dark.png";
            ButtonUp.Symbol = "symbol_pfeil_hoch_dark.png";
            ButtonDown.Symbol = "symbol_pfeil_runter_dark.png";
        }
    }

    /// <summary>
    /// Postback handler that stores the tab order chosen on the client as sort numbers in the
    /// matching folder.
    /// </summary>
    protected void SortTabsClicked(object sender, EventArgs e)
    {
        string strAction = HiddenFieldSortTabsMainTab.Value;

        // An unknown action leaves the sort path empty; IsInsideFolder then compares against the
        // current directory and the second switch rebuilds nothing.
        string strSortPath = string.Empty;
        switch (strAction)
        {
            case HouseBaseAccess.STRUCTPATH_TOPOGRAPHIES: strSortPath = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_TOPOGRAPHIES); break;
            case HouseBaseAccess.STRUCTPATH_PANELS: strSortPath = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_STRUCT, Visi2Helper.DIRECTORY_PANELS); break;
            case HouseBaseAccess.STRUCTPATH_MEDIATUBE: strSortPath = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_STRUCT, Visi2Helper.DIRECTORY_MEDIA2); break;
            case HouseBaseAccess.STRUCTPATH_VIDEO: strSortPath = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_STRUCT, Visi2Helper.DIRECTORY_MEDIA); break;
            case HouseBaseAccess.STRUCTPATH_INFO: strSortPath = Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.DIRECTORY_STRUCT, Visi2Helper.DIRECTORY_INFO); break;
        }

        // Sort numbers start at 10 and step by 10 (10, 20, 30, ...), which leaves gaps between
        // neighbours; an order of three names writes 10, 20 and 30.
        int nOrderNumber = 10;
        // The client sends the new order as names separated by ';'. Empty or blank entries from a
        // trailing ';' are skipped, and only existing folders inside the sort path receive a
        // number, so unknown names do not consume an order slot.
        string[] strSortedNames = HiddenFieldSortTabsOrder.Value.Split(';');
        foreach (string strName in strSortedNames)
        {
            if (string.IsNullOrEmpty(strName) != true && strName.Trim().Length != 0)
            {
                string path = Path.Combine(strSortPath, strName);
                // Names come from a hidden field posted by the browser, so each one must resolve
                // inside the chosen sort folder before anything is written.
                if (IsInsideFolder(strSortPath, path) == false)
                {
                    continue;
                }
                HouseBaseAccess ha = new HouseBaseAccess(path);
                if (Directory.Exists(path))
                {
                    ha.WriteText(HouseBaseAccess.UNIT_SORTORDER, nOrderNumber.ToString());
                    nOrderNumber += 10;
                }
            }
        }

        // Only the tab list that was reordered is cleared and rebuilt, so the new sort order is
        // read back from the files.
        switch (strAction)
        {
            case HouseBaseAccess.STRUCTPATH_TOPOGRAPHIES:
                TopoTabs.Controls.Clear();
                InitTopo();
                break;
            case HouseBaseAccess.STRUCTPATH_PANELS:
                PanelTabs.Controls.Clear();
                InitPanel();
                break;
            case HouseBaseAccess.STRUCTPATH_MEDIATUBE:
                MediaTabs.Controls.Clear();
                InitMedia();
                break;
            case HouseBaseAccess.STRUCTPATH_VIDEO:
                VideoTabs.Controls.Clear();
                InitVideo();
                break;
            case HouseBaseAccess.STRUCTPATH_INFO:
                InfoTabs.Controls.Clear();
                InitInfo();
                break;
        }
        // The redirect ends the postback and reloads the main page with a GET, so the client gets
        // the full non-postback initialisation again.
        Response.Redirect(Visi2Helper.PAGE_MAIN);
    }

    private static bool IsInsideFolder(string strBase, string strPath)
    {
        // Normalises the base to a full path ending in exactly one separator, so a sibling folder
        // whose name merely starts with the base name (e.g. base "C:\hb\panels" vs
        // "C:\hb\panels2\x") does not pass the prefix test. An empty base is treated as the
        // current directory.
        string strFullBase = Path.GetFullPath(string.IsNullOrEmpty(strBase) ? "." : strBase)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        // GetFullPath resolves "..", so a name like "..\other" from the client becomes a path
        // outside the base and is rejected; the comparison ignores case to match Windows file
        // systems.
        string strFullPath = Path.GetFullPath(strPath);
        return strFullPath.StartsWith(strFullBase, StringComparison.OrdinalIgnoreCase);
    }

    private void InitLoginTab()
    {
        SecLevelImage.Attributes["alt"] = "#SECLEVELIMAGE-TOOLTIP";
        SecLevelImage.Src = Page.ResolveUrl("~/") + "images/user" + visi2Helper.GetSecurityLevel() + ".png";
        // ToolTip
        SecLevelImage.Attributes["title"] = "User: " + visi2Helper.GetSecurityLevel() + " " + visi2Helper.GetSecurityLevelDescription();
    }

    private void InitLanguage()
    {
        // Without languages the selector is hidden.
        if (Visi2Helper.GetLanguages().Count == 0)
        {
            DivLanguage.Attributes["style"] = "visibility:hidden";
            return;
        }

        // Width grows by 55 px per language from 110 px; three languages give 275 px.
        int nTabWidth = 110 + (Visi2Helper.GetLanguages().Count * 55);
        DivLanguage.InnerText = visi2Helper.ActualLanguage;
        DivLanguage.Attributes["style"] = "width: " + nTabWidth + "px;padding: 12px 0;text-align: right;background-color: #E8E8DF;" +
            "color: #889C9C;position: absolute;font-size:25px; border-style:double;border-color:#889C9C;";
        HouseBaseAccess haLanguage =
            new HouseBaseAccess(Visi2Helper.HouseBasePath + HouseBaseAccess.STRUCTPATH_LANGUAGE + "\\" + visi2Helper.ActualLanguage);
        string strDemoStyle = haLanguage.ReadText(HouseBaseAccess.UNIT_STYLE, string.Empty);
        // A style stored for the current language replaces the whole default style.
        if (!string.IsNullOrEmpty(strDemoStyle))
        {
            DivLanguage.Attributes["style"] = strDemoStyle;
        }  
    }

    private void InitMessageOverview()
    {
        // The click handler is cleared first and set only when both message rights are held.
        MessagingImage.Attributes["onclick"] = "";
        if (SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MESSAGE, null) &&
            SecurityHelper.HasRight(HouseBaseAccess.SECRIGHT_MESSAGE_PANEL, null))
        {
            MessagingImage.Attributes["onclick"] = JavaScriptCases.ShowMessagePageJS;
        }
    }

    private void InitRefreshButton()
    {
        // The refresh area shows the wait image and then clicks the hidden refresh button to cause
        // the postback.
        DivRefresh.Attributes["onclick"] = "showWaitImage();" + ButtonRefresh.ClientID + ".click();";
    }

    protected void RefreshClicked(object sender, EventArgs e)
    {
        Visi2Helper.RefreshPage(this, true, true, true, null);
    }
}
