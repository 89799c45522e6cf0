using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Interface_EnOcean.DataStructure.PTM;
using Interface_EnOcean.DataStructure.Ptm;
using InterfacesAndClasses;
using Xunit;

namespace Interface_EnOcean.Tests
{
    /// <summary>
    /// The panel as HomeBase Manager starts it, with no transceiver on the serial port.
    /// </summary>
    [Collection("Display")]
    public class PanelTests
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

        /// <summary>
        /// A rocker module as the panel's modules are: it gets the PTM telegrams of its EnOceanId.
        /// </summary>
        private class RockerModule : UserControl, IEnOceanPTMReceiver
        {
            public readonly List<EnOceanPTMSensor> Received = new List<EnOceanPTMSensor>();

            public RockerModule(string directory)
            {
                Hba = new HouseBaseAccess(directory);
                PTMReceiveDelegate = Received.Add;
            }

            public EnOceanPTMReceiveDelegate PTMReceiveDelegate { get; set; }

            public HouseBaseAccess Hba { get; set; }
        }

        private readonly string _root = Path.Combine(Path.GetTempPath(), "EnOceanPanelTest" + Guid.NewGuid().ToString("N"));

        private EnOcean_MainPanel StartPanel()
        {
            EnOcean_MainPanel panel = new EnOcean_MainPanel();
            panel.setLogChkBox();
            panel.Start(_root, "EnOcean", "ENOCEAN_3_ESPDEVICE");
            return panel;
        }

        private static EnOcean_Interface InterfaceOf(EnOcean_MainPanel panel)
        {
            return panel.Controls[0].Controls.OfType<EnOcean_Interface>().Single();
        }

        [Fact]
        public void StartAsTheManagerDoesReportsTheMissingSerialPort()
        {
            RecordingListener listener = new RecordingListener();
            Trace.Listeners.Add(listener);
            try
            {
                EnOcean_MainPanel panel = StartPanel();

                Assert.Contains(listener.Lines, line => line.Contains("EnOcean_Interface") && line.Contains("Start") && line.Contains("IOException"));
                Assert.Equal(2, panel.Controls[0].Controls.Count);
                Assert.Equal("COM1 (57600)", InterfaceOf(panel).Controls.OfType<Label>().Single().Text);
            }
            finally
            {
                Trace.Listeners.Remove(listener);
            }
        }

        [Fact]
        public void ReceivedBytesReachTheModuleOfTheSenderAndTheLog()
        {
            string directory = Path.Combine(_root, "Rocker");
            Directory.CreateDirectory(directory);
            File.WriteAllText(Path.Combine(directory, "EnOceanId.txt"), "0181A2B3");
            EnOcean_MainPanel panel = StartPanel();
            RockerModule rocker = new RockerModule(directory);
            panel.AddModule(directory, rocker);

            // A stray byte, then a header whose checksum is wrong, then one packet in two pieces.
            InterfaceOf(panel).Receive(PacketTestsHex("00 55 00 07 07 01 7B"));
            InterfaceOf(panel).Receive(PacketTestsHex("55 00 07 07 01 7A F6 30 01 81 A2 B3"));
            InterfaceOf(panel).Receive(PacketTestsHex("30 01 FF FF FF FF 2D 00 63"));

            Assert.IsType<EnOceanSwitchModule>(Assert.Single(rocker.Received));
            string logLine = (string)Assert.Single(InterfaceOf(panel).Controls.OfType<ListBox>().Single().Items.Cast<object>());
            Assert.EndsWith("0181A2B3 (Rocker: )", logLine);
            Directory.Delete(_root, true);
        }

        private static byte[] PacketTestsHex(string hex)
        {
            return hex.Split(' ').Select(h => Convert.ToByte(h, 16)).ToArray();
        }
    }
}
