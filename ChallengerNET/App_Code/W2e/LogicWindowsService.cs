using System.Web;

/// <summary>
/// Starting and stopping the programs the configuration pages name (HouseBase Manager, media and
/// video server) as Windows services. Stands in for the service control, which this site does not
/// have: no service can be started or stopped here, so the start/stop button stays hidden.
/// </summary>
public static class LogicWindowsService
{
    public static bool IsStartingStopingPossible(HttpApplicationState application, bool mobile)
    {
        return false;
    }

    public static string GetStartStopText(HttpApplicationState application, bool mobile)
    {
        return string.Empty;
    }

    public static void StartStopApplication(HttpApplicationState application, bool mobile, string applicationPath, string applicationName, string applicationType)
    {
    }
}
