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
    /// Whether the configuration page is open to the terminal and to the free version, and,
    /// unless ignoreUser, the terminal may do this on it (right "System_&lt;page&gt;_&lt;category&gt;").
    /// </summary>
    public static bool HasRight(HouseBaseData.Enum.Configuration configuration, bool ignoreUser, HouseBaseData.Enum.UserRightCategory category)
    {
        return HasRight(configuration) && (ignoreUser || HasRight("System_" + configuration.ToString("G") + "_" + category.ToString("G")));
    }
}
