// The controls of ~/Panels/Computer/Assistants/Security/PopUpPassword.aspx
// (145_ASP/src/PopUpPassword.aspx), whose designer file is missing.
public partial class Panels_Computer_Assistants_Security_PopUpPassword
{
    protected global::System.Web.UI.WebControls.Label LabelTitle;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_textbox;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPassword;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_keypad;
    protected global::ASP.usercontrols_simplekeypad_ascx KeyPadPassword;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    protected global::ASP.usercontrols_button_ascx ButtonOk;
}
