using System;
using System.Collections.Generic;
using EibDevice.Address;
using EibDevice.Helper;
using HouseBaseData.Log;
using Interface_EIB_Connection;

namespace EibDevice
{
    /// <summary>
    /// Runs one KNX/EIB gateway: the interface folder &lt;root&gt;/Interface/&lt;name&gt; with the bus
    /// connection stored there (ConnectionGID, ConnectionParameter, as the site's interface page
    /// writes them). Each Poll hands the telegrams the bus sent to the interface's devices and sends
    /// the changes found in the data root to the bus. Events go to the interface's event log.
    /// </summary>
    public class EibBusGateway : ILog
    {
        public EibBusGateway(string houseBaseRootPath, string interfaceName, IKnxConnection connection = null)
        {
            Interface = new EibInterface(houseBaseRootPath, interfaceName, string.Empty, this);
            Connection = connection ?? KnxConnectionFactory.CreateConnection(Interface.HouseBasePath);
        }

        public EibInterface Interface { get; }

        public IKnxConnection Connection { get; }

        public void Start()
        {
            Connection.Connect(Interface.ReadText("ConnectionGID"), Interface.ReadText("ConnectionParameter"));
            LogAction("[INFO] Connected: " + Connection.DisplayText);
        }

        public void Stop()
        {
            Connection.Disconnect();
        }

        public void Poll()
        {
            object[] received;
            lock (Connection.InPuffer.SyncRoot)
            {
                received = Connection.InPuffer.ToArray();
                Connection.InPuffer.RemoveRange(0, received.Length);
            }
            foreach (EIBObjects.cEIBGrpMsg msg in received)
            {
                if (msg.MsgType == EIBObjects.nMsgType.WriteMsg || msg.MsgType == EIBObjects.nMsgType.ResponseMsg || msg.MsgType == EIBObjects.nMsgType.Falcon5)
                    Interface.ProcessTelegram(ToEibData(msg));
            }

            foreach (EibData eibData in Interface.CheckForChanges())
            {
                ushort groupAddress = (ushort)((EibGroupAddress)eibData.EibAddressTo).ToInt();
                if (eibData.DataType == EibData.eDataType.GroupValueRead)
                    Connection.GroupDataRead(groupAddress, EIBObjects.Priority.Low, 6);
                else
                    Connection.GroupDataWrite(ToGrpMsg(groupAddress, eibData));
            }
        }

        /// <summary>
        /// Values below 7 bits come as one byte (or a bool) and count as binary; longer ones as bytes.
        /// </summary>
        public static EibData ToEibData(EIBObjects.cEIBGrpMsg msg)
        {
            byte[] bytes;
            if (msg.Data is byte[] array)
                bytes = array;
            else if (msg.Data is bool flag)
                bytes = new[] { (byte)(flag ? 1 : 0) };
            else
                bytes = new[] { Convert.ToByte(msg.Data) };
            return new EibData
            {
                EibAddressTo = new EibGroupAddress(msg.GroupAddress),
                DataType = EibData.eDataType.GroupValueWrite,
                DataBytes = bytes,
                IsBinary = msg.LessThan7Bits
            };
        }

        /// <summary>
        /// A binary value goes out as one bit, anything else as its bytes.
        /// </summary>
        public static EIBObjects.cEIBGrpMsg ToGrpMsg(ushort groupAddress, EibData eibData)
        {
            if (eibData.IsBinary)
                return new EIBObjects.cEIBGrpMsg(EIBObjects.nMsgType.WriteMsg, groupAddress, 6, EIBObjects.Priority.Low, eibData.DataBytes[0], true, 1);
            return new EIBObjects.cEIBGrpMsg(EIBObjects.nMsgType.WriteMsg, groupAddress, 6, EIBObjects.Priority.Low, eibData.DataBytes);
        }

        public void LogAction(string logText)
        {
            Interface.WriteEventLog(logText);
        }
    }
}
