using System.Diagnostics;

/// <summary>
/// The site's debug log: timings and caught errors of the pages, written to the trace output.
/// </summary>
public static class DebugLogger
{
    public static void LogVisi(string text, object source = null)
    {
        Trace.WriteLine(source == null ? text : text + " (" + source + ")", "Visi");
    }
}
