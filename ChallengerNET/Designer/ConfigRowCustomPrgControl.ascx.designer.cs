/// <summary>
/// The controls of ~/UserControls/Config/ConfigRowCustomPrgControl.ascx (178), which has neither
/// markup nor a generated class in the tree; its plainest markup is Site/UserControls/Config/ConfigRowCustomPrgControl.ascx.
/// </summary>
public partial class UserControls_Config_ConfigRowCustomPrgControl
{
    protected global::UserControls_Config_ConfigRowControl ConfigRowCustomPrg;
    protected global::System.Web.UI.UpdatePanel customPrgUpatePanel;
    protected global::UserControls_Config_PrgEditControl PrgEdit;
}
