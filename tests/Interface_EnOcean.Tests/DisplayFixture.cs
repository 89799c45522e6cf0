using System;
using System.Diagnostics;
using Xunit;

namespace Interface_EnOcean.Tests
{
    /// <summary>
    /// Windows Forms under Mono needs an X display. Without DISPLAY set, the panel tests get their
    /// own Xvfb (it picks a free display number itself), stopped after the tests.
    /// </summary>
    public class DisplayFixture : IDisposable
    {
        private readonly Process _xvfb;

        public DisplayFixture()
        {
            if (!string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")))
            {
                return;
            }
            ProcessStartInfo info = new ProcessStartInfo("Xvfb", "-displayfd 1 -nolisten tcp -screen 0 1024x768x24");
            info.UseShellExecute = false;
            info.RedirectStandardOutput = true;
            _xvfb = Process.Start(info);
            Environment.SetEnvironmentVariable("DISPLAY", ":" + _xvfb.StandardOutput.ReadLine().Trim());
        }

        public void Dispose()
        {
            if (_xvfb != null && !_xvfb.HasExited)
            {
                _xvfb.Kill();
            }
        }
    }

    [CollectionDefinition("Display")]
    public class DisplayCollection : ICollectionFixture<DisplayFixture>
    {
    }
}
