/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Cloud/ConfigCloud.aspx (plainest markup in Site/).
/// </summary>
public partial class Panels_Computer_Assistants_Cloud_ConfigCloud
{
    protected global::UserControls_Config_BoolControl BoolPhoneHomeEnabled;
    protected global::System.Web.UI.WebControls.ListBox ListBoxNic;
    protected global::System.Web.UI.WebControls.TextBox TextBoxIpAddress;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSubnet;
    protected global::System.Web.UI.WebControls.TextBox TextBoxGateway;
    protected global::UserControls_Config_BoolControl BoolCloudSyncEnabled;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowPairingKey;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPairingKey;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowPro;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowStatus;
    protected global::System.Web.UI.UpdatePanel UpdatePanelStatus;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLabel;
    protected global::System.Web.UI.WebControls.Label LabelStatus;
    protected global::ASP.usercontrols_button_ascx ButtonResetSync;
    protected global::ASP.usercontrols_button_ascx ButtonRemoveSync;
}
