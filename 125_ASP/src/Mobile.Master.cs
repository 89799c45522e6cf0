/*
 * Mobile master page that builds the shell around content pages on each load. Page_Init hides the
 * welcome panel, and Page_Load shows it again only in cloud mode while the HBRoot flag
 * HideWelcomeV9 is false; ButtonContinue_OnClick sets that flag. Page_Load then adds background
 * classes from panel parameters and menu icons based on top-level rights, copies the session house
 * base GUID into a hidden field, and registers one startup script. The logout control is set up
 * only on the first request and, in cloud mode, posts back to ButtonLogoutClicked.
 */
using System;
using System.Configuration;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.Security;
using InterfacesAndClasses;

public partial class MasterPages_Mobile : MasterPage
{
    #region Fields
    Visi2Helper _visi2Helper;
    #endregion

    #region Event Handlers

    protected void Page_Init(object sender, EventArgs e)
    {
        // The panel starts hidden so that outside cloud mode it stays hidden without Page_Load
        // touching it.
        DivWelcomeVersion9.Visible = false;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        CPPS.YesOrNo(this.Application);

        //toggle welcome version 9 on init if not seen yet.
        if (CloudDataStoreHelper.IsCloud)
        {
            var h = new HouseBaseData.HBRoot(GlobalParameters.HousBaseRoot);
            DivWelcomeVersion9.Visible =  !h.HideWelcomeV9;
        }

        InitBackground();
        InitMainTabs();

        // When the session holds no "HouseBaseGuid", the hidden field is set to null rather than
        // keeping an older value.
        CurrentHousebaseGuid.Value = this.Session["HouseBaseGuid"] != null? (string)this.Session["HouseBaseGuid"] : null;
               
        var script = "initPeriodicMethods();";
        // The redirect target is read from the "CloudUrl" app setting only while the field is
        // empty, so a value it already holds is kept.
        if (string.IsNullOrEmpty(CurrentRedirect.Value))
        {
            CurrentRedirect.Value = System.Web.Configuration.WebConfigurationManager.AppSettings["CloudUrl"];
        }
        
        // init locale once
        if (!IsPostBack)
        {
            InitLogout();
            // The locale and date format calls are appended only on the first request; postbacks
            // register just "initPeriodicMethods();". For example, a first load with
            // ActualLanguage "de" registers "initPeriodicMethods();setLocale('de');
            // initDateFormat();".
            script += "setLocale('" +  Visi2Helper.ActualLanguage + "'); initDateFormat();";
        }

        // make sure this is called after the initial datepicker and date format are set
        ScriptManager.RegisterStartupScript(Page, GetType(), "initLocaleAndDateFormatAndInitPeriodicUpdates", script, true);
    }

    /// <summary>
    /// Helper to get the VisiHelper object.
    /// </summary>
    public Visi2Helper Visi2Helper
    {
        get
        {
            // Created on first access and then reused for the rest of this master page instance.
            if (_visi2Helper == null)
            {
                _visi2Helper = new Visi2Helper(Request, Response, true);
            }

            return _visi2Helper;
        }
    }

    /// <summary>
    /// Initialize the background stylings.
    /// - show / hide background grid
    /// - show / hide background hightlight
    /// </summary>
    protected void InitBackground()
    {
        bool bgNoGrid;
        // If the parameter cannot be parsed as a bool, TryParse leaves the flag false, so that
        // background option stays off.
        bool.TryParse(Visi2Helper.GetPanelParameter("BackgroundNoGrid", "False"), out bgNoGrid);

        bool bgNoHighlight;
        bool.TryParse(Visi2Helper.GetPanelParameter("BackgroundNoHighlight", "False"), out bgNoHighlight);

        // Hiding the highlight takes priority: when both flags are true, only "
        // no-grid-no-highlight" is appended. The leading space keeps any existing class intact.
        if (bgNoHighlight)
        {
            this.altaVio_BODY.Attributes["class"] += " no-grid-no-highlight";
        }
        else if (bgNoGrid)
        {
            this.altaVio_BODY.Attributes["class"] += " no-grid";
        }
    }

    /// <summary>
    /// Creates the 'hamburger' / 'star' main tab view menu.
    /// </summary>
    protected void InitMainTabs()
    {
        // Icons are added in call order, so the order of these checks sets the order of the menu.
        // Each one appears only when its top-level right is granted.
        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Dashboard, 0))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconStar\"></div>"));
        }

        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Building, 0))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconHouse\"></div>"));
        }

        // The timer icon is added without any rights check.
        DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconTimer\"></div>"));

        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Energy, 0))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconEnergy\"></div>"));
        }

        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Panel, 0))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconLayers\"></div>"));
        }

        // Unlike the other checks, which pass 0, the audio check receives the number of
        // HBMediaTube items found under the house base root.
        var hbMediaCount = HouseBaseData.Actors.HBMediaTube.FindAll(false, GlobalParameters.HousBaseRoot, "").Count;
        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Audio, hbMediaCount))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconMusic\"></div>"));
        }

        if (SecurityHelper.HasRightTopLevel(HouseBaseData.Enum.TopLevelCategories.Video, 0))
        {
            DivMainMenus.Controls.Add(new LiteralControl("<div class=\"MenuPointContainer IconMovie\"></div>"));
        }
    }

    /// <summary>
    /// Toggles required GUI behaviour given the state of the user logon.
    /// </summary>
    private void InitLogout()
    {
        if (!CloudDataStoreHelper.IsCloud)
        {
            DivLogout.Attributes["style"] = "display:none";
        }
        else
        {
            // In cloud mode, clicking the div clicks ButtonLogout through its ClientID, which
            // posts back to ButtonLogoutClicked.
            DivLogout.Attributes["onclick"] = "document.getElementById('" + ButtonLogout.ClientID + "').click();";
        }
    }

    protected void ButtonLogoutClicked(object sender, EventArgs e)
    {
        CloudDataStoreHelper.Logout();
    }

    #endregion

    protected void ButtonContinue_OnClick(object sender, EventArgs e)
    {
        var h = new HouseBaseData.HBRoot(GlobalParameters.HousBaseRoot);
        h.HideWelcomeV9 = true;
        // Redirecting to the same URL reloads the page, so Page_Load reads the new flag and leaves
        // the welcome panel hidden.
        this.Response.Redirect(this.Request.RawUrl);
    }
}
