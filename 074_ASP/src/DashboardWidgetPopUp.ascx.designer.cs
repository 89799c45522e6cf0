#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_DashboardWidgetPopUp control.
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardWidgetPopUp {
    protected global::System.Web.UI.WebControls.HiddenField SelectedPriority;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldDescription;
    protected global::System.Web.UI.HtmlControls.HtmlImage Img1;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Messurements;
    protected global::ASP.usercontrols_bootstrapbutton_ascx AttendSim;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Scenes;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Relais;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Shutters;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Directors;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Dimmers;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Memos;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Audio;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Alarm;
}
