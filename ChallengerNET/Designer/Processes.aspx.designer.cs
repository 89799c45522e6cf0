/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetProcess/Processes.aspx (188's markup) that its
/// code-behind uses; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_SetProcess_Processes
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewProcess;
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
}
