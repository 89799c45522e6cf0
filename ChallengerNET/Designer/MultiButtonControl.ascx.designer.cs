/// <summary>
/// The controls of ~/UserControls/MultiButtonControl.ascx (083), which its generated class
/// (083_ASP/src/ASP/multibuttoncontrol.ascx.generated.cs) builds: the selection and the place of
/// the buttons.
/// </summary>
public partial class UserControls_MultiButtonControl
{
    protected global::System.Web.UI.WebControls.HiddenField Selected;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderControl;
}
