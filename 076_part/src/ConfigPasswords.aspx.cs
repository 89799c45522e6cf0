/*
 * Code-behind for a password settings page that, on each load, hides the password rows the current
 * user has no right to edit. The VisiLock row is removed without its right; otherwise its password
 * control is given a storage location and limited to numbers. The ten security-level rows (0 to 9)
 * stay only when the user holds the security-level right.
 */
using System;
using System.IO;

using ASP;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_ConfigPasswords : Visi2PageBase
{
    #region Public Properties

    /// <summary>
    /// Typed views of the current request's profile, application and master page, each an explicit
    /// cast of the base property.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    { get { return (System.Web.Profile.DefaultProfile) Context.Profile; } }

    protected global_asax ApplicationInstance
    { get { return (global_asax) Context.ApplicationInstance; } }

    public new masterpages_config_master Master
    { get { return (masterpages_config_master) base.Master; } }

    #endregion Public Properties

    #region Methods

    /// <summary>
    /// Runs on every request, postbacks included, so the rows are trimmed again each time.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        InitData();
    }

    private void InitData()
    {
        InitPasswordTab();
    }

    private void InitPasswordTab()
    {
        // Removing the row from its parent's control collection means it is not rendered at all.
        if (!SecurityHelper.HasRight("Security_Edit_VisiLockPassword", null))
            ConfigRowVisiLockPassword.Parent.Controls.Remove(ConfigRowVisiLockPassword);
        else
        {
            // Points the control at HouseBasePath/System/Security/VisiLock.
            PasswordVisiLock.HouseBaseAccess = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "VisiLock"));
            PasswordVisiLock.AllowNumbersOnly = true;
        }
        
        // With this right all ten rows stay and the method ends here.
        if (SecurityHelper.HasRight("Security_Edit_SecurityLevelPasswords", null))
            return;

        ConfigRowSecLevelPassword0.Parent.Controls.Remove(ConfigRowSecLevelPassword0);
        ConfigRowSecLevelPassword1.Parent.Controls.Remove(ConfigRowSecLevelPassword1);
        ConfigRowSecLevelPassword2.Parent.Controls.Remove(ConfigRowSecLevelPassword2);
        ConfigRowSecLevelPassword3.Parent.Controls.Remove(ConfigRowSecLevelPassword3);
        ConfigRowSecLevelPassword4.Parent.Controls.Remove(ConfigRowSecLevelPassword4);
        ConfigRowSecLevelPassword5.Parent.Controls.Remove(ConfigRowSecLevelPassword5);
        ConfigRowSecLevelPassword6.Parent.Controls.Remove(ConfigRowSecLevelPassword6);
        ConfigRowSecLevelPassword7.Parent.Controls.Remove(ConfigRowSecLevelPassword7);
        ConfigRowSecLevelPassword8.Parent.Controls.Remove(ConfigRowSecLevelPassword8);
        ConfigRowSecLevelPassword9.Parent.Controls.Remove(ConfigRowSecLevelPassword9);
    }

    #endregion Methods
}
