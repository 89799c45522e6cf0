/*
 * Drives a shutter configuration page. On the first request it fills captions, yes/no texts, units
 * and defaults from Resource, then sets which toggles are enabled for the current shutter type.
 * Page_Init hooks the save event of ConfigTabCommon, so a save either applies the post-save enable
 * rules or re-runs ReInit and shows its message. Every request ends in OnPreRender, which sets row
 * visibility and the direction toggle, then re-applies the enable rules through ReInit. The
 * shutter type comes from LiteralShutterType when it has text, else from ST, and ReInit and
 * PostSaveData keep the same rule set.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using Resources;

// ============================================================================

public partial class Panels_Computer_Assistants_SetStoren_ConfigShutter : System.Web.UI.Page
{
    // ========================================================================

    #region EventHandler
    // ========================================================================

    protected void Page_Load(object sender, EventArgs e)
    {
        // Captions and initial enable states are set only on the first request; on postbacks the
        // save handler and OnPreRender take over.
        if (!base.IsPostBack)
        {
            this.PreInit();
            this.ReInit();
        }
    }
    // ------------------------------------------------------------------------

    protected override void OnPreRender(EventArgs e)
    {
        // ASP.NET raises PreRender after Page_Load and after postback events such as the save
        // handler, so what is set here is what gets rendered on every request.
        base.OnPreRender(e);
        this.PostLoad();
        // The shown ReInit never assigns Error, so this sets the message literal to an empty
        // string, replacing any text written earlier in the request.
        LiteraMessage.Text = this.ReInit();
        if (this.PostClose())
            return;
    }
    // ------------------------------------------------------------------------

    protected void Page_Init(object sender, EventArgs e)
    {
        // Event subscriptions are not kept between requests, so this runs in Init on every
        // request. Init comes before postback event handling, so a save click can reach
        // ConfigTabCommon_OnSaveChanges.
        ConfigTabCommon.OnSaveChanges += new UserControls_Button.ClickHandler(ConfigTabCommon_OnSaveChanges);
    }
    // ------------------------------------------------------------------------

    protected void Page_Unload(object sender, EventArgs e)
    {
    }
    // ------------------------------------------------------------------------

    void ConfigTabCommon_OnSaveChanges(UserControls_Button Source)
    {
        // SaveData's result picks the path: true applies the post-save enable rules, false re-runs
        // ReInit and writes its return value to the message literal.
        if (ConfigTabCommon.SaveData())
        {
            PostSaveData();
        }
        else
        {
            LiteraMessage.Text = this.ReInit();
        }
    }

    /// <summary>
    /// Applies the same enable rules as ReInit, reading the type from LiteralShutterType or ST.
    /// </summary>
    private void PostSaveData()
    {
        // An empty LiteralShutterType falls back to the stored type ST, as in ReInit.
        ShutterType ShType = string.IsNullOrEmpty(LiteralShutterType.Text) ? (ShutterType)ST : (ShutterType)int.Parse(LiteralShutterType.Text);
        BoolClosePopUpOnUpStopDown.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        BoolHeightEnabled.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.ToL);
        BoolLamPosEnabled.Enabled = Utils.ContainsShutterType(ShType, ShutterType.LL) && UsedByRoom;
        BoolLamPos180.Enabled = Utils.ContainsShutterType(ShType, ShutterType.LL) && UsedByRoom;
        BoolLamPosManual.Enabled = Utils.ContainsShutterType(ShType, ShutterType.LL);
        BoolLamPosDownTilt.Enabled = Utils.ContainsShutterType(ShType, ShutterType.LL);
        BoolChangeDir.Enabled = Utils.ContainsShutterType(ShType, ShutterType.LL) ||
                                Utils.ContainsShutterType(ShType, ShutterType.ToL);
        // Runs after the toggle Enabled flags above are updated, at the same point as in ReInit.
        HandleStopTime();

        BoolGroupAll.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        // A Scene type both locks BoolGroupAll and forces it off, so it cannot stay on while it
        // cannot be changed.
        if (Utils.ContainsShutterType(ShType, ShutterType.Scene))
            BoolGroupAll.On = false;

        BoolLocal.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        BoolPickerEnabled.Enabled = Utils.ContainsShutterType(ShType, ShutterType.Scene);
    }
    #endregion

    // ========================================================================

    #region LocalHandler
    // ========================================================================
    #endregion

    // ========================================================================

    #region Properties
    // ========================================================================
    #endregion

    // ========================================================================

    #region Methods
    // ========================================================================

    private void HandleStopTime()
    {
        // Re-checks the four float time inputs, given in seconds, and the two int inputs, given in
        // milliseconds, through HouseUtils. PostLoad, ReInit and PostSaveData each call this after
        // updating the toggles.
        HouseUtils.CheckFloatControlEnable(FloatTimeToHeightUp);
        HouseUtils.CheckFloatControlEnable(FloatTimeToHeightDn);
        HouseUtils.CheckFloatControlEnable(FloatTimeToLamPosUp);
        HouseUtils.CheckFloatControlEnable(FloatTimeToLamPosDn);
        HouseUtils.CheckIntControlEnable(IntChangeDirTimeInMs);
        HouseUtils.CheckIntControlEnable(IntDelayTimeInMs);
    }
    // ------------------------------------------------------------------------

    private void PostLoad()
    {
        // Row visibility comes from ShowGroupAll and ShowLocalFunction and is reapplied on every
        // request, because OnPreRender calls PostLoad.
        ConfigRowCentralFunction.Visible = ShowGroupAll;
        ConfigRowLocalFunction.Visible = ShowLocalFunction;
        // The toggle is on only when ChDir equals ChangeDirection.Change cast to int. Any other
        // value turns it off, and this overwrites the toggle's posted state before render.
        BoolChangeDir.On = (ChDir == (int)ChangeDirection.Change);
        HandleStopTime();
    }
    // ------------------------------------------------------------------------

    private void PreInit()
    {
        // Runs only on the first request, from Page_Load, and sets captions and yes/no labels that
        // do not depend on the shutter type.
        ButtonChangeShutterType.Text = Resource.BUTTON_CHANGE_SHUTTER_TYPE;
        ConfigRowShutterType.Title = Resource.CONFIG_SHUTTER_TYPE;
        ConfigRowShutterType.Subtitle = Resource.CONFIG_SHUTTER_TYPE_DESC;

        ConfigSubRowHeighEnabled.Title =
            Resource.CONFIG_SHUTTER_HEIGHT_VISIBLE_IN_POPUP;
        BoolHeightEnabled.OnText = Resource.BUTTON_YES;
        BoolHeightEnabled.OffText = Resource.BUTTON_NO;
        ConfigSubRowClosePopUpOnUpStopDown.Title = 
            Resource.CONFIG_SHUTTER_CLOSE_POPUP_ON_CHANGE;
        BoolClosePopUpOnUpStopDown.OnText = Resource.BUTTON_YES;
        BoolClosePopUpOnUpStopDown.OffText = Resource.BUTTON_NO;
        ConfigRowHeight.Title = Resource.CONFIG_SHUTTER_HEIGHT;
        ConfigRowHeight.Subtitle = Resource.CONFIG_SHUTTER_HEIGHT_DESC;

        ConfigSubRowLamPosEnabled.Title =
            Resource.CONFIG_SHUTTER_BLINDS_VISIBLE_IN_POPUP;
        BoolLamPosEnabled.OnText = Resource.BUTTON_YES;
        BoolLamPosEnabled.OffText = Resource.BUTTON_NO;
        ConfigSubRowLamPos180.Title =
            Resource.CONFIG_SHUTTER_BLINDS_TILTABLE;
        ConfigSubRowLamPos180.Subtitle =
            Resource.CONFIG_SHUTTER_BLINDS_TILTABLE_DESXC;
        BoolLamPos180.OnText = Resource.BUTTON_YES;
        BoolLamPos180.OffText = Resource.BUTTON_NO;
        ConfigSubRowLamPosManual.Title =
            Resource.CONFIG_SHUTTER_BLINDS_MANUAL;
        ConfigSubRowLamPosManual.Subtitle =
            Resource.CONFIG_SHUTTER_BLINDS_MANUAL_DESC;
        BoolLamPosManual.OnText = Resource.BUTTON_YES;
        BoolLamPosManual.OffText = Resource.BUTTON_NO;
        ConfigSubRowLamPosDownTilt.Title = 
            Resource.CONFIG_SHUTTER_DOWN_TILT_VISIBLE;
        BoolLamPosDownTilt.OnText = Resource.BUTTON_YES;
        BoolLamPosDownTilt.OffText = Resource.BUTTON_NO;
        ConfigRowLamPos.Title = Resource.CONFIG_SHUTTER_BLINDS;
        ConfigRowLamPos.Subtitle = Resource.CONFIG_SHUTTER_BLINDS_DESC;
        ConfigSubRowDirChange.Title =
            Resource.CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION;
        ConfigSubRowDirChange.Subtitle =
            Resource.CONFIG_SHUTTER_BLINDS_SWITCH_DIRECTION_DESC;
        BoolChangeDir.OnText = Resource.BUTTON_YES;
        BoolChangeDir.OffText = Resource.BUTTON_NO;
        ConfigRowDirChange.Title = Resource.CONFIG_SHUTTER_DIRECTION;

        ConfigSubRowTimeToHeightUp.Title = Resource.CONFIG_SHUTTER_TIME_UP;
        ConfigSubRowTimeToHeightUp.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_UP_DESC;
        // The four travel-time inputs are in seconds, while the two int inputs further down are in
        // milliseconds.
        FloatTimeToHeightUp.Unit = "s";
        ConfigSubRowTimeToHeightDn.Title = Resource.CONFIG_SHUTTER_TIME_DOWN;
        ConfigSubRowTimeToHeightDn.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_DOWN_DESC;
        FloatTimeToHeightDn.Unit = "s";
        ConfigSubRowTimeToLamPosUp.Title =
            Resource.CONFIG_SHUTTER_TIME_BLINDS_UP;
        ConfigSubRowTimeToLamPosUp.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_BLINDS_UP_DESC;
        FloatTimeToLamPosUp.Unit = "s";
        ConfigSubRowTimeToLamPosDn.Title =
            Resource.CONFIG_SHUTTER_TIME_BLINDS_DOWN;
        ConfigSubRowTimeToLamPosDn.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_BLINDS_DOWN_DESC;
        FloatTimeToLamPosDn.Unit = "s";
        ConfigSubRowChangeDirTimeInMs.Title =
            Resource.CONFIG_SHUTTER_TIME_COOLDOWN;
        ConfigSubRowChangeDirTimeInMs.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_COOLDOWN_DESC;
        // The direction-change cooldown defaults to 1000 ms, while the delay below defaults to 0
        // ms.
        IntChangeDirTimeInMs.DefaultValue = 1000;
        IntChangeDirTimeInMs.Unit = "ms";
        ConfigSubRowDelayTimeInMs.Title =
            Resource.CONFIG_SHUTTER_TIME_DELAY;
        ConfigSubRowDelayTimeInMs.Subtitle =
            Resource.CONFIG_SHUTTER_TIME_DELAY_DESC;
        IntDelayTimeInMs.DefaultValue = 0;
        IntDelayTimeInMs.Unit = "ms";
        
        ConfigRowTime.Subtitle = "";
        ConfigRowTime.Title = Resource.CONFIG_SHUTTER_TIME;

        ConfigSubRowGroupAll.Title =
            Resource.CONFIG_CENTRAL_FUNCTION_GROUPALL;
        ConfigSubRowGroupAll.Subtitle =
            Resource.CONFIG_CENTRAL_FUNCTION_GROUPALL_DESC;
        BoolGroupAll.OnText = Resource.BUTTON_YES;
        BoolGroupAll.OffText = Resource.BUTTON_NO;
        ConfigRowCentralFunction.Title =
            Resource.CONFIG_CENTRAL_FUNCTION_TITLE;

        ConfigSubRowLocal.Title =
            Resource.CONFIG_LOCAL_FUNCTION_ENABLED;
        ConfigSubRowLocal.Subtitle =
            Resource.CONFIG_LOCAL_FUNCTION_ENABLED_DESC;
        BoolLocal.OnText = Resource.BUTTON_YES;
        BoolLocal.OffText = Resource.BUTTON_NO;
        ConfigRowLocalFunction.Title =
            Resource.CONFIG_PROFIMODE_TITLE;


        ConfigTabShutter.Tab = Resource.CONFIG_SHUTTER_TAB;
    }
    // ------------------------------------------------------------------------

    private string ReInit()
    {
        string Error = "";
        // Enum.Parse throws if the TypeDisplay setting is null or matches no Area member. Because
        // OnPreRender calls ReInit, such a setting fails every request, not only the first.
        Area = (Area)Enum.Parse(typeof(Area), ConfigSource.AppSettings("TypeDisplay"));

        ShutterType ShType;
        // LiteralShutterType wins when it has text, which int.Parse must read as an integer or it
        // throws FormatException; for example "3" gives (ShutterType)3. Otherwise ST is cast.
        if (!string.IsNullOrEmpty(LiteralShutterType.Text))
            ShType = (ShutterType)int.Parse(LiteralShutterType.Text);
        else
            ShType = (ShutterType)ST;

        // A Scene type disables close-popup, group-all and local, and enables only the picker. A
        // ToL type disables the height toggle.
        BoolClosePopUpOnUpStopDown.Enabled =
            !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        BoolHeightEnabled.Enabled =
            !Utils.ContainsShutterType(ShType, ShutterType.ToL);
        // For a type where the LL check is true and the ToL and Scene checks are false, with
        // UsedByRoom false: LamPosEnabled and LamPos180 are disabled, LamPosManual, LamPosDownTilt
        // and ChangeDir are enabled, and close-popup and height stay enabled.
        BoolLamPosEnabled.Enabled =
            Utils.ContainsShutterType(ShType, ShutterType.LL) && UsedByRoom;
        BoolLamPos180.Enabled =
            Utils.ContainsShutterType(ShType, ShutterType.LL) && UsedByRoom;
        BoolLamPosManual.Enabled =
            Utils.ContainsShutterType(ShType, ShutterType.LL);
        BoolLamPosDownTilt.Enabled =
            Utils.ContainsShutterType(ShType, ShutterType.LL);

        // Direction change is offered when either the LL or the ToL check is true.
        BoolChangeDir.Enabled =
            Utils.ContainsShutterType(ShType, ShutterType.LL) ||
            Utils.ContainsShutterType(ShType, ShutterType.ToL);

        HandleStopTime();

        // As in PostSaveData, a Scene type forces BoolGroupAll off as well as disabling it.
        BoolGroupAll.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        if (Utils.ContainsShutterType(ShType, ShutterType.Scene))
            BoolGroupAll.On = false;

        BoolLocal.Enabled = !Utils.ContainsShutterType(ShType, ShutterType.Scene);
        // BoolPickerEnabled is enabled exactly when BoolLocal and BoolGroupAll are disabled,
        // because all three depend only on the Scene check.
        BoolPickerEnabled.Enabled = Utils.ContainsShutterType(ShType, ShutterType.Scene);

        return Error;
    }
    // ------------------------------------------------------------------------
    #endregion

    // ========================================================================
}
