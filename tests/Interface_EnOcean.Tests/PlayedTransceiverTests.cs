using System;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace Interface_EnOcean.Tests
{
    /// <summary>
    /// The panel as HomeBase Manager starts it on an interface folder with one module folder, with
    /// an ESP3 transceiver played on its serial port.
    /// </summary>
    [Collection("Display")]
    public class PlayedTransceiverTests : IDisposable
    {
        private readonly string _root = Path.Combine(Path.GetTempPath(), "EnOceanTransceiverTest" + Guid.NewGuid().ToString("N"));

        public void Dispose()
        {
            Directory.Delete(_root, true);
        }

        [Fact]
        public void ATelegramOnTheSerialPortIsLoggedAndReachesItsModulesNode()
        {
            string module = Path.Combine(_root, "Interface", "EnOcean", "Rocker");
            Directory.CreateDirectory(module);
            File.WriteAllText(Path.Combine(module, "EnOceanId.txt"), "0181A2B3");
            File.WriteAllText(Path.Combine(module, "MODULE_TYPE.txt"), "Switch");
            using (PlayedSerialDevice transceiver = new PlayedSerialDevice())
            using (Form main = new Form())
            {
                File.WriteAllText(Path.Combine(_root, "Interface", "EnOcean", "ComPort.txt"), transceiver.PortName);
                EnOcean_MainPanel panel = new EnOcean_MainPanel();
                main.Controls.Add(panel);
                panel.Dock = DockStyle.Fill;
                panel.setLogChkBox();
                panel.Start(_root, "EnOcean", "");
                main.Show();

                // Rocker 0181A2B3 pressed (PTM, F6 30).
                transceiver.Write("55 00 07 07 01 7A F6 30 01 81 A2 B3 30 01 FF FF FF FF 2D 00 63".Split(' ').Select(h => Convert.ToByte(h, 16)).ToArray());
                string actValue = Path.Combine(module, "ActValue.txt");
                DateTime until = DateTime.Now.AddSeconds(10);
                while (!File.Exists(actValue) && DateTime.Now < until)
                {
                    Application.DoEvents();
                    Thread.Sleep(20);
                }

                Assert.Equal("30", File.ReadAllText(actValue));
                ListBox log = panel.Controls[0].Controls.OfType<EnOcean_Interface>().Single().Controls.OfType<ListBox>().Single();
                Assert.EndsWith("0181A2B3 (Rocker: Switch)", (string)Assert.Single(log.Items.Cast<object>()));
            }
        }
    }
}
