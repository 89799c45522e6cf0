/*
 * Adapts the Falcon GroupData interop object to IKnxConnection. Connect opens it and attaches six
 * handlers that turn each incoming indication or confirmation into a cEIBGrpMsg appended to
 * InPuffer. GroupDataWrite and GroupDataRead translate the application's Priority enum and send
 * through the opened object, throwing KnxException until Connect has stored it.
 * ShowConnectionManager's out values are the two strings Connect takes, and StateChanged reports
 * both opening and closing.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using EIBA.Interop.Falcon;
using static Interface_EIB_Connection.EIBObjects;
using InterfacesAndClasses2.Connection;
using Priority = EIBA.Interop.Falcon.Priority;

namespace Interface_EIB_Connection;

public class KnxInteropConnection : IKnxConnection
{
    private const string FalconConfigurationData = "<falcon-license-key>";
    /// <summary>
    /// Null before Connect and after Disconnect; the read and write methods check it and throw
    /// KnxException while it is null.
    /// </summary>
    private GroupData? _connection;
    private ArrayList _inBuffer;
    private ArrayList _outBuffer;
    
    public KnxInteropConnection()
    {
        InPuffer = [];
        OutPuffer = [];
    }

    public GroupData? GroupData => _connection;

    /// <summary>
    /// Any value outside the five named cases falls back to PriorityDefault instead of throwing.
    /// </summary>
    private static Priority PriorityEibOwnToPriorityEibInterop(EIBObjects.Priority o)
    {
        switch (o)
        {
            case EIBObjects.Priority.Alarm:
                return Priority.PriorityAlarm;
            case EIBObjects.Priority.High:
                return Priority.PriorityHigh;
            case EIBObjects.Priority.Low:
                return Priority.PriorityLow;
            case EIBObjects.Priority.System:
                return Priority.PrioritySystem;
            case EIBObjects.Priority.Default:
                return Priority.PriorityDefault;
            default:
                return Priority.PriorityDefault;
        }
    }

    /// <summary>
    /// Used when queuing incoming telegrams; unknown Falcon values map to Default.
    /// </summary>
    private static EIBObjects.Priority GetPriorityEibOwn(Priority o)
    {
        switch (o)
        {
            case Priority.PriorityAlarm:
                return EIBObjects.Priority.Alarm;
            case Priority.PriorityDefault:
                return EIBObjects.Priority.Default;
            case Priority.PriorityHigh:
                return EIBObjects.Priority.High;
            case Priority.PriorityLow:
                return EIBObjects.Priority.Low;
            case Priority.PrioritySystem:
                return EIBObjects.Priority.System;
            default:
                return EIBObjects.Priority.Default;
        }
    }

    /// <summary>
    /// Write indications from the bus are queued as WriteMsg; the other two indication handlers
    /// differ only in the message type.
    /// </summary>
    private void OnGroupDataReceived(int o, int q, Priority r, object s)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.WriteMsg, o, q, GetPriorityEibOwn(r), s));
    }

    private void OnGroupDataResponsReceived(int o, int q, Priority r, object s)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.ResponseMsg, o, q, GetPriorityEibOwn(r), s));
    }

    private void OnGroupDataRead(int o, int q, Priority r, object s)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.ReadMsg, o, q, GetPriorityEibOwn(r), s));
    }

    /// <summary>
    /// The bool argument s is not carried into the queued message, only the data object t; the two
    /// confirmation handlers below do the same.
    /// </summary>
    private void ReceivedTelegramEvent(int o, int q, Priority r, bool s, object t)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.ConfirmWriteMsg, o, q, GetPriorityEibOwn(r), t));
    }

    private void ConfirmResponseReceivedEvent(int o, int q, Priority r, bool s, object t)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.ConfirmResponse, o, q, GetPriorityEibOwn(r), t));
    }

    private void ConfirmReadReceivedEvent(int o, int q, Priority r, bool s, object t)
    {
        InPuffer.Add(new cEIBGrpMsg(nMsgType.ConfirmReadMsg, o, q, GetPriorityEibOwn(r), t));
    }

    /// <summary>
    /// Opens the Falcon connection given by the connection manager's guid and parameter string and
    /// queues every telegram and confirmation it reports.
    /// </summary>
    public void Connect(string connectionGid, string connectionParameter)
    {
        var groupData = new GroupData();
        // If Open throws, the exception leaves Connect before _connection is replaced or
        // StateChanged is raised.
        groupData.Open(connectionGid, connectionParameter);
        groupData.GroupDataIndicationWrite += OnGroupDataReceived;
        groupData.GroupDataIndicationRead += OnGroupDataRead;
        groupData.GroupDataIndicationResponse += OnGroupDataResponsReceived;
        groupData.GroupDataConfirmationWrite += ReceivedTelegramEvent;
        groupData.GroupDataConfirmationRead += ConfirmReadReceivedEvent;
        groupData.GroupDataConfirmationResponse += ConfirmResponseReceivedEvent;
        _connection = groupData;
        // DisplayText reads the Falcon runtime file version at this moment, so the connected event
        // carries that text.
        StateChanged?.Invoke(this, new ConnectionStateEventArgs(true, DisplayText));
    }

    public void Disconnect()
    {
        try
        {
            // Subscribers are notified before the field is cleared; if one throws, the catch
            // swallows it and _connection keeps its old value.
            StateChanged?.Invoke(this, new ConnectionStateEventArgs(false, "Interaction closed"));
            _connection = null;
        }
        catch
        {
            // Ignored
        }
    }

    public bool ShowConnectionManager(out string connectionGid, out string connectionParameter)
    {
        IConnectionManager connectionManager = new ConnectionManager();
        // The returned connection's guidEdi and Parameters become the strings Connect takes; the
        // method reports true whenever it completes.
        FalconConnection connection = connectionManager.GetConnection(string.Empty, 1);
        connectionGid = connection.guidEdi.ToString();
        connectionParameter = connection.Parameters;
        return true;
    }

    public void GroupDataWrite(cEIBGrpMsg grpMsg)
    {
        if (_connection == null)
        {
            throw new KnxException("Kein Group Data Object vorhanden.");
        }

        // Any DeviceWriteError other than its zero value becomes a KnxException whose message ends
        // with that error's text.
        DeviceWriteError result = _connection.Write(grpMsg.GroupAddress, PriorityEibOwnToPriorityEibInterop(grpMsg.Prio), grpMsg.RoutingCnt, grpMsg.LessThan7Bits, grpMsg.Data);
        if (result != 0)
        {
            throw new KnxException("Fehler beim Schreiben: " + result);
        }
    }

    public void GroupDataRead(ushort groupAddress, EIBObjects.Priority priority, int routingCount)
    {
        // Boxes the numeric address and forwards it to the object overload, so Falcon receives a
        // ushort; the string overload does the same with a text address.
        GroupDataRead((object)groupAddress, priority, routingCount);
    }

    public void GroupDataRead(string groupAddress, EIBObjects.Priority priority, int routingCount)
    {
        GroupDataRead((object)groupAddress, priority, routingCount);
    }

    public void GroupDataRead(object groupAddress, EIBObjects.Priority priority, int routingCount)
    {
        if (_connection == null)
        {
            throw new KnxException("Kein Group Data Object vorhanden.");
        }

        // Same error handling as GroupDataWrite: a nonzero result is thrown as KnxException.
        DeviceWriteError result = _connection.Read(groupAddress, PriorityEibOwnToPriorityEibInterop(priority), routingCount);
        if (result != 0)
        {
            throw new KnxException("Fehler beim Lesen: " + result);
        }
    }

    public ArrayList OutPuffer
    {
        get => _outBuffer;
        private set => _outBuffer = value;
    }
    /// <summary>
    /// Filled by the six Falcon event handlers; this class never removes entries, so they stay
    /// until something outside empties the list.
    /// </summary>
    public ArrayList InPuffer
    {
        get => _inBuffer;
        private set => _inBuffer = value;
    }
    public string DisplayText => "Interface: " + FalconVersion;

    public string FalconVersion
    {
        get
        {
            try
            {
                // Any exception while locating or reading the file is swallowed and, like a
                // missing file, yields the unknown-version text; a file without version info gives
                // "Falcon Version: " with nothing after it.
                var falconFile = KnxConnectionFactory.OldFalconRuntimeFilePath;
                if (File.Exists(falconFile))
                {
                    var fileVersionInfo = FileVersionInfo.GetVersionInfo(falconFile);
                    var fileVersion = fileVersionInfo.FileVersion;
                    return "Falcon Version: " + fileVersion;
                }
            }
            catch
            {
                // ignored
            }

            return "Falcon Version unbekannt";
        }
    }

    public event EventHandler<ConnectionStateEventArgs>? StateChanged;
}
