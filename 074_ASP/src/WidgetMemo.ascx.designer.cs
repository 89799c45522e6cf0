#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Dashboard_WidgetMemo control.
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetMemo {
    protected global::System.Web.UI.WebControls.Label MemoText;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl memoPanel;
}
