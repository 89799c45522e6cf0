/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx (158's code-behind and markup).
/// </summary>
public partial class Panels_Computer_Assistants_SetDirector_ConfigPresets
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderConfigTabs;
    protected global::UserControls_Config_ConfigTabControl ConfigTabNew;
    protected global::UserControls_Config_ConfigRowControl ConfigRowName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::UserControls_Config_ConfigRowControl ConfigRowCreatePreset;
    protected global::UserControls_Button ButtonCreatePreset;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
