/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx (142's code-behind and
/// generated class), typed as the generated class builds them.
/// </summary>
public partial class Panels_Computer_Assistants_Sunswitch_SunswitchEntry
{
    protected global::System.Web.UI.WebControls.Label entryNameLabel;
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
    protected global::System.Web.UI.WebControls.PlaceHolder TimePalceHolder;
    protected global::ASP.usercontrols_button_ascx ButtonGotoConfig;
    protected global::System.Web.UI.WebControls.HiddenField entryNameHidden;
    protected global::ASP.mobile_usercontrols_timeswitchstatus_ascx sunStatus;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl tooltipText;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl Span1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl sunSwitchEntryDiv;
}
