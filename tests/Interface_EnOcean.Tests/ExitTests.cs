using System;
using System.Diagnostics;
using Xunit;

namespace Interface_EnOcean.Tests
{
    /// <summary>
    /// A process that exits while the transceiver's port is open and read, as HomeBase
    /// Manager does on its window's close, ends. The process is Mono's C# shell on the built
    /// assemblies, with a transceiver played on a pseudo-terminal of its own. It starts its process while no
    /// panel test runs (the test host crashed now and then when both ran at once).
    /// </summary>
    [Collection("Display")]
    public class ExitTests
    {
        [Fact]
        public void AProcessEndsWhenItExitsWithThePortOpenAndRead()
        {
            // The pause lets the reader reach its read of the port.
            ProcessStartInfo info = new ProcessStartInfo("csharp", "-r:TestSupport.dll -r:Interface_ConradRelay.dll -r:Interface_EnOcean.dll -e \"" +
                "var transceiver = new PlayedSerialDevice(); " +
                "new Interface_EnOcean.Connection.SerialConnection(transceiver.PortName, 57600).OpenConnection(); " +
                "System.Threading.Thread.Sleep(500); " +
                "System.Environment.Exit(0);\"");
            info.UseShellExecute = false;
            info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory;
            using (Process program = Process.Start(info))
            {
                bool ended = program.WaitForExit(10000);
                if (!ended)
                {
                    program.Kill();
                }

                Assert.True(ended);
                Assert.Equal(0, program.ExitCode);
            }
        }
    }
}
