/// <summary>
/// The controls of ~/UserControls/Config/ConfigRowListEntryControl.ascx (178), which has neither markup
/// nor a generated class in the tree; its plainest markup is Site/UserControls/Config/ConfigRowListEntryControl.ascx.
/// </summary>
public partial class UserControls_Config_ConfigRowListEntryControl
{
    protected global::UserControls_Config_ConfigRowControl ConfigRow;
    protected global::UserControls_RefreshPicture RefreshImagePreview;
    protected global::UserControls_Button ButtonSet;
    protected global::UserControls_Button ButtonEdit;
    protected global::UserControls_Button ButtonUp;
    protected global::UserControls_Button ButtonDown;
    protected global::UserControls_Button ButtonDelete;
}
