// The controls of ~/Panels/Computer/Assistants/Security/PopUpChangePassword.aspx
// (145_ASP/src/PopUpChangePassword.aspx), whose designer file is missing.
public partial class Panels_Computer_Assistants_Security_PopUpChangePassword
{
    protected global::System.Web.UI.WebControls.Label LabelTitle;
    protected global::System.Web.UI.WebControls.TextBox TextBoxOldPassword;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewPassword;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewPasswordRepeated;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonOk;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
