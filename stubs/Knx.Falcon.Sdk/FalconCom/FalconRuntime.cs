// Stands for the KNX Falcon COM runtime's GroupData and ConnectionManager classes (the old
// "Falcon 5" runtime behind KnxInteropConnection), which can't be had here: Windows COM classes.
// Like a machine where the runtime isn't installed, creating either one fails with "class not
// registered". Only the members KnxInteropConnection calls.
//
// Not built in Knx.Falcon.Sdk.csproj: these members take the embedded Falcon types that
// Interface_EIB_Connection declares itself (EIBA/Interop/Falcon), so 216's project compiles
// this file along with its own.
using System.Runtime.InteropServices;

namespace EIBA.Interop.Falcon
{
    public class GroupData
    {
        private const int ClassNotRegistered = unchecked((int)0x80040154);

        public GroupData()
        {
            throw new COMException("The KNX Falcon runtime is not installed (GroupData).", ClassNotRegistered);
        }

        public event IClientGroupDataEvent_GroupDataIndicationWriteEventHandler GroupDataIndicationWrite;
        public event IClientGroupDataEvent_GroupDataIndicationReadEventHandler GroupDataIndicationRead;
        public event IClientGroupDataEvent_GroupDataIndicationResponseEventHandler GroupDataIndicationResponse;
        public event IClientGroupDataEvent_GroupDataConfirmationWriteEventHandler GroupDataConfirmationWrite;
        public event IClientGroupDataEvent_GroupDataConfirmationReadEventHandler GroupDataConfirmationRead;
        public event IClientGroupDataEvent_GroupDataConfirmationResponseEventHandler GroupDataConfirmationResponse;

        /// <summary>
        /// Opens the connection a connection manager chose (its EDI guid and parameter string).
        /// </summary>
        public void Open(string connectionGid, string connectionParameter)
        {
        }

        public DeviceWriteError Write(int groupAddress, Priority priority, int routingCount, bool lessThan7Bits, object data)
        {
            return DeviceWriteError.DeviceWriteErrorDriverNotOpen;
        }

        public DeviceWriteError Read(object groupAddress, Priority priority, int routingCount)
        {
            return DeviceWriteError.DeviceWriteErrorDriverNotOpen;
        }
    }

    public class ConnectionManager : IConnectionManager
    {
        public ConnectionManager()
        {
            throw new COMException("The KNX Falcon runtime is not installed (ConnectionManager).", unchecked((int)0x80040154));
        }

        public FalconConnection GetConnection(string pszPreSelection, int bAllowEditing)
        {
            return default(FalconConnection);
        }
    }
}
