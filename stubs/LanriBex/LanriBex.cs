// Stands for the LanriBex phone SMS adapter (COM), which can't be had here. It holds the members
// eHomeServer's Nokia gateway (192) uses, under the interop's names, and keeps the "phone" on
// 127.0.0.1 as one short message per TCP connection: the phone number on the first line, the text
// after it (UTF-8).
// - EnableNotifications listens on 127.0.0.1, port setting LanriBex_ReceivePort (default 5075);
//   each message sent in there is raised as MessageReceived, on the thread that enabled the
//   notifications (the UI thread), as a delivered message.
// - SendSMS sends the submitted message to 127.0.0.1, port setting LanriBex_SendPort (default
//   5076); nothing listening there makes it throw, as the phone's errors do.
// Settings are appSettings keys, else environment variables of the same name. No message memory is
// kept; the phone has no service-centre address.
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace LanriBex
{
    public enum ShortMessageMemory
    {
        SHORTMESSAGE_MEMORY_DEFAULT,
        SHORTMESSAGE_MEMORY_SIM,
        SHORTMESSAGE_MEMORY_ME
    }

    public enum ShortMessageRouteType
    {
        SHORTMESSAGE_ROUTE_TYPE_ANY,
        SHORTMESSAGE_ROUTE_TYPE_CSD,
        SHORTMESSAGE_ROUTE_TYPE_GPRS
    }

    public enum ShortMessageType
    {
        SHORTMESSAGE_TYPE_GSM_DELIVER,
        SHORTMESSAGE_TYPE_GSM_STATUS_REPORT,
        SHORTMESSAGE_TYPE_GSM_SUBMIT
    }

    public enum ParametersType
    {
        PARAMETERS_TYPE_GSM = 0,
        PARAMETERS_TYPE_TDMA = 1
    }

    public delegate void IShortMsgNotify_MessageReceivedEventHandler(ShortMessageMemory SMSMemory, byte FolderID, short Location, ShortMessageItem pIShortMessageItem);

    public interface IMessage
    {
        void SendSMS(ShortMessageRouteType SMSRouteType, object pIShortMessageItem);

        void EnableNotifications();
    }

    public interface IShortMsgNotify_Event
    {
        event IShortMsgNotify_MessageReceivedEventHandler MessageReceived;
    }

    public interface IMemory
    {
        void DeleteSMS(ShortMessageMemory SMSMemory, byte FolderID, short SMSIndex);

        object GetParameters(ParametersType ParameterType, byte Location);
    }

    public interface ShortMsgAdapter : IMessage, IShortMsgNotify_Event
    {
    }

    public interface IGSMParameters
    {
        string ServiceCenterAddress { get; set; }
    }

    /// <summary>
    /// A message to send (ShortMessageItem of type SHORTMESSAGE_TYPE_GSM_SUBMIT).
    /// </summary>
    public interface IGSMSubmit
    {
        string Message { get; set; }

        string DestinationAddress { get; set; }

        string ServiceCenterAddress { get; set; }

        byte ProtocolID { get; set; }

        byte DataCodingScheme { get; set; }

        byte ValidityPeriodRelative { get; set; }

        byte MessageReference { get; set; }
    }

    /// <summary>
    /// A received message (ShortMessageItem of type SHORTMESSAGE_TYPE_GSM_DELIVER).
    /// </summary>
    public interface IGSMDeliver
    {
        string Message { get; set; }

        string OriginatorAddress { get; set; }
    }

    /// <summary>
    /// A short message; TypeProperties holds its IGSMSubmit or IGSMDeliver side, after its Type.
    /// </summary>
    public class ShortMessageItem
    {
        private ShortMessageType type;

        public ShortMessageItem()
        {
            Type = ShortMessageType.SHORTMESSAGE_TYPE_GSM_DELIVER;
        }

        public ShortMessageType Type
        {
            get
            {
                return type;
            }
            set
            {
                type = value;
                TypeProperties = value == ShortMessageType.SHORTMESSAGE_TYPE_GSM_SUBMIT ? (object)new GsmSubmit() : new GsmDeliver();
            }
        }

        public object TypeProperties { get; private set; }

        private sealed class GsmSubmit : IGSMSubmit
        {
            public string Message { get; set; }
            public string DestinationAddress { get; set; }
            public string ServiceCenterAddress { get; set; }
            public byte ProtocolID { get; set; }
            public byte DataCodingScheme { get; set; }
            public byte ValidityPeriodRelative { get; set; }
            public byte MessageReference { get; set; }
        }

        private sealed class GsmDeliver : IGSMDeliver
        {
            public string Message { get; set; }
            public string OriginatorAddress { get; set; }
        }
    }

    public class ShortMsgParametersItemClass : IGSMParameters
    {
        public string ServiceCenterAddress { get; set; } = "";
    }

    public class ShortMsgAdapterClass : ShortMsgAdapter, IMemory
    {
        private readonly object sync = new object();
        private TcpListener listener;
        private SynchronizationContext context;
        private byte messageReference;
        private short location;

        public event IShortMsgNotify_MessageReceivedEventHandler MessageReceived;

        /// <summary>
        /// Sends the message (an IGSMSubmit, or a ShortMessageItem holding one) to the loopback
        /// phone and gives it the next message reference.
        /// </summary>
        public virtual void SendSMS(ShortMessageRouteType SMSRouteType, object pIShortMessageItem)
        {
            var item = pIShortMessageItem as ShortMessageItem;
            var submit = (IGSMSubmit)(item != null ? item.TypeProperties : pIShortMessageItem);
            using (var client = new TcpClient())
            {
                client.Connect(IPAddress.Loopback, Setting("LanriBex_SendPort", 5076));
                using (var writer = new StreamWriter(client.GetStream(), new UTF8Encoding(false)))
                {
                    writer.Write(submit.DestinationAddress + "\r\n" + submit.Message);
                }
            }
            lock (sync)
            {
                submit.MessageReference = ++messageReference;
            }
        }

        /// <summary>
        /// Starts taking messages in on the loopback port; calling it again changes nothing.
        /// </summary>
        public virtual void EnableNotifications()
        {
            lock (sync)
            {
                if (SynchronizationContext.Current != null)
                {
                    context = SynchronizationContext.Current;
                }
                if (listener != null)
                {
                    return;
                }
                listener = new TcpListener(IPAddress.Loopback, Setting("LanriBex_ReceivePort", 5075));
                listener.Start();
                var thread = new Thread(Receive) { IsBackground = true, Name = "LanriBex stand-in receiver" };
                thread.Start(listener);
            }
        }

        public virtual object GetParameters(ParametersType ParameterType, byte Location)
        {
            return new ShortMsgParametersItemClass();
        }

        /// <summary>
        /// Messages are not kept, so there is nothing to delete.
        /// </summary>
        public virtual void DeleteSMS(ShortMessageMemory SMSMemory, byte FolderID, short SMSIndex)
        {
        }

        private void Receive(object state)
        {
            var server = (TcpListener)state;
            while (true)
            {
                string text;
                try
                {
                    using (var client = server.AcceptTcpClient())
                    using (var reader = new StreamReader(client.GetStream(), Encoding.UTF8))
                    {
                        text = reader.ReadToEnd();
                    }
                }
                catch (Exception ex) when (ex is SocketException || ex is ObjectDisposedException || ex is InvalidOperationException)
                {
                    return;
                }
                catch (IOException)
                {
                    continue;
                }
                var newline = text.IndexOf('\n');
                var item = new ShortMessageItem();
                var deliver = (IGSMDeliver)item.TypeProperties;
                deliver.OriginatorAddress = (newline < 0 ? text : text.Substring(0, newline)).Trim();
                deliver.Message = newline < 0 ? "" : text.Substring(newline + 1);
                short index;
                lock (sync)
                {
                    index = ++location;
                }
                SendOrPostCallback raise = _ => MessageReceived?.Invoke(ShortMessageMemory.SHORTMESSAGE_MEMORY_ME, 0, index, item);
                if (context != null)
                {
                    context.Post(raise, null);
                }
                else
                {
                    raise(null);
                }
            }
        }

        private static int Setting(string key, int fallback)
        {
            var text = ConfigurationManager.AppSettings[key] ?? Environment.GetEnvironmentVariable(key);
            int value;
            return int.TryParse(text, out value) ? value : fallback;
        }
    }
}
