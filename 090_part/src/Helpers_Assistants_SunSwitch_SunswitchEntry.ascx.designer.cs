//------------------------------------------------------------------------------
// <generated>
//     To modificando esse arquivo, pode causar um comportamento incorreto e será perdido se
//     o código for regerado.
// </generated>
//------------------------------------------------------------------------------


public partial class mobile_Assistants_SunSwitch_SunswitchEntry {
    protected global::UserControls_BootstrapButton SunswitchEntry;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl sunSwitchEntryDiv;

    protected global::mobile_Assistants_Timeswitch_TimeswitchStatus SunStatus;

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

    protected global::UserControls_Button ButtonGotoConfig;
}
