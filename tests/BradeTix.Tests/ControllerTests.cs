using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using BradeTix;
using Xunit;

namespace BradeTix.Tests
{
    /// <summary>
    /// The controller as the ralneTo panel uses it: datagrams of the displays become events, LED
    /// colours go back to the display.
    /// </summary>
    public class ControllerTests
    {
        private static readonly IPEndPoint Display = new IPEndPoint(IPAddress.Loopback, 40000);

        private readonly Controller _controller = new Controller();
        private readonly List<string> _events = new List<string>();

        public ControllerTests()
        {
            _controller.KeyPressedEvent += (s, e) => _events.Add("pressed " + e.KeyId);
            _controller.KeyReleasedEvent += (s, e) => _events.Add("released " + e.KeyId);
            _controller.ProximityChangedEvent += (s, e) => _events.Add("proximity " + e.ProxStatus);
            _controller.LightSensorChangedEvent += (s, e) => _events.Add("light " + e.Brightness);
            _controller.MotionChangedEvent += (s, e) => _events.Add("motion " + e.MotionStatus);
            _controller.TemperatureChangedEvent += (s, e) => _events.Add("temperature " + e.Temperature + " " + e.Valid);
            _controller.HumidityChangedEvent += (s, e) => _events.Add("humidity " + e.Humidity + " " + e.Valid);
            _controller.CO2ChangedEvent += (s, e) => _events.Add("co2 " + e.CO2);
            _controller.I2CIN2ChangedEvent += (s, e) => _events.Add("input " + e.InputState);
        }

        [Fact]
        public void KeyEventsGiveAPressOrReleaseForEachKeyThatChanged()
        {
            // Two key events in one datagram: keys 1 and 3 down, then only key 3.
            _controller.Decode(Display, new byte[] { 6, 4, 1, 0, 0x05, 0, 6, 4, 1, 0, 0x04, 0 });

            Assert.Equal(new[] { "pressed UpperLeft", "pressed LowerLeft", "released UpperLeft" }, _events);
        }

        [Fact]
        public void StateGivesEverySensorFirstThenOnlyTheChangedOnes()
        {
            _controller.Decode(Display, new byte[] { 8, 1, 1, 0, 0x02, 0, 0, 0 });
            _controller.Decode(Display, new byte[] { 8, 1, 1, 0, 0x03, 0x08, 0, 0 });

            Assert.Equal(new[] { "proximity InRange", "light Dunkel", "motion NoMotionDeteced", "light Hell", "motion MotionDetected" }, _events);
        }

        [Fact]
        public void SensorReadingsAreScaledAndACutOffRestIsSkipped()
        {
            _controller.Decode(Display, new byte[]
            {
                8, 9, 1, 0, 0xEC, 0xFF, 1, 0,   // -2.0 °C, valid
                8, 10, 1, 0, 0xC7, 0x01, 0, 0,  // 45.5 %, not valid
                8, 11, 1, 0, 0x20, 0x03, 1, 0,  // 800 ppm
                8, 12, 1, 0, 0x03, 0x00, 1, 0,  // both inputs on
                8, 9, 1, 0, 0x10,               // cut off
            });

            Assert.Equal(new[] { "temperature -2 True", "humidity 45.5 False", "co2 800", "input Input1And2Pressed" }, _events);
        }

        [Fact]
        public void LedGoesToTheEndpointTheDisplaySentFromWithAllFourKeys()
        {
            using (UdpClient display = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0)))
            {
                int port;
                using (UdpClient free = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0)))
                {
                    port = ((IPEndPoint)free.Client.LocalEndPoint).Port;
                }
                _controller.SetLocalEndpoint(new IPEndPoint(IPAddress.Loopback, port));
                _controller.StartUdpListener();
                ManualResetEvent pressed = new ManualResetEvent(false);
                _controller.KeyPressedEvent += (s, e) => pressed.Set();

                // Actor 0x0102 presses key 2.
                display.Send(new byte[] { 6, 4, 0x02, 0x01, 0x02, 0 }, 6, new IPEndPoint(IPAddress.Loopback, port));
                Assert.True(pressed.WaitOne(5000));
                _controller.SetLed(IPAddress.Loopback, ePositionId.LowerRight, ID_LED_COLOR_BLINKMODE.Green | ID_LED_COLOR_BLINKMODE.FastBlink);
                display.Client.ReceiveTimeout = 5000;
                IPEndPoint from = null;

                Assert.Equal(new byte[] { 8, 3, 0x02, 0x01, 0, 0, 0, 0x32 }, display.Receive(ref from));
                Assert.Equal(port, from.Port);
            }
        }

        [Fact]
        public void ADisplayThatNeverReportedCantBeReached()
        {
            Assert.Throws<InvalidOperationException>(() => _controller.SetLed(IPAddress.Loopback, ePositionId.UpperLeft, ID_LED_COLOR_BLINKMODE.Red));
        }
    }
}
