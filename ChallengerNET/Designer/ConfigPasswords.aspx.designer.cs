// The controls of ~/Panels/Computer/Assistants/Security/ConfigPasswords.aspx
// (076_part/src/ConfigPasswords.aspx), whose designer file is missing.
public partial class Panels_Computer_Assistants_Security_ConfigPasswords
{
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVisiLockPassword;
    protected global::UserControls_Config_PasswordControl PasswordVisiLock;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword0;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword1;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword2;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword3;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword4;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword5;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword6;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword7;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword8;
    protected global::Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword ConfigRowSecLevelPassword9;
}
