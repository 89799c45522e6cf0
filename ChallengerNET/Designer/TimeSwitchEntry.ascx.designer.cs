/// <summary>
/// The controls of ~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx (017's
/// code-behind and generated class), typed as the generated class builds them.
/// </summary>
public partial class Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry
{
    protected global::System.Web.UI.WebControls.Label fullName;
    protected global::ASP.mobile_usercontrols_timeswitchstatus_ascx TimeStatus;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl timeStatusContainer;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldTimeSwitchName;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ImageCalendar;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl calendarDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanMonday;
    protected global::System.Web.UI.WebControls.Panel Monday;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanTuesday;
    protected global::System.Web.UI.WebControls.Panel PanelTue;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanWednesday;
    protected global::System.Web.UI.WebControls.Panel PanelWed;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanThursday;
    protected global::System.Web.UI.WebControls.Panel PanelThu;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanFriday;
    protected global::System.Web.UI.WebControls.Panel PanelFri;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSaturday;
    protected global::System.Web.UI.WebControls.Panel PanelSat;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSunday;
    protected global::System.Web.UI.WebControls.Panel PanelSun;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl dayDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl settingDiv;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
    protected global::System.Web.UI.WebControls.Label LabelDesc;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl leftPanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderIcons;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMain;
    protected global::System.Web.UI.UpdatePanel UpdatePanelEntry;
}
