/*
 * Implements IKnxConnection without any connection: connecting, disconnecting, reading and writing
 * return at once without error, StateChanged is never raised, and ShowConnectionManager returns
 * false with null guid and parameter. Each read of InPuffer or OutPuffer builds a new empty list,
 * so items added to one are lost.
 */
using System;
using System.Collections;
using static Interface_EIB_Connection.EIBObjects;
using InterfacesAndClasses2.Connection;

namespace Interface_EIB_Connection;

public class NoConnection : IKnxConnection
{
    public event EventHandler<ConnectionStateEventArgs>? StateChanged;

    public void Connect(string connectionGid, string connectionParameter)
    {
    }

    public void Disconnect()
    {
    }

    public bool ShowConnectionManager(out string connectionGid, out string connectionParameter)
    {
        connectionGid = null;
        connectionParameter = null;
        return false;
    }

    public void GroupDataWrite(cEIBGrpMsg grpMsg)
    {
    }

    public void GroupDataRead(ushort groupAddress, EIBObjects.Priority priority, int routingCount)
    {
    }

    public void GroupDataRead(string groupAddress, EIBObjects.Priority priority, int routingCount)
    {
    }

    public ArrayList OutPuffer => [];

    public ArrayList InPuffer => [];

    /// <summary>
    /// Never assigned in this class, so FalconVersion and DisplayText both stay null.
    /// </summary>
    public string FalconVersion { get; private set; }

    public string DisplayText { get; private set; }
}
