#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Dashboard/DashboardConfig.ascx (026) that its generated class
/// (ASP.panels_computer_dashboard_dashboardconfig_ascx) sets.
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardConfig
{
    protected global::System.Web.UI.WebControls.Label ConfigTitle;
    protected global::ASP.usercontrols_button_ascx ConfigDashboardBtn;
    protected global::System.Web.UI.WebControls.Label Label1;
    protected global::System.Web.UI.WebControls.DropDownList AmmountMostUsedToDisplay;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Menu;
    protected global::System.Web.UI.WebControls.PlaceHolder BuildingSectionPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ConfigMenuAssistents;
    protected global::System.Web.UI.WebControls.PlaceHolder AssistantsPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ConfigMenuPanels;
    protected global::System.Web.UI.WebControls.PlaceHolder PanelsPlaceHolder;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl panelPanel;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ConfigMenuAudio;
    protected global::System.Web.UI.WebControls.PlaceHolder AudioPlaceHolder;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl audioPanel;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ConfigMenuVideo;
    protected global::System.Web.UI.WebControls.PlaceHolder VideoPlaceHolder;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl videoPanel;
    protected global::ASP.usercontrols_bootstrapbutton_ascx Information;
    protected global::System.Web.UI.WebControls.PlaceHolder InfoPlaceHolder;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl infoPanel;
}
