/// <summary>
/// The controls of ~/mobile/Assistants/Timeswitch/TimeswitchEntry.ascx (170_ASP/src/TimeswitchEntry.ascx) that its
/// code-behind (170_ASP/src/TimeswitchEntry.ascx.cs) uses.
/// </summary>
public partial class mobile_Assistants_Timeswitch_TimeswitchEntry
{
    protected global::UserControls_BootstrapButton TimeswitchEntry;
    protected global::UserControls_Button ButtonGotoConfig;
    protected global::mobile_Assistants_Timeswitch_TimeswitchStatus TimeStatus;
    protected global::System.Web.UI.WebControls.Panel Monday;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanMonday;
    protected global::System.Web.UI.WebControls.Panel PanelTue;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanTuesday;
    protected global::System.Web.UI.WebControls.Panel PanelWed;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanWednesday;
    protected global::System.Web.UI.WebControls.Panel PanelThu;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanThursday;
    protected global::System.Web.UI.WebControls.Panel PanelFri;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanFriday;
    protected global::System.Web.UI.WebControls.Panel PanelSat;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSaturday;
    protected global::System.Web.UI.WebControls.Panel PanelSun;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSunday;
    protected global::System.Web.UI.WebControls.PlaceHolder TimePalceHolder;
}
