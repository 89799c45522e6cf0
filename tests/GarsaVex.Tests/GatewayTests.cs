using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using HouseBaseData;
using HouseBaseData.Actors;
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
