/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Memo/MemoControl.ascx (035_part/src/MemoControl.ascx)
/// that its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Memo_MemoControl
{
    protected global::ASP.usercontrols_config_configrowcontrol_ascx EntryRow;
    protected global::System.Web.UI.WebControls.Panel PanelValue;
    protected global::System.Web.UI.WebControls.TextBox TextBoxValue;
    protected global::ASP.usercontrols_button_ascx DeleteMemory;
    protected global::System.Web.UI.WebControls.Panel ChangesPanel;
    protected global::ASP.usercontrols_button_ascx ButtonSaveChanges;
    protected global::ASP.usercontrols_button_ascx ButtonDiscardChanges;
}
