/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetProcess/ProcessStepVisuControl.ascx, which has
/// neither markup nor a generated class in the tree (Site/ holds the plainest).
/// </summary>
public partial class Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl
{
    protected global::System.Web.UI.WebControls.Panel StepPanel;
    protected global::System.Web.UI.WebControls.Label StepLabel;
}
