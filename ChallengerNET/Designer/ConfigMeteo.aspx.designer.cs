/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx (116, built by its generated class)
/// and its master page; the page uses the session (its generated class does not say so).
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_ConfigMeteo : System.Web.SessionState.IRequiresSessionState
{
    protected global::ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    protected global::System.Web.UI.WebControls.TextBox TextBoxValueDescription;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowValueDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUnit;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowUnit;
    protected global::System.Web.UI.WebControls.ListBox ListBoxValueFormat;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowValueFormat;
    protected global::System.Web.UI.WebControls.TextBox TextBoxValueType;
    protected global::System.Web.UI.WebControls.ListBox ListBoxValueType;
    protected global::ASP.usercontrols_button_ascx ButtonEditValueType;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowValueType;
    protected global::ASP.usercontrols_config_floatcontrol_ascx FloatMinValue;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowMinValue;
    protected global::ASP.usercontrols_config_floatcontrol_ascx FloatMaxValue;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowMaxValue;
    protected global::ASP.usercontrols_config_boolcontrol_ascx boolSetAutoMinMax;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowAutoMinMax;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowMinMaxValue;
    protected global::ASP.usercontrols_button_ascx ButtonUpdateHistoryVersion;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowUpgradeToHistoryV10;
    protected global::ASP.usercontrols_multibuttoncontrol_ascx MultiButtonDisplayValue;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDisplayData;
    protected global::ASP.usercontrols_multibuttoncontrol_ascx MultiButton;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDataFilter;
    protected global::ASP.usercontrols_config_floatcontrol_ascx FloatDiagrInterval;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgAdjustRule;
    protected global::ASP.usercontrols_config_floatcontrol_ascx FloatCorrectionFactor;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowCorrectionFactor;
    protected global::ASP.usercontrols_config_floatcontrol_ascx FloatCorrectionOffset;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowCorrectionOffset;
    protected global::System.Web.UI.WebControls.ListBox ListBoxEISDataType;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowEISDataType;
    protected global::ASP.usercontrols_config_integercontrol_ascx IntegerReceptionTimeoutTimeInSec;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowReceptionTimeoutInSec;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolReceptionTimeoutVisible;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowIsReceptionTimoutVisible;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowReceptionTimeout;
    protected global::System.Web.UI.WebControls.Label LabelRecordingsInfo;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteRecordings;
    protected global::System.Web.UI.UpdatePanel UpdatePanelRecordings;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteRecordings;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMeteo;
    protected global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::ASP.usercontrols_config_configtabshare_ascx ConfigTabShare;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderShowMeteoData;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowInfo;
    protected global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers meteoTriggers;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMeteoTriggers;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTrigger;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabTriggers;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
