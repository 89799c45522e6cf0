using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Threading;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using HouseBaseData.Log;

namespace GarsaVex
{
    /// <summary>
    /// Runs one GalraTor gateway: the interface folder &lt;root&gt;/Interface/&lt;name&gt; (named after
    /// the controller's device address), whose IpAddress and Port name the Oblerio controller it
    /// talks to over TCP. Each Poll hands the telegrams the controller sent to the interface and
    /// sends the changes found in the data root. Events go to the interface's event log.
    /// The process's data root (HouseBaseData.GlobalParameters.HouseBaseRoot) must be this root,
    /// as the manager sets it: HouseBaseData marks a written device node (LastWrite.txt) only
    /// under it, and the gateway finds node changes by that mark.
    /// </summary>
    public class GalraTorGateway : ILog
    {
        private readonly ConcurrentQueue<byte[]> _received = new ConcurrentQueue<byte[]>();
        private TcpClient _client;
        private NetworkStream _stream;

        public GalraTorGateway(string houseBaseRootPath, string interfaceName)
        {
            Interface = new GalraTorInterface(houseBaseRootPath, interfaceName, this);
        }

        public GalraTorInterface Interface { get; }

        public void Start()
        {
            _client = new TcpClient();
            _client.Connect(Interface.IpAddress, Interface.ReadIntegerText("Port", 0));
            _stream = _client.GetStream();
            new Thread(Receive) { IsBackground = true, Name = "GalraTor " + Interface.EntryName }.Start();
            LogAction("[INFO] Connected: " + Interface.IpAddress + ":" + Interface.ReadIntegerText("Port", 0));
        }

        public void Stop()
        {
            _client?.Close();
        }

        public void Poll()
        {
            while (_received.TryDequeue(out byte[] telegram))
                Interface.ProcessTelegram(telegram);

            foreach (OblerioData data in Interface.CheckForChanges())
            {
                byte[] bytes = data.ToByteArray();
                _stream.Write(bytes, 0, bytes.Length);
            }
        }

        /// <summary>
        /// Cuts the byte stream into telegrams (sync bytes, then the length at offset 3, which
        /// counts the whole telegram) until the connection closes. Bytes before a sync pair are
        /// dropped.
        /// </summary>
        private void Receive()
        {
            var buffer = new List<byte>();
            var bytes = new byte[4096];
            try
            {
                int count;
                while ((count = _stream.Read(bytes, 0, bytes.Length)) > 0)
                {
                    for (int i = 0; i < count; i++)
                        buffer.Add(bytes[i]);
                    while (buffer.Count >= 5)
                    {
                        if (buffer[0] != OblerioTcpData.SYNC_BYTE0 || buffer[1] != OblerioTcpData.SYNC_BYTE1)
                        {
                            buffer.RemoveAt(0);
                            continue;
                        }
                        int length = buffer[3] | buffer[4] << 8;
                        if (length < 5)
                        {
                            buffer.RemoveAt(0);
                            continue;
                        }
                        if (buffer.Count < length) break;
                        _received.Enqueue(buffer.GetRange(0, length).ToArray());
                        buffer.RemoveRange(0, length);
                    }
                }
            }
            catch (Exception e) when (e is IOException || e is ObjectDisposedException)
            {
            }
        }

        public void LogAction(string logText)
        {
            Interface.WriteEventLog(logText);
        }
    }
}
