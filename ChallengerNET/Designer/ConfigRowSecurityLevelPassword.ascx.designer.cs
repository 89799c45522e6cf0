// The controls of ~/Panels/Computer/Assistants/Security/ConfigRowSecurityLevelPassword.ascx
// (markup in Site/), whose designer file is missing.
public partial class Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword
{
    protected global::System.Web.UI.WebControls.Image ImageSecLevel;
    protected global::UserControls_Config_PasswordControl PasswordSecLevel;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSecLevel;
}
