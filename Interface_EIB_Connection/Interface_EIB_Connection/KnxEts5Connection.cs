/*
 * Implements IKnxConnection on top of the Falcon SDK Bus. Connect must be called first: it turns a
 * connection-type GUID and a semicolon-separated key=value string into connector parameters, opens
 * the bus and attaches handlers. From then on, each received group value is wrapped in a
 * cEIBGrpMsg and appended to InPuffer, and bus state changes are raised again as StateChanged.
 * GroupDataWrite and GroupDataRead send telegrams, doing nothing while HasConnection is false, and
 * the ConvertPriority pair maps priorities in both directions.
 */
using System;
using System.Collections.Generic;
using Knx.Falcon.Sdk;
using Knx.Bus.Common;
using Knx.Bus.Common.Configuration;
using Knx.Bus.Common.Exceptions;
using System.Collections;
using InterfacesAndClasses2.Connection;
using System.Reflection;
using System.Diagnostics;
using InterfacesAndClasses2;


namespace Interface_EIB_Connection
{
    public class KnxEts5Connection : IKnxConnection
    {
        /// <summary>
        /// Null until Connect constructs it; HasConnection, the write and read methods and
        /// DisplayText all check or depend on it.
        /// </summary>
        Bus _bus;
        public event EventHandler<ConnectionStateEventArgs> StateChanged;

        public KnxEts5Connection()
        {
            // Both buffers exist from construction, so callers can read them before any
            // connection.
            InPuffer = new ArrayList();
            OutPuffer = new ArrayList();
        }

        public void Connect(String connectionGid, String connectionParameter)
        {
            ConnectorParameters param = null;
            
            // new Guid throws FormatException for a malformed string before any type is compared;
            // comparing parsed GUIDs makes the match ignore letter case and surrounding braces.
            if (new Guid(connectionGid).Equals(new Guid(KnxConstants.KNX_CONNECTION_GUID_IP)))
            {
                short port;
                // If PortNumber is missing or not a valid Int16, port stays 0 and is passed on as
                // port 0.
                Int16.TryParse(getKeyValue(connectionParameter, "PortNumber"), out port);
                String host = getKeyValue(connectionParameter, "HostNameOrAddress");
                // A missing key yields an empty string, which reads as false.
                Boolean useDefaultSettingsParser = getKeyValue(connectionParameter, "UseDefaultSettingsParser").ToLower().Equals("true");

                param = new KnxIpTunnelingConnectorParameters(host, (ushort)port, useDefaultSettingsParser);
            }
            else if (new Guid(connectionGid).Equals(new Guid(KnxConstants.KNX_CONNECTION_GUID_IP_ROUTING)))
            {
                string name = getKeyValue(connectionParameter, "Name");
                string multicastAddress = getKeyValue(connectionParameter, "MulticastAddress");
                String localAddress = null;

                // The local address stays null when no interface is found by this name.
                NetworkHelper.NetworkInterface localNic = NetworkHelper.GetNetworkInterface(name, true);
                if (localNic != null)
                {
                    localAddress = localNic.IPAddress;
                }

                KnxIpRoutingConnectorParameters parameters = new KnxIpRoutingConnectorParameters();
                ((ConnectorParameters)parameters).Name = name;
                parameters.MulticastAddress = multicastAddress;
                parameters.LocalAddress = localAddress;
                param = parameters;
            }
            else if (new Guid(connectionGid).Equals(new Guid(KnxConstants.KNX_CONNECTION_GUID_USB)))
            {
                String deviceId = getKeyValue(connectionParameter, "DeviceId");
                String hidPath = getKeyValue(connectionParameter, "HIDPath");

                UsbConnectorParameters parameters = new UsbConnectorParameters();
                parameters.DeviceId = deviceId;
                parameters.HidPath = new HidPath(hidPath);

                param = parameters;
            }
            else
            {
                // Any other GUID is rejected before a bus is created, so _bus keeps its previous
                // value.
                throw new KnxException("Specified connection type could not be recognized: " + connectionGid);
            }

            try
            {
                // If Connect throws, _bus still refers to the new, unconnected bus, so
                // HasConnection reports false and no handlers are attached.
                _bus = new Knx.Falcon.Sdk.Bus(param);
                _bus.Connect();
                _bus.GroupValueReceived += new Action<GroupValueEventArgs>(GroupValueReceived);
                _bus.StateChanged += new Action<BusConnectionStatus>(_bus_StateChanged);
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        private void _bus_StateChanged(BusConnectionStatus obj)
        {
            if(StateChanged != null)
            {
                // Reports the bus's current IsConnected value rather than one derived from obj;
                // obj appears only in the message text.
                StateChanged(this, new ConnectionStateEventArgs(_bus.IsConnected, "State changed to: " + obj));
            }
        }

        /// <summary>
        /// Default and any unknown value are sent as Low.
        /// </summary>
        private Knx.Bus.Common.Priority ConvertPriority(EIBObjects.Priority priority)
        {
            switch (priority)
            {
                case EIBObjects.Priority.Alarm: return Knx.Bus.Common.Priority.Alarm;
                case EIBObjects.Priority.High: return Knx.Bus.Common.Priority.High;
                case EIBObjects.Priority.Low: return Knx.Bus.Common.Priority.Low;
                case EIBObjects.Priority.System: return Knx.Bus.Common.Priority.System;
                default: return Knx.Bus.Common.Priority.Low;
            }
        }

        /// <summary>
        /// Unrecognised bus priorities come back as Default.
        /// </summary>
        private EIBObjects.Priority ConvertPriority(Knx.Bus.Common.Priority priority)
        {
            switch (priority)
            {
                case Knx.Bus.Common.Priority.Alarm: return EIBObjects.Priority.Alarm;
                case Knx.Bus.Common.Priority.High: return EIBObjects.Priority.High;
                case Knx.Bus.Common.Priority.Low: return EIBObjects.Priority.Low;
                case Knx.Bus.Common.Priority.System: return EIBObjects.Priority.System;
                default: return EIBObjects.Priority.Default;
            }
        }

        private void GroupValueReceived(GroupValueEventArgs eventArgs)
        {
            // Every incoming telegram is tagged Falcon5 with routing count 6, and LessThan7Bits
            // comes from the size. For example, a 4-bit value gives true and 4, while an 8-bit
            // value gives false and 8, which is the pair GroupDataWrite reads.
            EIBObjects.cEIBGrpMsg lMsg = new EIBObjects.cEIBGrpMsg(EIBObjects.nMsgType.Falcon5, eventArgs.Address.Address,6, ConvertPriority(eventArgs.TelegramPriority), eventArgs.Value.Value, eventArgs.Value.SizeInBit<7, eventArgs.Value.SizeInBit);
            // Messages build up here until a caller removes them; nothing in this class clears
            // InPuffer.
            InPuffer.Add(lMsg);
        }

        public void Disconnect()
        {
            try
            {
                // Any exception is swallowed, including the NullReferenceException raised when
                // Connect never created a bus.
                _bus.Disconnect();
            }
            catch { }
        }

        /// <summary>
        /// No connection manager dialog exists here; the method returns false with both outputs
        /// null.
        /// </summary>
        public Boolean ShowConnectionManager(out string connectionGid, out string connectionParameter)
        {
            connectionGid = null; connectionParameter = null;
            return false;
        }

        public Boolean HasConnection { get { return _bus != null && _bus.IsConnected; } }

        public void GroupDataWrite(EIBObjects.cEIBGrpMsg grpMsg)
        {
            if (!HasConnection) return;

            GroupAddress knxGroupAddress = new GroupAddress();
            // The packed address is converted through its "main/middle/sub" string, so 0x0A05 is
            // parsed as "1/2/5".
            GroupAddress.TryParse(grpMsg.GroupAddressAsString, out knxGroupAddress);

            Knx.Bus.Common.GroupValues.GroupValue knxValue;
            // Data must not be null, since GetType is called on it.
            Type t = grpMsg.Data.GetType();
            if (t.IsArray)
            {
                // Any array must be a byte array; its bytes are sent unchanged.
                knxValue = new Knx.Bus.Common.GroupValues.GroupValue((IEnumerable<byte>)grpMsg.Data);
            }
            else if(grpMsg.LessThan7Bits)
            {
                // Small sizes map to the SDK's own types: 1 bit becomes a bool (Data 1 gives
                // true), and 2, 4 and 6 bits become TwoBit, FourBit and SixBit; other sizes below
                // 7 fall back to a byte.
                if(grpMsg.SizeInBit == 1)
                {
                    knxValue = new Knx.Bus.Common.GroupValues.GroupValue(Convert.ToBoolean(grpMsg.Data));
                }
                else if(grpMsg.SizeInBit == 2)
                {
                    knxValue = new Knx.Bus.Common.GroupValues.GroupValue(new Knx.Bus.Common.GroupValues.TwoBit(Convert.ToByte(grpMsg.Data)));
                }
                else if (grpMsg.SizeInBit == 4)
                {
                    knxValue = new Knx.Bus.Common.GroupValues.GroupValue(new Knx.Bus.Common.GroupValues.FourBit(Convert.ToByte(grpMsg.Data)));
                }
                else if (grpMsg.SizeInBit == 6)
                {
                    knxValue = new Knx.Bus.Common.GroupValues.GroupValue(new Knx.Bus.Common.GroupValues.SixBit(Convert.ToByte(grpMsg.Data)));
                }
                else
                {
                    knxValue = new Knx.Bus.Common.GroupValues.GroupValue(Convert.ToByte(grpMsg.Data));
                }
            }
            else
            {
                // Everything else is sent as a single byte; Convert.ToByte throws
                // OverflowException for numbers above 255 or below 0.
                knxValue = new Knx.Bus.Common.GroupValues.GroupValue(Convert.ToByte(grpMsg.Data));
            }
            
            try
            {
                _bus.WriteValue(knxGroupAddress, knxValue, ConvertPriority(grpMsg.Prio));
            }
            catch (NoResponseReceivedException noResponse)
            {
                throw new KnxNoResponseReceivedException(noResponse.Message, noResponse);
            }
        }

        public void GroupDataRead(String groupAddress, EIBObjects.Priority priority, int routingCount)
        {
            if (!HasConnection) return;

            // Requests the value with data type Byte1 whatever the object's real size; this
            // overload relies on GroupAddress parsing the address text.
            _bus.ReadValue(new GroupAddress(groupAddress), ConvertPriority(priority), KnxDataType.Byte1);
        }

        public void GroupDataRead(UInt16 groupAddress, EIBObjects.Priority priority, int routingCount)
        {
            if (!HasConnection) return;

            // Same request, with the address given as a packed 16-bit value.
            _bus.ReadValue(new GroupAddress(groupAddress), ConvertPriority(priority), KnxDataType.Byte1);
        }

        public ArrayList OutPuffer { get; private set; }
        public ArrayList InPuffer { get; private set; }

        public String DisplayText
        {
            get
            {
                string text = "Falcon API " + FalconVersion;
                if (_bus != null)
                {
                    text += ", Medium: " + _bus.Type;
                }
                return text;
            }
        }

        public String FalconVersion
        {
            get
            {
                try
                {
                    // Uses the file version of the assembly that defines Bus; any failure while
                    // reading it yields the fallback text.
                    Assembly bus = Assembly.GetAssembly(typeof(Knx.Falcon.Sdk.Bus));
                    FileVersionInfo info = FileVersionInfo.GetVersionInfo(bus.Location);
                    string version = info.FileVersion;
                    return "v" + version;
                }
                catch
                {
                    return "<unknown version>";
                }
            }
        }


        /// <summary>
        /// Returns the value of the first ';'-separated entry that starts with key, ignoring case,
        /// with surrounding spaces and single quotes removed. A missing key, or a first match
        /// without '=', gives an empty string.
        /// </summary>
        private String getKeyValue(String connectionParameters, String key)
        {
            String result = String.Empty;
            // Only the ends of the whole string are trimmed, so an entry with a space after ';'
            // never matches.
            String withoutSpaces = connectionParameters.Trim();
            foreach(String keyValue in withoutSpaces.Split(';'))
            {
                // This is a prefix test, so key "Name" would also match an entry such as
                // "NameX=...", and the first such entry wins.
                if(keyValue.ToLower().StartsWith(key.ToLower()))
                {
                    if(keyValue.IndexOf('=') == -1)
                    {
                        break;
                    }
                    // Example: the entry "PortNumber = '3671'" gives " '3671'", which becomes
                    // "3671" once spaces and quotes are trimmed.
                    result = keyValue.Substring(keyValue.IndexOf('=') + 1); 
                    result = result.Trim().Trim('\'');
                    break;
                }
            }
            return result;
        }
    }
}
