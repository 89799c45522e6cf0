using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.LocalFunction;
using Xunit;

namespace GarsaVex.Tests
{
    /// <summary>
    /// A gateway started from its interface folder, with the controller played by the test over
    /// TCP on 127.0.0.1.
    /// </summary>
    public class GatewayTests
    {
        /// <summary>
        /// The sample interface folder and its light, copied to a new data root; the gateway
        /// talks to the port the test listens on.
        /// </summary>
        [Fact]
        public void Node_change_goes_to_the_controller_and_a_controller_event_sets_the_node()
        {
            string root = Path.Combine(Path.GetTempPath(), "GarsaVexTests_" + Guid.NewGuid().ToString("N"));
            const string name = "oblerio_galrator_1";
            CopySample(root, Path.Combine("Interface", name));
            CopySample(root, Path.Combine("Actors", "Relais", "GalraTor Light"));
            var controller = new TcpListener(IPAddress.Loopback, 0);
            controller.Start();
            new HBNode(Path.Combine(root, "Interface", name)).WriteText("Port", ((IPEndPoint)controller.LocalEndpoint).Port.ToString());
            // as the manager sets it: node writes below this root mark the device as changed
            GlobalParameters.HouseBaseRoot = root;
            var light = new HBRelais(Path.Combine(root, "Actors", "Relais", "GalraTor Light"));

            var gateway = new GalraTorGateway(root, name);
            gateway.Start();
            try
            {
                using (TcpClient client = controller.AcceptTcpClient())
                {
                    NetworkStream stream = client.GetStream();
                    stream.ReadTimeout = 5000;
                    gateway.Poll();

                    light.ProcValue = true;
                    gateway.Poll();
                    var sent = (OblerioActorEvent)ReadTelegram(stream);
                    Assert.Equal(new GalraTorAddress().Parse("R.01.01"), sent.Address);
                    Assert.Equal(EFunktionEvent.Toggle, sent.Function);
                    Assert.Equal(1, sent.EventData1);
                    Assert.True(light.ActValue);

                    // the controller reports the output off
                    byte[] off = new OblerioActorEvent(new GalraTorAddress().Parse("R.01.01"), EFunktionEvent.Aus).ToByteArray();
                    stream.Write(off, 0, off.Length);
                    for (int i = 0; i < 100 && light.ActValue; i++)
                    {
                        Thread.Sleep(20);
                        gateway.Poll();
                    }
                    Assert.False(light.ActValue);
                    Assert.False(light.ProcValue);
                }
            }
            finally
            {
                gateway.Stop();
                controller.Stop();
                GlobalParameters.HouseBaseRoot = null;
                Directory.Delete(root, true);
            }
        }

        /// <summary>
        /// A colour DALI dimmer whose colour addresses are entered only after its first rule check
        /// still gets its colour setup and status subscription.
        /// </summary>
        [Fact]
        public void Rgbw_dali_setup_is_sent_once_the_colour_addresses_are_entered()
        {
            string root = Path.Combine(Path.GetTempPath(), "GarsaVexTests_" + Guid.NewGuid().ToString("N"));
            var node = new HBNode(Path.Combine(root, "Actors", "Dimmer", "Rgbw"));
            node.WriteText("Address", "DALI.LRGB.01.01");
            var dimmer = new GarsaVex.GalraTorActorsAndSensorsElements.Dali.GalraTorColorDimmer_RgbwDali(node.HouseBasePath);
            try
            {
                Assert.Throws<OblerioException>(() => dimmer.CheckRules());

                node.WriteText("Address_Red", "1");
                node.WriteText("Address_Green", "2");
                node.WriteText("Address_Blue", "3");
                var sent = dimmer.CheckRules();
                Assert.Equal(EConfigFunction.DaliRgbAvailable, Assert.IsType<OblerioConfig>(sent[0]).ConfigFunction);
                Assert.IsType<OblerioConfig32Bytes>(sent[1]);
                Assert.Equal(EFunktionEvent.Latching, Assert.IsType<OblerioActorEvent>(sent[2]).Function);
                Assert.Empty(dimmer.CheckRules());
            }
            finally
            {
                Directory.Delete(root, true);
            }
        }

        /// <summary>
        /// A gateway built without a logger skips a local-function entry it cannot convert (a
        /// wind meteo linked to a shutter of another interface) instead of failing the whole map.
        /// </summary>
        [Fact]
        public void Local_function_map_skips_an_entry_it_cannot_convert()
        {
            string root = Path.Combine(Path.GetTempPath(), "GarsaVexTests_" + Guid.NewGuid().ToString("N"));
            const string name = "oblerio_galrator_1";
            CopySample(root, Path.Combine("Interface", name));
            CopySample(root, Path.Combine("Actors", "Relais", "GalraTor Light"));
            GlobalParameters.HouseBaseRoot = root;
            var meteo = new HBNode(Path.Combine(root, "Sensors", "Meteo", "Wind"));
            meteo.WriteText("Interface", name);
            meteo.WriteText("DeviceAddress", name);
            meteo.WriteText("Address", "M.01.01");
            meteo.WriteText("ValueType", "Wind");
            meteo.WriteText("IsLocalFunctionSupported", "True");
            var shutter = new HBNode(Path.Combine(root, "Actors", "Shutter", "Blind"));
            shutter.WriteText("Interface", "KNX");
            shutter.WriteText("IsLocalFunctionSupported", "True");
            shutter.GetSubNode("Weather").WriteText("WindSpeedActivated", "True");
            shutter.GetSubNode("Weather").WriteText("WindSpeedMeteoLink", "Wind");
            try
            {
                var galraTorInterface = new GalraTorInterface(root, name);
                var localFunction = new GalraTorLocalFunction(galraTorInterface);
                Assert.True(localFunction.LocalFunctionInterface.ForceUpdateLocalFunctionMap(galraTorInterface.GalraTorActorsAndSensors.ActorsAndSensors));
                Assert.Single(localFunction.LocalFunctionInterface.LocalFunctionMap);
                Assert.Empty(localFunction.GetLocalFunctionMap(1));

                // A parameter above 255, or a sensor path that names an actor, skips its entry alone; the entry after them is still sent.
                localFunction.LocalFunctionInterface.ForceUpdateLocalFunctionMap(new List<HBDevice> { new MapSensor(meteo.HouseBasePath) });
                Assert.Equal(5, Assert.Single(localFunction.GetLocalFunctionMap(1)).ParamData1);
            }
            finally
            {
                GlobalParameters.HouseBaseRoot = null;
                Directory.Delete(root, true);
            }
        }

        private class MapSensor : HBDevice, ILocalFunctionSensor
        {
            public MapSensor(string houseBasePath) : base(houseBasePath)
            {
            }

            public bool IsLocalFunctionSupported => true;

            public List<LocalFunctionMapEntry> GetLocalFunctionMap()
            {
                return new List<LocalFunctionMapEntry>
                {
                    new LocalFunctionMapEntry { Sensor = "Sensors/Meteo/Wind", Actor = "Actors/Relais/GalraTor Light", LocalFunctionCode = ELocalFunctionCode.Einschalten, P1 = "300" },
                    new LocalFunctionMapEntry { Sensor = "Actors/Relais/GalraTor Light", Actor = "Actors/Relais/GalraTor Light", LocalFunctionCode = ELocalFunctionCode.Einschalten, P1 = "5" },
                    new LocalFunctionMapEntry { Sensor = "Sensors/Meteo/Wind", Actor = "Actors/Relais/GalraTor Light", LocalFunctionCode = ELocalFunctionCode.Einschalten, P1 = "5" }
                };
            }
        }

        private static void CopySample(string root, string folder)
        {
            string from = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "SampleData", "HouseBase", folder);
            Directory.CreateDirectory(Path.Combine(root, folder));
            foreach (string file in Directory.GetFiles(from))
                File.Copy(file, Path.Combine(root, folder, Path.GetFileName(file)));
        }

        private static OblerioTcpData ReadTelegram(NetworkStream stream)
        {
            byte[] header = ReadBytes(stream, 5);
            int length = header[3] | header[4] << 8;
            byte[] telegram = new byte[length];
            header.CopyTo(telegram, 0);
            ReadBytes(stream, length - 5).CopyTo(telegram, 5);
            return OblerioDataFactory.CreateTcpData(telegram);
        }

        private static byte[] ReadBytes(NetworkStream stream, int count)
        {
            byte[] bytes = new byte[count];
            for (int read = 0; read < count;)
            {
                int n = stream.Read(bytes, read, count - read);
                if (n == 0) throw new IOException("connection closed");
                read += n;
            }
            return bytes;
        }
    }
}
