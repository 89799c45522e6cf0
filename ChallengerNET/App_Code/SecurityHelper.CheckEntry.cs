using System;
using HouseBaseData.Enum;

public static partial class SecurityHelper
{
    /// <summary>
    /// Stops the request when the terminal may not see this element of the main category (see
    /// HasRight(TopLevelCategories, string)).
    /// </summary>
    public static void CheckRight(TopLevelCategories category, string entryName)
    {
        if (!HasRight(category, entryName))
        {
            throw new UnauthorizedAccessException(Prefix(category) + "_Show_" + entryName);
        }
    }
}
