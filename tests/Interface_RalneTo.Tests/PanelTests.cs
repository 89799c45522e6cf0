using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace Interface_RalneTo.Tests
{
    /// <summary>
    /// The panel as HomeBase Manager starts it, with no touch switch on the network.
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

        private readonly string _root = Path.Combine(Path.GetTempPath(), "RalneToPanelTest" + Guid.NewGuid().ToString("N"));

        private void AddNode(string path, params string[] properties)
        {
            Directory.CreateDirectory(path);
            for (int i = 0; i < properties.Length; i += 2)
            {
                File.WriteAllText(Path.Combine(path, properties[i] + ".txt"), properties[i + 1]);
            }
        }

        public void Dispose()
        {
            Directory.Delete(_root, true);
        }

        [Fact]
        public void StartAsTheManagerDoes()
        {
            AddNode(Path.Combine(_root, "SwitchMaster", "Hall"), "TypeOfAddInWeb", "ralneTo", "TemplateType", "BradeTix4D", "IP", "127.0.0.1", "Name", "Hall switch");
            AddNode(Path.Combine(_root, "SensorMaster", "HallTemp"), "TypeOfAddInWeb", "ralneTo", "TemplateType", "uLuxTemperatureSensor", "Address", "127.0.0.1");
            AddNode(Path.Combine(_root, "SensorMaster", "Other"), "TypeOfAddInWeb", "KNX", "TemplateType", "uLuxCO2Sensor");
            RecordingListener listener = new RecordingListener();
            Trace.Listeners.Add(listener);
            try
            {
                // The manager sets the data root before it loads the panels.
                InterfacesAndClasses.GlobalParameters.HousBaseRoot = _root;
                ralneToMainPanel panel = new ralneToMainPanel();
                panel.Start(_root, "ralneTo");

                ralneTo_Interface connector = panel.Controls.OfType<ralneTo_Interface>().Single();
                Assert.NotNull(connector.Connector);
                if (Directory.Exists(_root + @"\SwitchMaster"))
                {
                    // Backslash paths mapped (MONO_IOMAP=all): the switch and the sensor are added.
                    Assert.Equal("Hall switch", panel.Controls.OfType<bradeTix_4D>().Single().Controls.OfType<Label>().Single(l => l.Name == "label5").Text);
                    Assert.Single(panel.Controls.OfType<ralneTo_Meteo>());
                }
                else
                {
                    Assert.Contains(listener.Lines, line => line.Contains("ralneToMainPanel") && line.Contains("DirectoryNotFoundException"));
                }
            }
            finally
            {
                Trace.Listeners.Remove(listener);
            }
        }

        [Fact]
        public void A_key_pressed_while_its_partner_is_held_only_steps_the_list()
        {
            string path = Path.Combine(_root, "SwitchMaster", "Hall");
            AddNode(path, "IP", "127.0.0.1", "KeyRepetitionCycleMS", "1");
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = _root;
            ralneTo_Interface connector = new ralneTo_Interface();
            bradeTix_4D tile = new bradeTix_4D();
            tile.Start(path, ref connector);

            // Upper left held, then lower left: the chord steps the list, and upper left's repeat
            // count on its button stays where the press left it.
            tile.KeyPressedEvent(null, new BradeTix.KeyStateChangedEventArgs(System.Net.IPAddress.Loopback, BradeTix.eKeyState.KeyPressed, BradeTix.ePositionId.UpperLeft));
            tile.KeyPressedEvent(null, new BradeTix.KeyStateChangedEventArgs(System.Net.IPAddress.Loopback, BradeTix.eKeyState.KeyPressed, BradeTix.ePositionId.LowerLeft));
            for (int i = 0; i < 20; i++)
            {
                System.Threading.Thread.Sleep(10);
                Application.DoEvents();
            }
            Assert.Equal("&", tile.Controls["btNo4"].Text);
        }
    }
}
