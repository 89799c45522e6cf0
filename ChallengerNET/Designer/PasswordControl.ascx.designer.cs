// The controls of ~/UserControls/Config/PasswordControl.ascx (092_ASP/src/PasswordControl.ascx),
// whose designer file is missing.
public partial class UserControls_Config_PasswordControl
{
    protected global::System.Web.UI.WebControls.Literal LiteralDisplayText;
    protected global::ASP.usercontrols_button_ascx ButtonChange;
}
