#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_WidgetRelais control.
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetRelais {
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOff;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOn;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl RelaisPanel;
}
