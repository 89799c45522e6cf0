public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may use a right about one element (the right's name followed by the
    /// element's); none given asks for the right alone.
    /// </summary>
    public static bool HasRight(string right, string element)
    {
        return HasRight(right + element);
    }

    /// <summary>
    /// Whether the terminal may use the configuration page in this way (right
    /// "System_&lt;page&gt;_&lt;category&gt;") within a page it may open; ignoreUser leaves the
    /// terminal's level out, the free version's limits stay.
    /// </summary>
    public static bool HasRight(HouseBaseData.Enum.Configuration configuration, bool ignoreUser, HouseBaseData.Enum.UserRightCategory category)
    {
        if (ignoreUser)
        {
            return IsLicensed || !System.Enum.IsDefined(typeof(HouseBaseData.Enum.ExcludedConfigurationFromFreeVersion), configuration.ToString("G"));
        }
        return HasRight(configuration) && HasRight("System_" + configuration.ToString("G") + "_" + category.ToString("G"));
    }
}
