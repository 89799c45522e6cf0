#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Dashboard/DashboardWidget.ascx (026) that its code-behind reads.
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardWidget
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl widgetPanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl typeIcon;
    protected global::System.Web.UI.WebControls.Label WidgetLabel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DeleteBtn;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl HasRightPanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl widgetContent;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderWidget;
}
