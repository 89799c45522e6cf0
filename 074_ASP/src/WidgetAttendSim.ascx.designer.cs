#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_WidgetAttendSim control.
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetAttendSim {
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonRec;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonPlay;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl AttendSimPanel;
}
