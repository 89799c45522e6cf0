#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_WidgetColorTemperature control.
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetColorTemperature {
    protected global::ASP.usercontrols_bootstrapbutton_ascx offBtn;
    protected global::ASP.usercontrols_bootstrapbutton_ascx halfBtn;
    protected global::ASP.usercontrols_bootstrapbutton_ascx onBtn;
    protected global::ASP.usercontrols_newslider_ascx colorTemperatureSlider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ColorTemperaturePanel;
}
