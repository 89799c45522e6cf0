/// <summary>
/// The controls of ~/UserControls/Config/ConfigSubRowTextBoxControl.ascx (markup in Site/UserControls/Config).
/// </summary>
public partial class UserControls_Config_ConfigSubRowTextBoxControl
{
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRow;
    protected global::System.Web.UI.WebControls.TextBox TextBox;
}
