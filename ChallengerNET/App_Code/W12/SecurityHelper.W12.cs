using HouseBaseData.Enum;

public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may use the configuration page in this way (right
    /// "System_&lt;page&gt;_&lt;category&gt;", e.g. "System_Browser_Show") within a page it may open;
    /// ignoreUser leaves the terminal's level out, the free version's limits stay.
    /// </summary>
    public static bool HasRight(HouseBaseData.Enum.Configuration configuration, bool ignoreUser, UserRightCategory category)
    {
        if (ignoreUser)
        {
            return IsLicensed || !System.Enum.IsDefined(typeof(ExcludedConfigurationFromFreeVersion), configuration.ToString("G"));
        }
        return HasRight(configuration) && HasRight("System_" + configuration.ToString("G") + "_" + category.ToString("G"));
    }
}
