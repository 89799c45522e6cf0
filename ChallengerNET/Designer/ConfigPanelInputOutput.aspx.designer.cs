/// <summary>
/// The controls of ~/Panels/Computer/Assistants/IADisplays/ConfigPanelInputOutput.aspx
/// (147_IADisplays/src/ConfigPanelInputOutput.aspx) and its master page.
/// </summary>
public partial class Panels_Computer_Assistants_IADisplays_ConfigPanelInputOutput
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDescription;
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    protected global::UserControls_Config_ConfigTabControl ConfigTabGeneral;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTabs;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
