/*
 * Fills a configuration row for one numbered security level on each load. The titles, a generated
 * lock image and a password editor are all derived from SecurityLevel, so it has to be set before
 * the control loads.
 */
using System;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;

public partial class Panels_Computer_Assistants_Security_ConfigRowSecurityLevelPassword : UserControl
{
    protected void Page_Load(object Sender, EventArgs e)
    {
        InitData();
    }

    private void InitData()
    {
        ConfigRowSecLevel.Title = string.Format(Resources.Resource.CONFIG_SECURITY_LEVEL_TITLE, SecurityHelper.GetSecurityLevelDescription(SecurityLevel));
        // The subtitle shows the raw level number, while both titles use the level's description
        // text.
        ConfigRowSecLevel.Subtitle = string.Format(Resources.Resource.CONFIG_SECURITY_LEVEL_PASSWORD_TITLE, SecurityLevel);
        PasswordSecLevel.Title = string.Format(Resources.Resource.CONFIG_SECURITY_LEVEL_TITLE, SecurityHelper.GetSecurityLevelDescription(SecurityLevel));

        // The symbol name ends in the level number, so level 3 requests tmi-lock-3; the text
        // colour comes from the level.
        ImageSecLevel.ImageUrl = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=80&H=80&Opaque=0&Color=000000&Symbol=tmi-lock-"
            + SecurityLevel + "&SymbolOpaque=255&SymbolSize=60&TextColor=" + SecurityHelper.GetSecurityLevelColor(SecurityLevel); ;

        // Binds the password editor to HouseBasePath/System/Security/UserLevels/<level>.
        PasswordSecLevel.HouseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserLevels", SecurityLevel.ToString()));
    }

    public int SecurityLevel { get; set; }
    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
}
