using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Web;
using HouseBaseData.Systems;

/// <summary>
/// Starting and stopping the programs the process-control entries name (System/ProcessControl, HBProcessControl):
/// the start/stop button of a row passes the entry's name as the application type. A program runs when a process
/// of its ExeFile's name (without folder and extension) runs.
/// </summary>
public static class LogicWindowsService
{
    /// <summary>
    /// The start/stop button is offered on the desktop pages; the mobile views don't start or stop programs.
    /// </summary>
    public static bool IsStartingStopingPossible(HttpApplicationState application, bool mobile)
    {
        return !mobile;
    }

    /// <summary>
    /// The button's text (the callers pass no application, so it is the same for every row).
    /// </summary>
    public static string GetStartStopText(HttpApplicationState application, bool mobile)
    {
        return Resources.Resource.CONFIG_APPLICATION_START_STOP_ON;
    }

    /// <summary>
    /// Starts the entry's ExeFile when no process of it runs, else stops the ones that run, and keeps the entry's
    /// Started in step. An entry without ExeFile is left alone.
    /// </summary>
    public static void StartStopApplication(HttpApplicationState application, bool mobile, string applicationPath, string applicationName, string applicationType)
    {
        HBProcessControl entry = HBProcessControl.GetProcessControl(applicationType);
        string exeFile = entry.ExeFile;
        if (string.IsNullOrEmpty(exeFile))
        {
            return;
        }
        // Mono names a process by the path it was started from, so the names are compared without folder and
        // extension.
        string name = Path.GetFileNameWithoutExtension(exeFile);
        Process[] running = Process.GetProcesses().Where(p => string.Equals(NameOf(p), name, StringComparison.OrdinalIgnoreCase)).ToArray();
        if (running.Length == 0)
        {
            Process.Start(new ProcessStartInfo(exeFile) { UseShellExecute = false, WorkingDirectory = Path.GetDirectoryName(exeFile) });
            entry.Started = true;
        }
        else
        {
            foreach (Process process in running)
            {
                process.Kill();
                process.WaitForExit(5000);
            }
            entry.Started = false;
        }
    }

    /// <summary>
    /// The process's name without folder and extension; null for a process that has ended since the list was taken.
    /// </summary>
    private static string NameOf(Process process)
    {
        try
        {
            return Path.GetFileNameWithoutExtension(process.ProcessName);
        }
        catch (InvalidOperationException)
        {
            return null;
        }
    }
}
