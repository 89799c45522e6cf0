using System;
using System.Diagnostics;
using System.Threading;

/// <summary>
/// Windows Forms under Mono needs an X display. Without DISPLAY set, the panel tests get their own
/// Xvfb (it picks a free display number itself), stopped after the tests. Test projects that run
/// at the same time may race for a display number; a start that loses the race is tried again.
/// </summary>
public class DisplayFixture : IDisposable
{
    private Process _xvfb;

    public DisplayFixture()
    {
        if (string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")))
        {
            StartServer();
        }
    }

    private void StartServer()
    {
        for (int attempt = 1; attempt <= 5; attempt++)
        {
            ProcessStartInfo info = new ProcessStartInfo("Xvfb", "-displayfd 1 -nolisten tcp -screen 0 1024x768x24");
            info.UseShellExecute = false;
            info.RedirectStandardOutput = true;
            info.RedirectStandardError = true;
            _xvfb = Process.Start(info);
            _xvfb.BeginErrorReadLine();
            string display = _xvfb.StandardOutput.ReadLine();
            if (!string.IsNullOrWhiteSpace(display))
            {
                Environment.SetEnvironmentVariable("DISPLAY", ":" + display.Trim());
                return;
            }
            _xvfb.WaitForExit();
            Thread.Sleep(200 * attempt);
        }
        throw new InvalidOperationException("Xvfb did not start.");
    }

    public void Dispose()
    {
        if (_xvfb != null && !_xvfb.HasExited)
        {
            _xvfb.Kill();
        }
    }
}
