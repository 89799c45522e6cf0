using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;
using System.Web;
using HouseBaseData.Enum;
using InterfacesAndClasses;

/// <summary>
/// The rights of the assistants, the terminals' user levels and the passwords (user levels,
/// screen lock, alarm zone codes) as the security and alarm pages call them. A password is the
/// node's "Password" text (an alarm zone's "AccessKey"), stored hashed or, for codes typed on a
/// keypad, as typed.
/// </summary>
public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may do this in the assistant (right "&lt;assistant&gt;_&lt;category&gt;",
    /// e.g. "AlarmZone_Show"), within an assistant it may call; ignoreUser leaves the first right
    /// out. The free version has not all assistants.
    /// </summary>
    public static bool HasRight(Assistants assistant, bool ignoreUser, UserRightCategory category)
    {
        return HasRight(assistant) && (ignoreUser || HasRight(Prefix(assistant) + "_" + category.ToString("G")));
    }

    /// <summary>
    /// Stops the request when the terminal may not call the assistant (or the free version lacks it).
    /// </summary>
    public static void CheckRight(Assistants assistant, bool ignoreUser)
    {
        if (!HasRight(assistant))
        {
            throw new UnauthorizedAccessException("CallFunction_" + assistant.ToString("G"));
        }
    }

    /// <summary>
    /// Stops the request when the terminal may not do this in the assistant.
    /// </summary>
    public static void CheckRight(Assistants assistant, bool ignoreUser, UserRightCategory category)
    {
        if (!HasRight(assistant, ignoreUser, category))
        {
            throw new UnauthorizedAccessException(Prefix(assistant) + "_" + category.ToString("G"));
        }
    }

    /// <summary>
    /// The name an assistant's own rights start with.
    /// </summary>
    private static string Prefix(Assistants assistant)
    {
        switch (assistant)
        {
            case Assistants.Alarmzone:
                return "AlarmZone";
            case Assistants.Timeswitch:
                return "TimeSwitch";
            case Assistants.Persons:
                return "Identity";
            default:
                return assistant.ToString("G");
        }
    }

    /// <summary>
    /// The node of a user level (System/Security/UserLevels/&lt;level&gt;): its description, its
    /// password and how that is typed.
    /// </summary>
    public static HouseBaseAccess GetSecurityLevelHba(int level)
    {
        return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserLevels", level.ToString()));
    }

    /// <summary>
    /// Sets the user level the terminal runs at.
    /// </summary>
    public static void SetSecurityLevel(string panel, int level)
    {
        TerminalSecurity(panel).WriteText("ActUserLevel", level.ToString());
    }

    /// <summary>
    /// Whether the terminal may be set to the level: its range is Security/UserLevel_From to
    /// UserLevel_To (0 to 9 when unset), as the terminal's configuration page writes them.
    /// </summary>
    public static bool IsUserLevelAllowed(string panel, int level)
    {
        HouseBaseAccess security = TerminalSecurity(panel);
        return level >= security.ReadIntegerText("UserLevel_From", 0) && level <= security.ReadIntegerText("UserLevel_To", 9);
    }

    /// <summary>
    /// Whether the level has a password.
    /// </summary>
    public static bool HasPassword(int level)
    {
        return IsPasswordSet(GetSecurityLevelHba(level));
    }

    /// <summary>
    /// Whether the password is the level's; a level without password takes an empty one.
    /// </summary>
    public static bool CheckPasswordForSecurityLevel(int level, string password)
    {
        return ComparePasswords(GetSecurityLevelHba(level), password);
    }

    /// <summary>
    /// Whether the screen lock has its password (System/Security/VisiLock); without it the screen
    /// cannot be locked.
    /// </summary>
    public static bool HasVisiLockPassword()
    {
        return IsPasswordSet(new HouseBaseAccess(VisiLockPath));
    }

    /// <summary>
    /// The colour of a user level's lock symbol, as the level buttons show it.
    /// </summary>
    public static string GetSecurityLevelColor(int level)
    {
        string[] colors = { "CCCCCC", "8080FF", "0080FF", "00C8C8", "00FF80", "00FF00", "80FF00", "FFFF00", "FF8000", "FF0000" };
        return level >= 0 && level < colors.Length ? colors[level] : colors[0];
    }

    /// <summary>
    /// Whether the password is the one stored in the node's "Password".
    /// </summary>
    public static bool ComparePasswords(HouseBaseAccess hba, string password)
    {
        return Matches(hba.ReadText("Password", string.Empty).Trim(), password);
    }

    /// <summary>
    /// Whether the code is the one stored in the property file (e.g. an alarm zone's AccessKey.txt).
    /// </summary>
    public static bool ComparePasswords(string propertyFile, string password)
    {
        HouseBaseAccess hba = new HouseBaseAccess(Path.GetDirectoryName(propertyFile));
        return Matches(hba.ReadText(Path.GetFileNameWithoutExtension(propertyFile), string.Empty).Trim(), password);
    }

    /// <summary>
    /// Stores the password in the node's "Password", hashed unless it is a keypad code (hash
    /// false); an empty one removes the password.
    /// </summary>
    public static void StorePassword(HouseBaseAccess hba, string password, bool hash)
    {
        hba.WriteText("Password", string.IsNullOrEmpty(password) || !hash ? password ?? string.Empty : HashPassword(password));
    }

    /// <summary>
    /// The form a password is stored in: the hex SHA-256 of its UTF-8 text.
    /// </summary>
    public static string HashPassword(string password)
    {
        using (SHA256 sha = SHA256.Create())
        {
            StringBuilder hex = new StringBuilder();
            foreach (byte b in sha.ComputeHash(Encoding.UTF8.GetBytes(password ?? string.Empty)))
            {
                hex.Append(b.ToString("x2"));
            }
            return hex.ToString();
        }
    }

    /// <summary>
    /// The stored text matches the password as typed (keypad codes) or hashed; an empty store
    /// takes an empty password only.
    /// </summary>
    private static bool Matches(string stored, string password)
    {
        password = password ?? string.Empty;
        if (stored.Length == 0)
        {
            return password.Length == 0;
        }
        return stored == password || string.Equals(stored, HashPassword(password), StringComparison.OrdinalIgnoreCase);
    }

    private static bool IsPasswordSet(HouseBaseAccess hba)
    {
        return hba.Exists() && hba.ExistsText("Password") && !string.IsNullOrEmpty(hba.ReadText("Password", string.Empty).Trim());
    }

    private static HouseBaseAccess TerminalSecurity(string panel)
    {
        return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "MMIs", panel, "Security"));
    }

    private static string VisiLockPath
    {
        get { return Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "VisiLock"); }
    }
}
