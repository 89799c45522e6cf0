#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Dashboard/DashboardWidgetPopupCreate.ascx (074).
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardWidgetPopupCreate
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IconDiv;
    protected global::System.Web.UI.WebControls.Label DisplayNameLabel;
    protected global::System.Web.UI.WebControls.TextBox DisplayNameTextBox;
    protected global::System.Web.UI.WebControls.Panel PrioPanel;
    protected global::System.Web.UI.WebControls.DropDownList PriorityDropdown;
    protected global::System.Web.UI.WebControls.Panel MobilePanel;
    protected global::UserControls_NewSlider visibility;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Create;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Back;
}
