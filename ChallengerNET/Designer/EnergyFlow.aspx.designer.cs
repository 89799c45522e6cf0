/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Energy/EnergyFlow.aspx (082) that its code-behind and
/// generated class name, declared as the generated class builds them; the page uses the session (its
/// generated class does not say so).
/// </summary>
public partial class Panels_Computer_Assistants_Energy_EnergyFlow : System.Web.SessionState.IRequiresSessionState
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowTitle;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowConfig;

    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;

    protected global::System.Web.UI.WebControls.Panel EditPanel;

    protected global::System.Web.UI.WebControls.Button ConfigureEnergyFlowButtonClick;
}
