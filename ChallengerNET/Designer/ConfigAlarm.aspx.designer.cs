// The controls of ~/Panels/Computer/Assistants/SetAlarm/ConfigAlarm.aspx (102_part/src/ConfigAlarm.aspx),
// whose designer file is missing (045's generated class declares most of them; it is left out).
public partial class Panels_Computer_Assistants_SetAlarm_ConfigAlarm
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabControl ConfigTabAlarm;
    protected global::UserControls_Config_ConfigRowControl ConfigRowMode;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowAlarm1Mode;
    protected global::UserControls_Config_BoolControl BoolAlarm1Mode;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowAlarm2Mode;
    protected global::UserControls_Config_BoolControl BoolAlarm2Mode;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowSabotageMode;
    protected global::UserControls_Config_BoolControl BoolSabotageMode;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTechAlarmMode;
    protected global::UserControls_Config_BoolControl BoolTechAlarmMode;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTriggerMode;
    protected global::UserControls_Config_BoolControl BoolTriggerMode;
    protected global::UserControls_Config_ConfigRowControl ConfigRowAlarmZones;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneAlarm;
    protected global::UserControls_Config_ConnectToAlarmZoneControl ConnectToAlarmZoneAlarm;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneAlarm1;
    protected global::UserControls_Config_ConnectToAlarmZoneControl ConnectToAlarmZoneAlarm1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneAlarm2;
    protected global::UserControls_Config_ConnectToAlarmZoneControl ConnectToAlarmZoneAlarm2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneSabotage;
    protected global::UserControls_Config_ConnectToAlarmZoneControl ConnectToAlarmZoneSabotage;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlarmZoneTechAlarm;
    protected global::UserControls_Config_ConnectToAlarmZoneControl ConnectToAlarmZoneTechAlarm;
    protected global::UserControls_Config_ConfigRowControl ConfigRowAutoReset;
    protected global::System.Web.UI.WebControls.TextBox AutoResetTextBox;
    protected global::UserControls_Config_ConfigTabPosition ConfigTabPosition;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;

    /// <summary>
    /// The page's master (~/MasterPages/Config.master), as its Save button is read.
    /// </summary>
    public new global::ASP.masterpages_config_master Master
    {
        get
        {
            return (global::ASP.masterpages_config_master)base.Master;
        }
    }
}
