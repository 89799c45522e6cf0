// The controls the generated class 083_ASP/src/ASP/usercontrols_simplekeypad_ascx.cs builds; the
// code-behind (083_ASP/src/SimpleKeypad.ascx.cs) has no designer file.
public partial class UserControls_SimpleKeypad
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl KeyPad;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivInnerInfo;
    protected global::System.Web.UI.WebControls.TextBox KeyPadTextBox;
    protected global::ASP.usercontrols_button_ascx Button1;
    protected global::ASP.usercontrols_button_ascx Button2;
    protected global::ASP.usercontrols_button_ascx Button3;
    protected global::ASP.usercontrols_button_ascx Button4;
    protected global::ASP.usercontrols_button_ascx Button5;
    protected global::ASP.usercontrols_button_ascx Button6;
    protected global::ASP.usercontrols_button_ascx Button7;
    protected global::ASP.usercontrols_button_ascx Button8;
    protected global::ASP.usercontrols_button_ascx Button9;
    protected global::ASP.usercontrols_button_ascx ButtonClear;
    protected global::ASP.usercontrols_button_ascx Button0;
    protected global::ASP.usercontrols_button_ascx ButtonOk;
}
