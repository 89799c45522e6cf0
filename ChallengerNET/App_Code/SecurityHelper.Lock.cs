using System.IO;
using InterfacesAndClasses;

public static partial class SecurityHelper
{
    /// <summary>
    /// The screen lock: set by the security page, cleared by the lock page's keypad
    /// (System/Security/VisiLock, "Locked"), asked for by the shell's periodic script
    /// (altavio.js initPeriodicMethods, through AjaxUpdate.IsVisiLocked).
    /// </summary>
    public static bool IsVisiLocked
    {
        get { return new HouseBaseAccess(VisiLockPath).ReadBooleanText("Locked"); }
        set { new HouseBaseAccess(VisiLockPath).WriteText("Locked", value.ToString().ToLower()); }
    }
}
