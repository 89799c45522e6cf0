/// <summary>
/// The controls of ~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx (170's code-behind and generated
/// class), typed as the generated class builds them.
/// </summary>
public partial class mobile_Assistants_Timeswitch_TimeswitchConfig
{
    protected global::ASP.usercontrols_button_ascx ButtonBackTop;
    protected global::ASP.mobile_usercontrols_timeswitchstatus_ascx TimeStatus;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowDescription;
    protected global::ASP.panels_computer_assistants_timeswitch_weekcontrol_ascx Week;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowWeekdays;
    protected global::System.Web.UI.WebControls.DropDownList MonthFrom;
    protected global::System.Web.UI.WebControls.DropDownList DayFrom;
    protected global::System.Web.UI.WebControls.DropDownList MonthTo;
    protected global::System.Web.UI.WebControls.DropDownList DayTo;
    protected global::ASP.usercontrols_button_ascx ButtonAlways;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PanelAlways;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowDate;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesNone;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::ASP.usercontrols_button_ascx ButtonNewEntry;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivNewEntry;
    protected global::System.Web.UI.WebControls.Label LabelErrorEntries;
    protected global::System.Web.UI.UpdatePanel UpdatePanelEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowEntries;
    protected global::System.Web.UI.WebControls.PlaceHolder AssistantPlaceHolder;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    protected global::ASP.usercontrols_button_ascx ButtonBackBot;
    protected global::System.Web.UI.WebControls.DropDownList ListBoxHourFrom;
    protected global::System.Web.UI.WebControls.Label DotTimeOn;
    protected global::System.Web.UI.WebControls.DropDownList ListBoxMinuteFrom;
    protected global::System.Web.UI.WebControls.DropDownList DropDownList1;
    protected global::System.Web.UI.WebControls.DropDownList ListBoxHourTo;
    protected global::System.Web.UI.WebControls.Label DotTimeOff;
    protected global::System.Web.UI.WebControls.DropDownList ListBoxMinuteTo;
    protected global::System.Web.UI.WebControls.DropDownList DropDownList2;
    protected global::ASP.usercontrols_button_ascx ButtoClosePopUp;
    protected global::ASP.usercontrols_button_ascx ButtonSavePopUpTime;
    protected global::System.Web.UI.WebControls.Panel PopUpTime;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
}
