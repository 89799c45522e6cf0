/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetStoren/ConfigShutter.aspx (186's code-behind and markup).
/// </summary>
public partial class Panels_Computer_Assistants_SetStoren_ConfigShutter
{
    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }

    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabControl ConfigTabShutter;
    protected global::UserControls_Config_ConfigRowControl ConfigRowShutterType;
    protected global::System.Web.UI.WebControls.TextBox LiteralShutterType;
    protected global::System.Web.UI.UpdatePanel UpdatePanelChangeShutterType;
    protected global::UserControls_Button ButtonChangeShutterType;
    protected global::UserControls_Config_ConfigRowControl ConfigRowHeight;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowHeighEnabled;
    protected global::UserControls_Config_BoolControl BoolHeightEnabled;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowClosePopUpOnUpStopDown;
    protected global::UserControls_Config_BoolControl BoolClosePopUpOnUpStopDown;
    protected global::UserControls_Config_ConfigRowControl ConfigRowLamPos;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLamPosEnabled;
    protected global::UserControls_Config_BoolControl BoolLamPosEnabled;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLamPos180;
    protected global::UserControls_Config_BoolControl BoolLamPos180;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLamPosManual;
    protected global::UserControls_Config_BoolControl BoolLamPosManual;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLamPosDownTilt;
    protected global::UserControls_Config_BoolControl BoolLamPosDownTilt;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDirChange;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowDirChange;
    protected global::UserControls_Config_BoolControl BoolChangeDir;
    protected global::UserControls_Config_ConfigRowControl ConfigRowTime;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTimeToHeightUp;
    protected global::UserControls_Config_FloatControl FloatTimeToHeightUp;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTimeToHeightDn;
    protected global::UserControls_Config_FloatControl FloatTimeToHeightDn;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTimeToLamPosUp;
    protected global::UserControls_Config_FloatControl FloatTimeToLamPosUp;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTimeToLamPosDn;
    protected global::UserControls_Config_FloatControl FloatTimeToLamPosDn;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowChangeDirTimeInMs;
    protected global::UserControls_Config_IntegerControl IntChangeDirTimeInMs;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowDelayTimeInMs;
    protected global::UserControls_Config_IntegerControl IntDelayTimeInMs;
    protected global::UserControls_Config_ConfigRowControl ConfigRowCentralFunction;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowGroupAll;
    protected global::UserControls_Config_BoolControl BoolGroupAll;
    protected global::UserControls_Config_ConfigRowControl ConfigRowLocalFunction;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLocal;
    protected global::UserControls_Config_BoolControl BoolLocal;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabWeather ConfigTabWeather;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabShare ConfigTabShare;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
}
