// The controls of ~/Panels/Computer/Assistants/Alarm/ConfigAlarms.aspx (032_part/src/ConfigAlarms.aspx),
// whose designer file is missing.
public partial class Panels_Computer_Assistants_Alarm_ConfigAlarms
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderAlarmTabs;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNew;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowBuildingSection;
    protected global::System.Web.UI.WebControls.DropDownList DropBoxBuildingSection;
    protected global::ASP.usercontrols_config_configrowemptycontrol_ascx ConfigRowCreateAlarmZone;
    protected global::ASP.usercontrols_button_ascx ButtonCreatAlarmZone;
}
