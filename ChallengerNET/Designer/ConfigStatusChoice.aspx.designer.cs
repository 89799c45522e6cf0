/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Status/ConfigStatusChoice.aspx (markup written in Site/) and its master page.
/// </summary>
public partial class Panels_Computer_Assistants_Status_ConfigStatusChoice
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabTimeSwitch;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowIndex;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxIndex;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSmartIcon;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SymbolSelecterDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl oldIconSelecterDiv;
    protected global::ASP.usercontrols_iconselecter_ascx SymbolSelector;
    protected global::ASP.usercontrols_iconselecterpopup_ascx iconPopUp;
    protected global::UserControls_Config_IconChooserControl ButtonIconChooser;
    protected global::System.Web.UI.WebControls.Button ButtonIconChooserAssistant;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgChoice;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
