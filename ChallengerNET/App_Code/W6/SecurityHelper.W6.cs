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
    /// Refuses the request (403) when the terminal lacks the right.
    /// </summary>
    public static void CheckRight(string right, string entryName = null)
    {
        if (!HasRight(right, entryName))
        {
            throw new HttpException(403, right);
        }
    }
}
