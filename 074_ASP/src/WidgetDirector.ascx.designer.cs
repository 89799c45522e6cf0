#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_WidgetDirector control.
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetDirector
{
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonUp;
    protected global::System.Web.UI.WebControls.Label SetTempLabel;
    protected global::System.Web.UI.WebControls.Label UnitLabel;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOn;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DirectorPanel;
}
