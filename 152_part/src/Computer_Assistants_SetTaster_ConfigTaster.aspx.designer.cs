public partial class Panels_Computer_Assistants_SetTaster_ConfigTaster
{
    
    #region Auto Generated Code
    
    protected global::UserControls_Config_ConfigTabCommonControl ConfigTabCommon;
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxMainText;

    protected global::System.Web.UI.WebControls.TextBox TextBoxAltText;

    protected global::System.Web.UI.WebControls.ListBox ListBoxFunctionColor;
    
    protected global::UserControls_Config_ConfigRowControl ConfigRowSwitchLabeling;
    
    protected global::UserControls_Config_ConfigTabControl ConfigTabSwitch;
    
    protected global::UserControls_Config_ConfigTabVisualisationControl ConfigTabVisu;
    
    protected global::UserControls_Config_ConfigTabPrgControl ConfigTabPrg;
    
    protected global::UserControls_Config_ConfigTabInterfaceControl ConfigTabInterface;
    
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
    #endregion
}
