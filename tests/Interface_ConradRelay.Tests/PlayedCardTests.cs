using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace Interface_ConradRelay.Tests
{
    /// <summary>
    /// The panel as HomeBase Manager starts it, with a relay card played on its serial port.
    /// </summary>
    [Collection("Display")]
    public class PlayedCardTests : IDisposable
    {
        private readonly string _root = Path.Combine(Path.GetTempPath(), "ConradRelayCardTest" + Guid.NewGuid().ToString("N"));

        public void Dispose()
        {
            Directory.Delete(_root, true);
        }

        private static void PumpUntil(Func<bool> done)
        {
            DateTime until = DateTime.Now.AddSeconds(10);
            while (!done() && DateTime.Now < until)
            {
                Application.DoEvents();
                Thread.Sleep(20);
            }
        }

        [Fact]
        public void ThePumpFollowsTheAnswerTheCardSendsOnTheSerialPort()
        {
            string pump = Path.Combine(_root, "Actors", "Relais", "Garden pump");
            Directory.CreateDirectory(pump);
            File.WriteAllText(Path.Combine(pump, "Interface.txt"), "Conrad Relay");
            File.WriteAllText(Path.Combine(pump, "Address.txt"), "1");
            File.WriteAllText(Path.Combine(pump, "ProcValue.txt"), "1");
            File.WriteAllText(Path.Combine(pump, "ActValue.txt"), "0");
            using (PlayedSerialDevice card = new PlayedSerialDevice())
            using (Form main = new Form())
            {
                Directory.CreateDirectory(Path.Combine(_root, "Interface", "Conrad Relay"));
                File.WriteAllText(Path.Combine(_root, "Interface", "Conrad Relay", "ComPort.txt"), card.PortName);
                ConradRelay_MainPanel panel = new ConradRelay_MainPanel();
                main.Controls.Add(panel);
                panel.Dock = DockStyle.Fill;
                panel.setLogChkBox();
                panel.Start(_root, "Conrad Relay", "");
                main.Show();

                // SETUP for card 1, then SET SINGLE for its relay 1, which the card answers.
                List<byte> sent = new List<byte>();
                PumpUntil(() => { sent.AddRange(card.Read()); return sent.Count >= 8; });
                Assert.Equal(new byte[] { 0x01, 0x01, 0x00, 0x00, 0x06, 0x01, 0x01, 0x06 }, sent.Take(8));
                card.Write(new byte[] { 0xF9, 0x01, 0x01, 0xF9 });
                PumpUntil(() => File.ReadAllText(Path.Combine(pump, "ActValue.txt")) == "1");

                Assert.Equal("1", File.ReadAllText(Path.Combine(pump, "ActValue.txt")));
                Assert.Single(panel.Controls.OfType<ListBox>().Single().Items.Cast<object>());
                Assert.Empty(panel.PendingCommands());
            }
        }
    }
}
