#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Map/PopUpBuy.aspx (180).
/// </summary>
public partial class Panels_Computer_Map_PopUpBuy
{
    protected global::System.Web.UI.WebControls.Button ButtonCancel;
    protected global::System.Web.UI.WebControls.Image ImageCello;
    protected global::System.Web.UI.WebControls.Image ImageCello2r;
    protected global::System.Web.UI.WebControls.Image ImageMyStrom;
    protected global::System.Web.UI.WebControls.Image ImageHueLamp;
    protected global::System.Web.UI.WebControls.Image ImageHueStarter;
    protected global::System.Web.UI.WebControls.Image ImageHueStripe;
    protected global::System.Web.UI.WebControls.HiddenField HiddenSelectedProduct;
    protected global::System.Web.UI.WebControls.Button hiddenPostBackButton;
}
