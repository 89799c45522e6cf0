#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Map/PopUpPlanBuyIntegrate.aspx (180).
/// </summary>
public partial class Panels_Computer_Map_PopUpPlanBuyIntegrate
{
    protected global::System.Web.UI.WebControls.Button IntegrateButton;
    protected global::System.Web.UI.WebControls.Button ButtonCancel;
    protected global::System.Web.UI.WebControls.Image ImagePlan;
    protected global::System.Web.UI.WebControls.Image ImageShop;
    protected global::System.Web.UI.WebControls.Image ImageIntegrate;
}
