using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using HouseBaseData;
using Xunit;

namespace KissNetDevice.Tests
{
    /// <summary>
    /// The sample gateway (SampleData/HouseBase: Interface/KissNet and its relais), run on a copy,
    /// with the KissNet device played by the test over TCP on 127.0.0.1.
    /// </summary>
    public class GatewayTests : IDisposable
    {
        private readonly string _root = Path.Combine(Path.GetTempPath(), "KissNetDeviceTests_" + Guid.NewGuid().ToString("N"));
        private readonly TcpListener _listener = new TcpListener(IPAddress.Loopback, 0);
        private readonly KissNetBusGateway _gateway;
        private readonly TcpClient _device;
        private readonly HBNode _light;

        public GatewayTests()
        {
            // As the manager does: the process's data root.
            HouseBaseData.GlobalParameters.HouseBaseRoot = _root;
            CopySample("Interface/KissNet");
            CopySample("Actors/Relais/KissNet Light");
            _light = new HBNode(Path.Combine(_root, "Actors", "Relais", "KissNet Light"));
            _listener.Start();
            new HBNode(Path.Combine(_root, "Interface", "KissNet")).WriteText("Port", ((IPEndPoint)_listener.LocalEndpoint).Port.ToString());
            _gateway = new KissNetBusGateway(_root, "KissNet");
            _gateway.Start();
            _device = _listener.AcceptTcpClient();
            _device.ReceiveTimeout = 5000;
            _gateway.Poll();
        }

        public void Dispose()
        {
            _gateway.Stop();
            _device.Close();
            _listener.Stop();
            HouseBaseData.GlobalParameters.HouseBaseRoot = null;
            Directory.Delete(_root, true);
        }

        [Fact]
        public void A_node_change_goes_out_and_the_device_event_sets_the_node()
        {
            _light.WriteText("ProcValue", "1");
            _gateway.Poll();
            Assert.Equal("ALTAVIOCLOUD;light01;CommandRelaisSet;1;1", ReadLine());
            Assert.Equal("1", _light.ReadText("ActValue"));

            Send("light01;ALTAVIOCLOUD;EventRelaisChange;1;0");
            PollUntil(() => _light.ReadText("ActValue") == "0");
            Assert.Equal("0", _light.ReadText("ProcValue"));
        }

        [Fact]
        public void A_relais_the_site_adds_is_found_and_gets_the_event_of_its_channel()
        {
            var second = new HBNode(Path.Combine(_root, "Actors", "Relais", "KissNet Light 2"));
            second.WriteText("Interface", "KissNet");
            second.WriteText("Address", "light01");
            second.WriteText("Address_Channel", "2");
            new HBNode(Path.Combine(_root, "Interface", "KissNet")).WriteText("ActorsAndSensorsHasChanged", "True");
            _gateway.Poll();

            Send("light01;ALTAVIOCLOUD;EventRelaisChange;2;1");
            PollUntil(() => second.ReadText("ActValue") == "1");
            Assert.Equal("0", _light.ReadText("ActValue"));
        }

        [Fact]
        public void Not_found_for_a_set_command_disables_the_relais_and_switches_it_off()
        {
            _light.WriteText("ProcValue", "1");
            _gateway.Poll();
            ReadLine();

            Send("light01;ALTAVIOCLOUD;AnswerError;404;Not found");
            PollUntil(() => _light.ReadBooleanText("Disabled", false));
            Assert.Equal("0", _light.ReadText("ActValue"));
            Assert.Equal("0", _light.ReadText("ProcValue"));

            // A disabled relais sends nothing.
            _light.WriteText("ProcValue", "1");
            _gateway.Poll();
            Assert.Equal(0, _device.Available);
        }

        [Fact]
        public void A_plain_and_a_tunable_white_dimmer_beside_the_relais_are_each_served()
        {
            // As the site makes them: a plain dimmer has no ColorChanger, a tunable-white one has it.
            var dimmer = new HBNode(Path.Combine(_root, "Actors", "Dimmer", "KissNet Dimmer"));
            dimmer.WriteText("Interface", "KissNet");
            dimmer.WriteText("Address", "dim01");
            dimmer.WriteText("Address_Channel", "1");
            var white = new HBNode(Path.Combine(_root, "Actors", "Dimmer", "KissNet White"));
            white.WriteText("Interface", "KissNet");
            white.WriteText("Address", "white01");
            white.WriteText("Address_Channel", "1");
            white.WriteText("ColorChanger", "tunablewhite");
            new HBNode(Path.Combine(_root, "Interface", "KissNet")).WriteText("ActorsAndSensorsHasChanged", "True");
            _gateway.Poll();

            Send("dim01;ALTAVIOCLOUD;EventDimmerChange;1;0.5");
            Send("white01;ALTAVIOCLOUD;EventTunableWhiteDimmerChange;1;3000;1");
            Send("light01;ALTAVIOCLOUD;EventRelaisChange;1;1");
            PollUntil(() => dimmer.ReadText("ActValue") == "128" && white.ReadText("ActTemperature") == "3000" && _light.ReadText("ActValue") == "1");
            Assert.Equal("255", white.ReadText("ActValue"));

            dimmer.WriteText("ProcValue", "255");
            white.WriteText("ProcValue", "0");
            white.WriteText("ProcTemperature", "4000");
            _light.WriteText("ProcValue", "0");
            _gateway.Poll();
            Assert.Equal("ALTAVIOCLOUD;light01;CommandRelaisSet;1;0", ReadLine());
            Assert.Equal("ALTAVIOCLOUD;dim01;CommandDimmerSet;1;1", ReadLine());
            Assert.Equal("ALTAVIOCLOUD;white01;CommandTunableWhiteDimmerSet;1;4000;0", ReadLine());
        }

        [Fact]
        public void Volume_and_bass_changed_together_are_both_sent()
        {
            var tube = new HBNode(Path.Combine(_root, "Actors", "MediaTubes", "KissNet Tube"));
            tube.WriteText("Interface", "KissNet");
            tube.WriteText("Address", "tube01");
            tube.WriteText("Address_Channel", "1");
            var kissNetTube = new KissNetActorsAndSensorsElements.KissNetMediaTube(tube.HouseBasePath);

            tube.WriteText("ParVolume", "40");
            tube.WriteText("ParBass", "5");
            var telegrams = kissNetTube.CheckForChanges(false);
            Assert.Equal(new[] { "ALTAVIOCLOUD;tube01;CommandMediaSet;1;SYS_SOUND_VOLUME_SET;40", "ALTAVIOCLOUD;tube01;CommandMediaSet;1;SYS_SOUND_BASS_SET;5" },
                telegrams.ConvertAll(t => t.DataWithoutCr));
        }

        [Fact]
        public void A_skip_sends_the_skip_alone()
        {
            var tube = new HBNode(Path.Combine(_root, "Actors", "MediaTubes", "KissNet Tube"));
            tube.WriteText("Interface", "KissNet");
            tube.WriteText("Address", "tube01");
            tube.WriteText("Address_Channel", "1");
            var kissNetTube = new KissNetActorsAndSensorsElements.KissNetMediaTube(tube.HouseBasePath);

            tube.WriteText("PlayCommand", "Skip|15");
            Assert.Equal(new[] { "ALTAVIOCLOUD;tube01;CommandMediaSet;1;SYS_SOUND_NEXT_SKIP;15" },
                kissNetTube.CheckForChanges(false).ConvertAll(t => t.DataWithoutCr));
        }

        [Fact]
        public void Instantiating_a_colour_dimmer_again_finds_the_one_made_before()
        {
            var template = new HBNode(Path.Combine(_root, "Templates", "Cloud.ColorDimmer"));
            template.WriteText("Interface", "Cloud_KissNet");
            template.WriteText("ColorChanger", "rgb256");
            HouseBaseData.GlobalParameters.TemplatesRoot = Path.Combine(_root, "Templates");
            try
            {
                var first = KissNetActorsAndSensorsElements.KissNetColorDimmer.InstantiateDimmer(_root, "philips_hue_0017", "hue01", 1, "EG");
                var second = KissNetActorsAndSensorsElements.KissNetColorDimmer.InstantiateDimmer(_root, "philips_hue_0017", "hue01", 1, "EG");
                Assert.Equal(first.HouseBasePath, second.HouseBasePath);
                Assert.Single(Directory.GetDirectories(Path.Combine(_root, "Actors", "Dimmer")));
            }
            finally
            {
                HouseBaseData.GlobalParameters.TemplatesRoot = null;
            }
        }

        private void CopySample(string relativePath)
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "SampleData")))
                dir = Path.GetDirectoryName(dir);
            string target = Path.Combine(_root, relativePath);
            Directory.CreateDirectory(target);
            foreach (string file in Directory.GetFiles(Path.Combine(dir, "SampleData", "HouseBase", relativePath)))
                File.Copy(file, Path.Combine(target, Path.GetFileName(file)));
        }

        private void Send(string telegram)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(telegram + "\r");
            _device.GetStream().Write(bytes, 0, bytes.Length);
        }

        private string ReadLine()
        {
            var line = new StringBuilder();
            int b;
            while ((b = _device.GetStream().ReadByte()) != '\r')
                line.Append((char)b);
            return line.ToString();
        }

        private void PollUntil(Func<bool> done)
        {
            for (int i = 0; i < 100 && !done(); i++)
            {
                Thread.Sleep(20);
                _gateway.Poll();
            }
            Assert.True(done());
        }
    }
}
