using System;
using System.IO;
using System.Web;
using HouseBaseData.Enum;
using InterfacesAndClasses;

/// <summary>
/// The terminals' rights. A terminal (Sensors/MMIs/&lt;panel&gt;) runs at a security level
/// (Security/ActUserLevel, 0 when unset); each right names the level it needs
/// (System/Security/UserRights/&lt;right&gt;, 0 when unset, so a right nobody set is everyone's). The
/// features the free version lacks stay closed while the site runs unlicensed.
/// </summary>
public static partial class SecurityHelper
{
    /// <summary>
    /// The error number of the last licence check; CPPS gives none here.
    /// </summary>
    public static int CPPS_ErrorCode = 0;

    internal static string UserRightsPath
    {
        get { return Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserRights"); }
    }

    /// <summary>
    /// The security level the terminal runs at.
    /// </summary>
    public static int GetSecurityLevel(string panel)
    {
        return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "MMIs", panel, "Security")).ReadIntegerText("ActUserLevel", 0);
    }

    /// <summary>
    /// The description of a security level (System/Security/UserLevels/&lt;level&gt;), else its
    /// number.
    /// </summary>
    public static string GetSecurityLevelDescription(int level)
    {
        return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserLevels", level.ToString())).ReadText("Description", level.ToString());
    }

    /// <summary>
    /// The level a right needs.
    /// </summary>
    public static int GetRequiredLevel(string right)
    {
        return new HouseBaseAccess(UserRightsPath).ReadIntegerText(right, 0);
    }

    /// <summary>
    /// Whether the request's terminal may use the right, e.g. "Energy_Show", "Panel_Add".
    /// </summary>
    public static bool HasRight(string right)
    {
        return GetSecurityLevel(new Visi2Helper(HttpContext.Current.Request).Panel) >= GetRequiredLevel(right);
    }

    /// <summary>
    /// The name a main category's rights start with.
    /// </summary>
    private static string Prefix(TopLevelCategories category)
    {
        switch (category)
        {
            case TopLevelCategories.Building:
                return "Maps";
            case TopLevelCategories.Panel:
                return "Panel";
            case TopLevelCategories.Information:
                return "InfoPanel";
            case TopLevelCategories.Audio:
                return "MediaAudio";
            case TopLevelCategories.Video:
                return "MediaVideo";
            default:
                return category.ToString("G");
        }
    }

    /// <summary>
    /// Whether the terminal may open the main category (right "TopLevel_&lt;tab&gt;", named as the
    /// rights page ConfigUserLevels.aspx stores it, e.g. "TopLevel_Map" for the map tab).
    /// </summary>
    public static bool HasRight(TopLevelCategories category)
    {
        switch (category)
        {
            case TopLevelCategories.Building:
                return HasRight("TopLevel_Map");
            case TopLevelCategories.Assistent:
                return HasRight("TopLevel_Assistants");
            case TopLevelCategories.Panel:
                return HasRight("TopLevel_Panels");
            case TopLevelCategories.Audio:
                return HasRight("TopLevel_Media");
            case TopLevelCategories.Configuration:
                return HasRight("TopLevel_Service");
            default:
                return HasRight("TopLevel_" + category.ToString("G"));
        }
    }

    /// <summary>
    /// Whether the terminal may see one element of a main category, e.g. the map "Ground floor"
    /// (right "Maps_ShowGround floor", as <see cref="UserRight.GetFullName"/> names it), within a
    /// category it may open.
    /// </summary>
    public static bool HasRight(TopLevelCategories category, string entryName)
    {
        return HasRight(category) && HasRight(Prefix(category) + "_Show" + entryName);
    }

    /// <summary>
    /// Whether the terminal may do this in a main category, e.g. add maps (right "Maps_Add").
    /// </summary>
    public static bool HasRight(TopLevelCategories category, UserRightCategory rightCategory)
    {
        return HasRight(category) && HasRight(Prefix(category) + "_" + rightCategory.ToString("G"));
    }

    /// <summary>
    /// Whether the terminal may call the assistant (right "CallFunction_&lt;assistant&gt;"); the free
    /// version has not all of them.
    /// </summary>
    public static bool HasRight(Assistants assistant)
    {
        if (!IsLicensed && System.Enum.IsDefined(typeof(ExcludedAssistantsFromFreeVersion), assistant.ToString("G")))
        {
            return false;
        }
        return HasRight("CallFunction_" + assistant.ToString("G"));
    }

    /// <summary>
    /// Whether the terminal may open the configuration page (right "System_&lt;page&gt;"); the free
    /// version has not all of them.
    /// </summary>
    public static bool HasRight(HouseBaseData.Enum.Configuration configuration)
    {
        if (!IsLicensed && System.Enum.IsDefined(typeof(ExcludedConfigurationFromFreeVersion), configuration.ToString("G")))
        {
            return false;
        }
        return HasRight("System_" + configuration.ToString("G"));
    }

    /// <summary>
    /// Whether the main menu shows the category. elementCount is the number of its elements the
    /// caller found; the right alone decides here.
    /// </summary>
    public static bool HasRightTopLevel(TopLevelCategories category, int elementCount = 0)
    {
        return HasRight(category);
    }

    private static bool IsLicensed
    {
        get { return CPPS.YesOrNoAdvanced(HttpContext.Current.Application); }
    }

    /// <summary>
    /// When the licence was last checked; the System page clears it to have it checked again.
    /// </summary>
    public static DateTime CPPS_DateTime = DateTime.MinValue;

    /// <summary>
    /// Stops the request when the terminal may not use the right, e.g. "System_Edit"; callers
    /// that only ask catch the exception and show its message.
    /// </summary>
    public static void CheckRight(string right)
    {
        if (!HasRight(right))
        {
            throw new UnauthorizedAccessException(right);
        }
    }

    /// <summary>
    /// The same for a right about one element (the right's name followed by the element's);
    /// none given checks the right alone.
    /// </summary>
    public static void CheckRight(string right, string element)
    {
        CheckRight(right + element);
    }

    /// <summary>
    /// Stops the request when the configuration page is closed to the terminal or to the free
    /// version, or, unless ignoreUser, the terminal may not do this on it.
    /// </summary>
    public static void CheckRight(HouseBaseData.Enum.Configuration configuration, bool ignoreUser, UserRightCategory category)
    {
        if (!HasRight(configuration, ignoreUser, category))
        {
            throw new UnauthorizedAccessException("System_" + configuration.ToString("G"));
        }
    }

    /// <summary>
    /// Whether the house has the subscription (a purchase bound to the licence); with no licence
    /// to be had here, it has none.
    /// </summary>
    public static bool HasSubscription(string subscription)
    {
        return false;
    }

    public static bool HasSubscription(IXCodeExpireLevel level)
    {
        return HasSubscription(level.ToString("G"));
    }
}
