using System;
using HouseBaseData.Enum;

public static partial class SecurityHelper
{
    /// <summary>
    /// Stops the request when the terminal may not do this in the main category (see
    /// HasRight(TopLevelCategories, UserRightCategory)).
    /// </summary>
    public static void CheckRight(TopLevelCategories category, UserRightCategory rightCategory)
    {
        if (!HasRight(category, rightCategory))
        {
            throw new UnauthorizedAccessException(Prefix(category) + "_" + rightCategory.ToString("G"));
        }
    }
}
