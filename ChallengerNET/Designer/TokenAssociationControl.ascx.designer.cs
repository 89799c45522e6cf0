// The controls of ~/Panels/Computer/Assistants/IdentityManagement/TokenAssociationControl.ascx
// (057_ASP/src/TokenAssociationControl.ascx), whose designer file is missing.
public partial class Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl
{
    protected global::UserControls_Config_ConfigSubRowControl SubRowTokenAssociation;
    protected global::UserControls_Config_BoolControl BoolAssosiated;
}
