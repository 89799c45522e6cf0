/// <summary>
/// The controls of ~/UserControls/Config/ConfigRowCustomParameterControl.ascx (178), which has
/// neither markup nor a generated class in the tree; its plainest markup is Site/UserControls/Config/ConfigRowCustomParameterControl.ascx.
/// </summary>
public partial class UserControls_Config_ConfigRowCustomParameterControl
{
    protected global::UserControls_Config_ConfigRowControl ConfigRowCustomProperty;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolder;
}
