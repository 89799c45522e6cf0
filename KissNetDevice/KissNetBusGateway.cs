using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using HouseBaseData;
using HouseBaseData.Log;
using KissNetData;
using KissNetData.Answer;

namespace KissNetDevice
{
    /// <summary>
    /// Runs one KissNet gateway: the interface folder &lt;root&gt;/Interface/&lt;name&gt;, whose
    /// IpAddress and Port name the KissNet device it talks to over TCP, and whose DeviceAddress (if
    /// any) limits it to that device's actors and sensors. Telegrams are text lines ending in CR
    /// (KissNetData). Each Poll hands the telegrams received to the interface and sends its answers
    /// and the changes found in the data root. Events go to the interface's event log.
    /// The process's data root (HouseBaseData.GlobalParameters.HouseBaseRoot) must be this root,
    /// as the manager sets it: HouseBaseData marks a written device node (LastWrite.txt) only
    /// under it, and the cloud interface finds node changes by that mark.
    /// </summary>
    public class KissNetBusGateway : ILog
    {
        private readonly ConcurrentQueue<string> _received = new ConcurrentQueue<string>();
        private readonly Dictionary<string, KissNetTelegram> _lastSent = new Dictionary<string, KissNetTelegram>(StringComparer.CurrentCultureIgnoreCase);
        private TcpClient _client;
        private NetworkStream _stream;

        public KissNetBusGateway(string houseBaseRootPath, string interfaceName)
        {
            var folder = new HBNode(Path.Combine(houseBaseRootPath, "Interface", interfaceName));
            Interface = new KissNetCloudInterface(houseBaseRootPath, interfaceName, folder.ReadText("DeviceAddress"), this);
        }

        public KissNetCloudInterface Interface { get; }

        public void Start()
        {
            _client = new TcpClient();
            _client.Connect(Interface.IpAddress, Interface.ReadIntegerText("Port", 0));
            _stream = _client.GetStream();
            new Thread(Receive) { IsBackground = true, Name = "KissNet " + Interface.EntryName }.Start();
            LogAction("[INFO] Connected: " + Interface.IpAddress + ":" + Interface.ReadIntegerText("Port", 0));
        }

        public void Stop()
        {
            _client?.Close();
        }

        public void Poll()
        {
            while (_received.TryDequeue(out string line))
            {
                KissNetTelegram telegram;
                try
                {
                    telegram = KissNetFactory.CreateTelegram(line);
                }
                catch (FormatException e)
                {
                    LogAction("[ERR] No KissNet telegram: " + line + " (" + e.Message + ")");
                    continue;
                }

                var answers = new KissNetTelegrams();
                if (telegram is KissNetAnswerError error)
                {
                    // An error answer is taken as the answer to the last telegram sent to that
                    // device. Telegrams go out one by one here, so there is no sub-queue to drop.
                    if (_lastSent.TryGetValue(error.AddressFrom, out KissNetTelegram sent))
                        Interface.ProcessErrors(error, sent, out bool deleteSubQueue);
                    else
                        LogAction("[ERR] Error answer without a telegram sent: " + line);
                }
                else
                {
                    Interface.ProcessTelegram(telegram, answers);
                }
                Send(answers);
            }

            Send(Interface.CheckForChanges());
        }

        private void Send(KissNetTelegrams telegrams)
        {
            foreach (KissNetTelegram telegram in telegrams)
            {
                byte[] bytes = Encoding.UTF8.GetBytes(telegram.DataWithoutCr + "\r");
                _stream.Write(bytes, 0, bytes.Length);
                _lastSent[telegram.AddressTo] = telegram;
            }
        }

        /// <summary>
        /// Collects the lines the device sends until the connection closes.
        /// </summary>
        private void Receive()
        {
            var line = new StringBuilder();
            var decoder = Encoding.UTF8.GetDecoder();
            var bytes = new byte[4096];
            var chars = new char[4096];
            try
            {
                int count;
                while ((count = _stream.Read(bytes, 0, bytes.Length)) > 0)
                {
                    int charCount = decoder.GetChars(bytes, 0, count, chars, 0);
                    for (int i = 0; i < charCount; i++)
                    {
                        if (chars[i] == '\r')
                        {
                            _received.Enqueue(line.ToString());
                            line.Clear();
                        }
                        else
                        {
                            line.Append(chars[i]);
                        }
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
