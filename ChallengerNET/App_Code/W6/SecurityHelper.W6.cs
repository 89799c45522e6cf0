using System.Web;

public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may use the right, and, where an element is named, the right on that
    /// element ("&lt;right&gt;_&lt;entryName&gt;").
    /// </summary>
    public static bool HasRight(string right, string entryName)
    {
        return HasRight(right) && (string.IsNullOrEmpty(entryName) || HasRight(right + "_" + entryName));
    }

    /// <summary>
    /// Refuses the request (403, nothing more is sent) when the terminal lacks the right.
    /// </summary>
    public static void CheckRight(string right, string entryName = null)
    {
        if (!HasRight(right, entryName))
        {
            Refuse();
        }
    }

    private static void Refuse()
    {
        HttpResponse response = HttpContext.Current.Response;
        response.Clear();
        response.StatusCode = 403;
        response.End();
    }
}

public static partial class SecurityHelper
{
    /// <summary>
    /// Whether the terminal may open the configuration page and do this there (right
    /// "System_&lt;page&gt;_&lt;category&gt;"). Every caller passes false as the second argument.
    /// </summary>
    public static bool HasRight(HouseBaseData.Enum.Configuration configuration, bool flag, HouseBaseData.Enum.UserRightCategory category)
    {
        return HasRight(configuration) && HasRight("System_" + configuration.ToString("G") + "_" + category.ToString("G"));
    }

    /// <summary>
    /// Refuses the request (403) when the terminal lacks the right.
    /// </summary>
    public static void CheckRight(HouseBaseData.Enum.Configuration configuration, bool flag, HouseBaseData.Enum.UserRightCategory category)
    {
        if (!HasRight(configuration, flag, category))
        {
            Refuse();
        }
    }
}
