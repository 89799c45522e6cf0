// The controls of ~/Panels/Computer/Assistants/IdentityManagement/Identities.aspx
// (052_ASP/src/Identities.aspx), whose designer file is missing.
public partial class Panels_Computer_Assistants_IdentityManagement_Identities
{
    protected global::UserControls_Config_ConfigTabControl MainTab;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::UserControls_Config_ConfigRowControl newEntryRow;
    protected global::UserControls_Button ButtonNewIdentity;
    protected global::Panels_Computer_PopUps_PopUpOneTextBox PopUpNewIdentity;
}
