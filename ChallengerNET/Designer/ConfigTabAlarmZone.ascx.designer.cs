// The controls the generated class 120_ASP/src/ASP/panels_computer_assistants_alarm_configtabalarmzone_ascx.cs
// builds; the code-behind (120_ASP/src/ConfigTabAlarmZone.ascx.cs) has no designer file.
public partial class Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldKeyPadEntry;
    protected global::System.Web.UI.WebControls.Label ZoneStatusLabel;
    protected global::System.Web.UI.WebControls.Label ZoneStatusDescription;
    protected global::System.Web.UI.UpdatePanel DisplayUpdatePanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderSection1;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderSection2;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderSection3;
    protected global::System.Web.UI.UpdatePanel UpdatePanelRightSide;
    protected global::ASP.usercontrols_button_ascx ButtonChangeCode;
    protected global::ASP.usercontrols_button_ascx ButtonTempOff;
    protected global::ASP.usercontrols_button_ascx ButtonConfig;
    protected global::ASP.usercontrols_button_ascx ButtonTest;
    protected global::ASP.usercontrols_button_ascx ButtonAlarmOff;
    protected global::ASP.usercontrols_button_ascx Button1;
    protected global::ASP.usercontrols_button_ascx Button2;
    protected global::ASP.usercontrols_button_ascx Button3;
    protected global::ASP.usercontrols_button_ascx ButtonAlarm;
    protected global::ASP.usercontrols_button_ascx Button4;
    protected global::ASP.usercontrols_button_ascx Button5;
    protected global::ASP.usercontrols_button_ascx Button6;
    protected global::ASP.usercontrols_button_ascx ButtonArmed;
    protected global::ASP.usercontrols_button_ascx Button7;
    protected global::ASP.usercontrols_button_ascx Button8;
    protected global::ASP.usercontrols_button_ascx Button9;
    protected global::ASP.usercontrols_button_ascx ButtonDisarm;
    protected global::ASP.usercontrols_button_ascx ButtonX;
    protected global::ASP.usercontrols_button_ascx Button0;
    protected global::ASP.usercontrols_button_ascx ButtonOK;
    protected global::ASP.usercontrols_config_configrowemptycontrol_ascx MainTab;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabAlarm;
    protected global::System.Web.UI.Timer TimerPostBackDisplayAndRightHandSide;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBackDisplayAndRightSide;
    protected global::System.Web.UI.Timer TimerAutoPostBack;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;
    protected global::System.Web.UI.Timer TimerAutoDisplayPostBack;
    protected global::System.Web.UI.UpdatePanel UpdateDisplayAutoPostBack;
}
