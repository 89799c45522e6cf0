// Stands for the KNX Falcon SDK bus access (Knx.Falcon.Sdk.Bus), which isn't served: the KNX bus
// interface is a device. This stand-in carries group telegrams as UDP datagrams between 127.0.0.1
// and the port of the tunnelling parameters (3671 for the other connectors), so that a test or a
// try can play the bus there. It never talks to another host, whatever host the settings name.
//
// One datagram, both ways: [0] service (0 connect, 1 disconnect, 2 write, 3 read, 4 response),
// [1..2] group address (high byte first), [3] priority, [4] size in bits, [5..] data bytes.
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Knx.Bus.Common;
using Knx.Bus.Common.Configuration;
using Knx.Bus.Common.GroupValues;

namespace Knx.Falcon.Sdk
{
    public class Bus
    {
        public const byte ServiceConnect = 0;
        public const byte ServiceDisconnect = 1;
        public const byte ServiceWrite = 2;
        public const byte ServiceRead = 3;
        public const byte ServiceResponse = 4;

        private readonly ConnectorParameters _parameters;
        private readonly IPEndPoint _busEndPoint;
        private UdpClient _udp;
        private Thread _receiver;

        public Bus(ConnectorParameters parameters)
        {
            _parameters = parameters;
            int port = parameters is KnxIpTunnelingConnectorParameters tunnel && tunnel.PortNumber != 0 ? tunnel.PortNumber : 3671;
            _busEndPoint = new IPEndPoint(IPAddress.Loopback, port);
        }

        public event Action<GroupValueEventArgs> GroupValueReceived;

        public event Action<BusConnectionStatus> StateChanged;

        public bool IsConnected { get; private set; }

        /// <summary>
        /// The medium, as the stand-in names it.
        /// </summary>
        public string Type => _parameters.GetType().Name.Replace("ConnectorParameters", string.Empty) + " (stand-in, " + _busEndPoint + ")";

        public void Connect()
        {
            _udp = new UdpClient(new IPEndPoint(IPAddress.Loopback, 0));
            Send(ServiceConnect, 0, Priority.Low, 0, new byte[0]);
            IsConnected = true;
            _receiver = new Thread(Receive) { IsBackground = true, Name = "KNX stand-in bus" };
            _receiver.Start();
            StateChanged?.Invoke(BusConnectionStatus.Connected);
        }

        public void Disconnect()
        {
            if (!IsConnected) return;
            Send(ServiceDisconnect, 0, Priority.Low, 0, new byte[0]);
            IsConnected = false;
            _udp.Close();
            StateChanged?.Invoke(BusConnectionStatus.Closed);
        }

        public void WriteValue(GroupAddress address, GroupValue value, Priority priority)
        {
            if (!IsConnected) throw new InvalidOperationException("The bus is not connected.");
            Send(ServiceWrite, address.Address, priority, value.SizeInBit, value.Value);
        }

        /// <summary>
        /// Sends a read request; the answer, if the bus gives one, comes as GroupValueReceived.
        /// </summary>
        public void ReadValue(GroupAddress address, Priority priority, KnxDataType dataType)
        {
            if (!IsConnected) throw new InvalidOperationException("The bus is not connected.");
            Send(ServiceRead, address.Address, priority, 0, new byte[0]);
        }

        private void Send(byte service, ushort address, Priority priority, int sizeInBit, byte[] data)
        {
            byte[] datagram = new byte[5 + data.Length];
            datagram[0] = service;
            datagram[1] = (byte)(address >> 8);
            datagram[2] = (byte)address;
            datagram[3] = (byte)priority;
            datagram[4] = (byte)sizeInBit;
            Array.Copy(data, 0, datagram, 5, data.Length);
            _udp.Send(datagram, datagram.Length, _busEndPoint);
        }

        private void Receive()
        {
            while (IsConnected)
            {
                byte[] datagram;
                try
                {
                    IPEndPoint from = null;
                    datagram = _udp.Receive(ref from);
                }
                catch (Exception)
                {
                    // The socket was closed by Disconnect, or the bus port isn't there (yet).
                    if (!IsConnected) return;
                    Thread.Sleep(50);
                    continue;
                }
                if (datagram.Length < 5 || (datagram[0] != ServiceWrite && datagram[0] != ServiceResponse)) continue;

                byte[] data = new byte[datagram.Length - 5];
                Array.Copy(datagram, 5, data, 0, data.Length);
                var address = new GroupAddress((ushort)((datagram[1] << 8) | datagram[2]));
                GroupValueReceived?.Invoke(new GroupValueEventArgs(address, (Priority)datagram[3], new GroupValue(data, datagram[4])));
            }
        }
    }
}
