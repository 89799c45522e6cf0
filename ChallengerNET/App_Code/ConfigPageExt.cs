/// <summary>
/// The ConfigPageExt entry of a property's description: its place among the custom parameter
/// rows (a number) and the editor functions it asks for (e.g. "icon"), separated by ';' or ','.
/// </summary>
public static class ConfigPageExt
{
    /// <summary>
    /// The row position the entry names; an entry without a number goes after the numbered rows.
    /// </summary>
    public static int GetIndex(string configPageExt)
    {
        foreach (string part in Split(configPageExt))
        {
            int index;
            if (int.TryParse(part, out index))
            {
                return index;
            }
        }
        return 1000;
    }

    /// <summary>
    /// Whether the entry asks for the editor function (case ignored).
    /// </summary>
    public static bool HasFunction(this string configPageExt, string function)
    {
        foreach (string part in Split(configPageExt))
        {
            if (string.Equals(part, function, System.StringComparison.OrdinalIgnoreCase))
            {
                return true;
            }
        }
        return false;
    }

    private static string[] Split(string configPageExt)
    {
        string[] parts = (configPageExt ?? string.Empty).Split(';', ',');
        for (int i = 0; i < parts.Length; i++)
        {
            parts[i] = parts[i].Trim();
        }
        return parts;
    }
}
