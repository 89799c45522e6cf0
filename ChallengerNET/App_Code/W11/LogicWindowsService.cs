using System.Web;

/// <summary>
/// Starts and stops a program of the system (e.g. the HouseBase Manager) through the Windows
/// service control manager, for ApplicationStartStopControl. There is no Windows service to
/// control here: starting and stopping is not possible, so the control hides its button.
/// </summary>
public static class LogicWindowsService
{
    /// <summary>
    /// Whether the program can be started or stopped from the site.
    /// </summary>
    public static bool IsStartingStopingPossible(HttpApplicationState application, bool isMobile)
    {
        return false;
    }

    /// <summary>
    /// The text of the start/stop button: none, as the button is hidden.
    /// </summary>
    public static string GetStartStopText(HttpApplicationState application, bool isMobile)
    {
        return string.Empty;
    }

    /// <summary>
    /// Starts the program when it is stopped and stops it when it runs: nothing to do here.
    /// </summary>
    public static void StartStopApplication(HttpApplicationState application, bool isMobile, string path, string name, string type)
    {
    }
}
