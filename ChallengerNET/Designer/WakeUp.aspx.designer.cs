/// <summary>
/// The controls of ~/Panels/Computer/Assistants/WakeUp/WakeUp.aspx (176's code-behind and markup).
/// </summary>
public partial class Panels_Computer_Assistants_WakeUp_WakeUp
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderWakeUpTabs;
    protected global::UserControls_Config_ConfigTabControl ConfigTabNew;
    protected global::UserControls_Config_ConfigRowControl ConfigRowName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::UserControls_Button ButtonCreateWakeUp;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
