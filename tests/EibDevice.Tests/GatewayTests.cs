using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using HouseBaseData;
using Interface_EIB_Connection;
using Xunit;

namespace EibDevice.Tests
{
    /// <summary>
    /// A gateway started from its interface folder, with the stand-in bus played by the test over
    /// UDP on 127.0.0.1.
    /// </summary>
    [Collection("GlobalParameters.HouseBaseRoot")]
    public class GatewayTests
    {
        [Fact]
        public void Node_change_goes_to_the_bus_and_a_bus_telegram_sets_the_node()
        {
            string root = Path.Combine(Path.GetTempPath(), "EibDeviceTests_" + Guid.NewGuid().ToString("N"));
            using (UdpClient bus = BindBelow32768())
            {
                bus.Client.ReceiveTimeout = 5000;
                var knx = new HBNode(Path.Combine(root, "Interface", "KNX"));
                knx.WriteText("Type", "KNX.Falcon");
                knx.WriteText("ConnectionGID", KnxConstants.KNX_CONNECTION_GUID_IP);
                knx.WriteText("ConnectionParameter", "HostNameOrAddress='127.0.0.1';PortNumber='" + ((IPEndPoint)bus.Client.LocalEndPoint).Port + "'");
                var light = new HBNode(Path.Combine(root, "Actors", "Relais", "Light"));
                light.WriteText("Interface", "KNX");
                light.WriteText("Address_Set", "1/1/1");
                light.WriteText("Address_Return", "1/1/2");
                light.WriteText("DataPointType", "1.001");
                light.WriteText("ActValue", "0");
                light.WriteText("ProcValue", "1");

                var gateway = new EibBusGateway(root, "KNX");
                gateway.Start();
                try
                {
                    IPEndPoint gatewayEndPoint = null;
                    Assert.Equal(Knx.Falcon.Sdk.Bus.ServiceConnect, bus.Receive(ref gatewayEndPoint)[0]);

                    gateway.Poll();
                    IPEndPoint from = null;
                    // write 1/1/1 (0x0901), priority low, 1 bit, value 1
                    Assert.Equal(new byte[] { 2, 0x09, 0x01, 3, 1, 1 }, bus.Receive(ref from));
                    Assert.Equal("1", light.ReadText("ActValue"));

                    // write 1/1/2 (0x0902) = 0 from the bus
                    bus.Send(new byte[] { 2, 0x09, 0x02, 3, 1, 0 }, 6, gatewayEndPoint);
                    for (int i = 0; i < 100 && light.ReadText("ActValue") != "0"; i++)
                    {
                        Thread.Sleep(20);
                        gateway.Poll();
                    }
                    Assert.Equal("0", light.ReadText("ActValue"));
                    Assert.Equal("0", light.ReadText("ProcValue"));
                }
                finally
                {
                    gateway.Stop();
                    Directory.Delete(root, true);
                }
            }
        }

        /// <summary>
        /// KnxEts5Connection reads the port as a 16-bit signed number, so the bus port is one below
        /// 32768 (the system's own ephemeral ports lie above).
        /// </summary>
        private static UdpClient BindBelow32768()
        {
            var random = new Random();
            for (int i = 0; ; i++)
            {
                try
                {
                    return new UdpClient(new IPEndPoint(IPAddress.Loopback, random.Next(20000, 32767)));
                }
                catch (SocketException) when (i < 50)
                {
                }
            }
        }
    }
}
