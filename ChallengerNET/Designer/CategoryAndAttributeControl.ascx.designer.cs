// The controls of ~/Panels/Computer/Assistants/IdentityManagement/CategoryAndAttributeControl.ascx
// (057_ASP/src/CategoryAndAttributeControl.ascx), whose designer file is missing.
public partial class Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl
{
    protected global::UserControls_Config_ConfigRowControl EntryRow;
    protected global::System.Web.UI.WebControls.TextBox EntryValue;
    protected global::UserControls_Button DeleteEntry;
}
