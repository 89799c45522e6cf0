/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Interface/ConfigInterface.aspx
/// (139_UserControlsConfig/src/ConfigInterface.aspx) and its master page.
/// </summary>
public partial class Panels_Computer_Assistants_Interface_ConfigInterface
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabControl ConfigTabInterface;
    protected global::UserControls_Config_ConfigRowControl ConfigRowSync;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSync;
    protected global::UserControls_Config_ConfigRowControl ConfigRowKnx;
    protected global::UserControls_Config_KnxConnectionControl KnxConnection;
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    protected global::UserControls_Config_ConfigTabControl ConfigTabDirectGateway;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderDirectGateway;
    protected global::UserControls_Config_ConfigRowControl ConfigRowCreateDirectGateway;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewPrg;
    protected global::UserControls_Button ButtonCreateDirectGateway;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
