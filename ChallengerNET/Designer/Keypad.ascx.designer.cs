/// <summary>
/// The controls of ~/UserControls/Keypad.ascx (markup in Site/UserControls/Keypad.ascx).
/// </summary>
public partial class UserControls_Keypad
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl KeyPad;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivInnerInfo;
    protected global::System.Web.UI.WebControls.HiddenField KeyPadValue;
    protected global::System.Web.UI.WebControls.TextBox KeyPadTextBox;
    protected global::System.Web.UI.WebControls.Button ButtonOk;
}
