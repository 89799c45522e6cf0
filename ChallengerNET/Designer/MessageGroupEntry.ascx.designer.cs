/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Messageing/MessageGroupEntry.ascx
/// (111_ASP/src/MessageGroupEntry.ascx) that its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Messageing_MessageGroupEntry
{
    protected global::ASP.usercontrols_config_configrowcontrol_ascx EntryRow;
    protected global::System.Web.UI.WebControls.TextBox TextBoxMember;
    protected global::ASP.usercontrols_button_ascx ButtonEditMember;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteMember;
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx EditPopUp;
}
