using System;

public static partial class SecurityHelper
{
    /// <summary>
    /// Stops the request when the configuration page is closed to the terminal or to the free
    /// version (see HasRight(Configuration)).
    /// </summary>
    public static void CheckRight(HouseBaseData.Enum.Configuration configuration)
    {
        if (!HasRight(configuration))
        {
            throw new UnauthorizedAccessException("System_" + configuration.ToString("G"));
        }
    }
}
