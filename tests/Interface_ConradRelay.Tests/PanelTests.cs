using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace Interface_ConradRelay.Tests
{
    /// <summary>
    /// The panel as HomeBase Manager starts it, with no relay card on the serial port.
    /// </summary>
    [Collection("Display")]
    public class PanelTests : IDisposable
    {
        private class RecordingListener : TraceListener
        {
            public readonly List<string> Lines = new List<string>();

            public override void Write(string message)
            {
                Lines.Add(message);
            }

            public override void WriteLine(string message)
            {
                Lines.Add(message);
            }
        }

        private readonly string _root = Path.Combine(Path.GetTempPath(), "ConradRelayPanelTest" + Guid.NewGuid().ToString("N"));

        private string AddRelais(string name, string interfaceName, string address, string procValue)
        {
            string folder = Path.Combine(_root, "Actors", "Relais", name);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, "Interface.txt"), interfaceName);
            File.WriteAllText(Path.Combine(folder, "Address.txt"), address);
            File.WriteAllText(Path.Combine(folder, "ProcValue.txt"), procValue);
            File.WriteAllText(Path.Combine(folder, "ActValue.txt"), "0");
            return folder;
        }

        private ConradRelay_MainPanel StartPanel()
        {
            ConradRelay_MainPanel panel = new ConradRelay_MainPanel();
            panel.setLogChkBox();
            panel.Start(_root, "Relays", "");
            return panel;
        }

        public void Dispose()
        {
            Directory.Delete(_root, true);
        }

        [Fact]
        public void StartAsTheManagerDoesListsItsRelaysAndReportsTheMissingSerialPort()
        {
            AddRelais("Lamp", "Relays", "10", "1");
            AddRelais("Pump", "KNX", "1", "1");
            RecordingListener listener = new RecordingListener();
            Trace.Listeners.Add(listener);
            try
            {
                ConradRelay_MainPanel panel = StartPanel();

                Assert.Contains(listener.Lines, line => line.Contains("ConradRelay_MainPanel") && line.Contains("Start") && line.Contains("IOException"));
                Assert.Equal("COM1 (19200)", panel.Controls.OfType<Label>().Single().Text);
                ListViewItem relais = Assert.Single(panel.Controls.OfType<ListView>().Single().Items.Cast<ListViewItem>());
                Assert.Equal("Lamp", relais.Text);
                // Channel 10 is relay 2 of card 2: SET SINGLE, card 2, bit 1.
                Assert.Equal("06 02 02 06", Assert.Single(panel.PendingCommands()).ToString());
            }
            finally
            {
                Trace.Listeners.Remove(listener);
            }
        }

        [Fact]
        public void CardAnswerSetsTheActValueOfItsRelaysAndEndsTheirCommands()
        {
            string lamp = AddRelais("Lamp", "Relays", "2", "1");
            string fan = AddRelais("Fan", "Relays", "3", "0");
            string other = AddRelais("Other", "Relays", "10", "1");
            File.WriteAllText(Path.Combine(fan, "ActValue.txt"), "1");
            ConradRelay_MainPanel panel = StartPanel();
            Assert.Equal(3, panel.PendingCommands().Count);

            // A stray byte, then the answer to SET SINGLE (255 - 6) from card 1 in two pieces:
            // port state 0b0000_0010, relay 2 on and relay 3 off.
            panel.Receive(new byte[] { 0x42, 0xF9, 0x01 });
            panel.Receive(new byte[] { 0x02, 0xFA });

            Assert.Equal("1", File.ReadAllText(Path.Combine(lamp, "ActValue.txt")));
            Assert.Equal("0", File.ReadAllText(Path.Combine(fan, "ActValue.txt")));
            Assert.Equal("0", File.ReadAllText(Path.Combine(other, "ActValue.txt")));
            Assert.Equal("06 02 02 06", Assert.Single(panel.PendingCommands()).ToString());
            Assert.Equal(1, panel.Controls.OfType<ListBox>().Single().Items.Count);
        }
    }

    public class ChannelTests
    {
        [Theory]
        [InlineData("1", true, 1, 0)]
        [InlineData(" 9 ", true, 2, 0)]
        [InlineData("16", true, 2, 7)]
        [InlineData("0", false, 0, 0)]
        [InlineData("1.2", false, 0, 0)]
        public void ChannelGivesCardAndBit(string address, bool valid, byte card, int bit)
        {
            byte actualCard;
            int actualBit;

            Assert.Equal(valid, ConradRelay_MainPanel.ParseChannel(address, out actualCard, out actualBit));
            Assert.Equal(card, actualCard);
            Assert.Equal(bit, actualBit);
        }
    }
}
