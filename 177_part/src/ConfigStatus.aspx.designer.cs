using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Status_ConfigStatus
{
    protected PlaceHolder PlaceHolderStatusTabs;
    protected TextBox TextBoxName;
    protected Label LabelError;
    protected UserControls_Config_ConfigRowControl ConfigRowName;
    protected TextBox TextBoxDescription;
    protected UserControls_Config_ConfigRowControl ConfigRowDescription;
    protected UserControls_Button ButtonCreateStatus;
    protected UserControls_Config_ConfigRowControl ConfigRowCreateStatus;
    protected UserControls_Config_ConfigTabControl ConfigTabNew;
}
