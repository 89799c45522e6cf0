/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx that its
/// generated class (059_ASP/src/ASP/panels_computer_assistants_calendar_calendarentrycontrol_ascx.cs)
/// builds and its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Calendar_CalendarEntryControl
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldP1;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldP2;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldP3;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldP4;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldP5;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDate;
    protected global::System.Web.UI.WebControls.ListBox ListBoxHour;
    protected global::System.Web.UI.WebControls.ListBox ListBoxMinute;
    protected global::System.Web.UI.WebControls.ListBox ListBoxFunctions;
    protected global::ASP.usercontrols_button_ascx ButtonParameter;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
}
