/*
 * Declares the managed view of a COM short-message component: enums whose integer values cross the
 * COM boundary as plain numbers, a creatable adapter class whose extern methods the runtime
 * forwards to the COM object, and a creatable parameters item class. Callers create
 * ShortMsgAdapterClass and name a message slot by memory, folder byte and short location. Message
 * and parameter items pass as raw IUnknown pointers or VARIANTs. Events from the IShortMsgNotify
 * source interface surface as .NET events through IShortMsgNotify_Event.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace LanriBex
{


    /// <summary>
    /// Members take implicit values 0 through 7 in declaration order; the component receives only
    /// these integers, so reordering or inserting a member changes the status it sees.
    /// </summary>
    [Guid("2248326b-40c8-4559-88f1-e66545f6b941")]
    public enum ShortMessageLocationStatus
    {
        SHORTMESSAGE_LOCATION_STATUS_NOT_USED,
        SHORTMESSAGE_LOCATION_STATUS_NOT_READ,
        SHORTMESSAGE_LOCATION_STATUS_READ,
        SHORTMESSAGE_LOCATION_STATUS_DELIVERED,
        SHORTMESSAGE_LOCATION_STATUS_NOT_SENT,
        SHORTMESSAGE_LOCATION_STATUS_SENT,
        SHORTMESSAGE_LOCATION_STATUS_SUBMIT,
        SHORTMESSAGE_LOCATION_STATUS_USED
    }

    /// <summary>
    /// DEFAULT is 0, SIM 1, ME 2; this value picks the store in the read, save, delete, move,
    /// rename, title and status calls of the adapter.
    /// </summary>
    [Guid("07687368-3872-11d4-aa90-0004ac969b31")]
    public enum ShortMessageMemory
    {
        SHORTMESSAGE_MEMORY_DEFAULT,
        SHORTMESSAGE_MEMORY_SIM,
        SHORTMESSAGE_MEMORY_ME
    }

    /// <summary>
    /// GSM is 0 and TDMA 1; the adapter reports one of these through GetMsgCapability.
    /// </summary>
    [Guid("c0a7a8e1-bb09-11d4-93f9-0004ac969b31")]
    public enum ShortMessageNetwork
    {
        SHORTMESSAGE_GSM,
        SHORTMESSAGE_TDMA
    }

    /// <summary>
    /// ANY 0, CSD 1, GPRS 2; passed as the first argument of SendSMS.
    /// </summary>
    [Guid("bcd208e5-c5e2-470b-afb0-6f6a9afdd3c3")]
    public enum ShortMessageRouteType
    {
        SHORTMESSAGE_ROUTE_TYPE_ANY,
        SHORTMESSAGE_ROUTE_TYPE_CSD,
        SHORTMESSAGE_ROUTE_TYPE_GPRS
    }

    /// <summary>
    /// SMS 0, GMS 1; ReadMemory takes this as its first argument.
    /// </summary>
    [Guid("3b142728-f442-4e14-886d-3af8b7b0fd89")]
    public enum ShortMessageServiceType
    {
        SHORTMESSAGE_SERVICE_TYPE_SMS,
        SHORTMESSAGE_SERVICE_TYPE_GMS
    }

    /// <summary>
    /// Values run 0 to 5 and are filled in by ReadSMSTitle.
    /// </summary>
    [Guid("07687369-3872-11d4-aa90-0004ac969b31")]
    public enum ShortMessageStatus
    {
        SHORTMESSAGE_STATUS_NOT_SENT,
        SHORTMESSAGE_STATUS_SENT,
        SHORTMESSAGE_STATUS_DELIVERED,
        SHORTMESSAGE_STATUS_READ,
        SHORTMESSAGE_STATUS_NOT_READ,
        SHORTMESSAGE_STATUS_NOT_PRESENT
    }

    /// <summary>
    /// Numbering restarts at each explicit value: GSM_DELIVER 0 to GSM_COMMAND 3, then GSM_GMS 6,
    /// then TDMA_DELIVER 0x20 = 32, SUBMIT 33, DELIVERY_ACK 34, MANUAL_ACK 35, COMMON_TYPE 36,
    /// TDMA_GMS 37, so values 4, 5 and 7 to 31 are unnamed.
    /// </summary>
    [Guid("0768736a-3872-11d4-aa90-0004ac969b31")]
    public enum ShortMessageType
    {
        SHORTMESSAGE_TYPE_GSM_DELIVER,
        SHORTMESSAGE_TYPE_GSM_STATUS_REPORT,
        SHORTMESSAGE_TYPE_GSM_SUBMIT,
        SHORTMESSAGE_TYPE_GSM_COMMAND,
        SHORTMESSAGE_TYPE_GSM_GMS = 6,
        SHORTMESSAGE_TYPE_TDMA_DELIVER = 0x20,
        SHORTMESSAGE_TYPE_TDMA_SUBMIT,
        SHORTMESSAGE_TYPE_TDMA_DELIVERY_ACK,
        SHORTMESSAGE_TYPE_TDMA_MANUAL_ACK,
        SHORTMESSAGE_TYPE_TDMA_COMMON_TYPE,
        SHORTMESSAGE_TYPE_TDMA_GMS
    }

    [ComImport, Guid("b422b592-af13-11d4-93f9-0004ac969b31"), ComSourceInterfaces(typeof(IShortMsgNotify)), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public partial class ShortMsgAdapterClass : IMessage, ShortMsgAdapter, IShortMsgNotify_Event, IMemory, IFolder
    {
        /// <summary>
        /// The item goes as a bare IUnknown, so any object compiles here and only the component
        /// decides whether it is usable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SendSMS([In] ShortMessageRouteType SMSRouteType, [In, MarshalAs(UnmanagedType.IUnknown)] object pIShortMessageItem);
        /// <summary>
        /// The returned IUnknown arrives as object; casting it to an interface performs
        /// QueryInterface on the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object ReadSMS([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short Location);
        /// <summary>
        /// Takes the same memory, folder, location triple as ReadSMS, plus the item to store there.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SaveSMS([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short Location, [In, MarshalAs(UnmanagedType.IUnknown)] object pIShortMessageItem);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RequestCB([In] CBRoutingCommand RoutingCommand, [In] CBRoutingMode RoutingMode, [In] CBSubjectListType SubjectListType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void EnableNotifications();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DisableNotifications();
        /// <summary>
        /// SMSIndex plays the same role as Location in the other slot-addressed calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteSMS([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short SMSIndex);
        /// <summary>
        /// The result comes back as a VARIANT converted to object, so its managed type depends on
        /// what the component writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ReadMemory([In] ShortMessageServiceType ServiceType, [In] ShortMessageMemory SMSMemory, [In] ShortMessageLocationStatus LocationStatus, [In] byte FolderID);
        /// <summary>
        /// All three counts are out values written by the component; callers need not initialise
        /// them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetMemoryStatus([In] ShortMessageMemory SMSMemory, out short MemoryCapacity, out short Messages, out short UnReadMessages);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetParameters([In] ParametersType ParameterType, [In] byte Location);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetParameters([In] ParametersType ParameterType, [In] byte Location, [In, MarshalAs(UnmanagedType.IUnknown)] object pParameterItem);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetGSMSettings(out bool CellInfoDisplay, out bool ReplyPath, out bool ConfirmationRequest, out bool GPRSAllowed);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetGSMSettings([In] bool CellInfoDisplay, [In] bool ReplyPath, [In] bool ConfirmationRequest, [In] bool GPRSAllowed);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetParameterSets(out byte ParameterSets);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetMsgCapability(out ShortMessageNetwork MsgNetworkType, out short Capability);
        /// <summary>
        /// The three ref arguments are both sent and overwritten on return, so callers must
        /// initialise them and read them again afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void MoveSMS([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short Location, [Out, In] ref ShortMessageMemory NewSMSMemoryType, [Out, In] ref byte NewFolderID, [Out, In] ref short NewLocation);
        /// <summary>
        /// Name is returned as a BSTR that the marshaller converts to a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReadSMSTitle([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short Location, out SMSNameIndicator MessageNameIndicator, out ShortMessageType SMSType, out ShortMessageStatus MessageStatus, [Out, MarshalAs(UnmanagedType.BStr)] out string Name);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RenameSMS([In] ShortMessageMemory SMSMemory, [In] byte FolderID, [In] short Location, [In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Unlike the item arguments elsewhere, the folder item is typed as ShortMsgFolderItem and
        /// marshalled as that interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void WriteFolder([In, MarshalAs(UnmanagedType.Interface)] ShortMsgFolderItem pShortMsgFolderItem);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteFolder([In] byte FolderID);
        /// <summary>
        /// Both arguments travel as VARIANTs in both directions; their content after the call is
        /// whatever the component writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReadFolders([In, Out, MarshalAs(UnmanagedType.Struct)] ref object FolderID, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object FolderName);
    }

    /// <summary>
    /// Only ITDMAParameters.ParameterSetName is declared here, as an explicit implementation, so it
    /// is reachable only through an ITDMAParameters reference, and its string passes as a BSTR both
    /// ways.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("b422b599-af13-11d4-93f9-0004ac969b31"), ClassInterface(ClassInterfaceType.None)]
    public class ShortMsgParametersItemClass : IGSMParameters, ShortMsgParametersItem, ITDMAParameters
    {
        // Properties
        extern string ITDMAParameters.ParameterSetName { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    }
}
