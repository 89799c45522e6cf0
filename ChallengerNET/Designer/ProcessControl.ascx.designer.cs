using System.Web.UI.WebControls;

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetProcess/ProcessControl.ascx, which its
/// generated class (071) builds; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_SetProcess_ProcessControl
{
    protected Label CurrStepLabel;
    protected Panel PanelProcessStatus;
    protected Image Image;
    protected Image dot1;
    protected Panel Panel1Running;
    protected Panel PanelConnection1;
    protected Image Image2;
    protected Panel PanelStatusMiddle;
    protected Image dot2;
    protected Panel Panel2Running;
    protected Panel PanelConnection2;
    protected Image Image3;
    protected Panel PanelStatusRight;
    protected Button newEditButtonClick;
    protected global::ASP.usercontrols_config_boolcontrol_ascx EntryActive;
    protected Label ActiveLabel;
    protected Panel EntryActivePanel;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx EntryRow;
}
