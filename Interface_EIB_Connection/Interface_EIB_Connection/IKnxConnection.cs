/*
 * Defines the contract for a KNX bus connection: connect by a connection GUID and a parameter
 * string, which ShowConnectionManager can supply through its out values, then disconnect, send
 * group writes and issue group reads. It also exposes untyped inbound and outbound buffers and a
 * StateChanged event.
 */
using System;
using System.Collections;
using System.Net.Mime;

using EIBA.Interop.Falcon;
using Knx.Falcon.Sdk;
using Knx.Bus.Common;
using Knx.Bus.Common.Configuration;

using static Interface_EIB_Connection.EIBObjects;

namespace Interface_EIB_Connection
{
    public interface IKnxConnection
    {
        void Connect(string connectionGid, string connectionParameter);
        void Disconnect();
        bool ShowConnectionManager(out string connectionGid, out string connectionParameter);
        void GroupDataWrite(cEIBGrpMsg grpMsg);
        void GroupDataRead(UInt16 groupAddress, EIBObjects.Priority priority, int routingCount);
        /// <summary>
        /// Overload that takes the group address as text instead of a 16-bit value.
        /// </summary>
        void GroupDataRead(string groupAddress, EIBObjects.Priority priority, int routingCount);
        ArrayList OutPuffer { get; }
        ArrayList InPuffer { get; }
        string FalconVersion { get; }
        string DisplayText { get; }
        event EventHandler<InterfacesAndClasses2.Connection.ConnectionStateEventArgs> StateChanged;
    }
}
