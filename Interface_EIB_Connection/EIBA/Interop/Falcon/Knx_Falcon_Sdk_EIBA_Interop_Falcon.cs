/*
 * Declares the COM interop types for a KNX connection library. They cover a connection-manager
 * interface that returns a FalconConnection record, the priority and device-write error codes, and
 * the delegate shapes for group-data indication and confirmation events. Each type carries
 * TypeIdentifier, so the runtime treats it as equivalent to the same-named type with the same
 * identifier in another assembly. The read, write and response delegates share one parameter list,
 * and the confirmation delegates add an Error flag before the data.
 */
namespace EIBA.Interop.Falcon {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// COM interface that derives only from IUnknown, so the order of its members fixes the vtable
    /// slot each call uses; reordering or inserting methods sends calls to the wrong slot.
    /// </summary>
    [TypeIdentifierAttribute()]
    [GuidAttribute("BA990407-4865-4467-BB7C-A920883A92FC")]
    [ComImportAttribute()]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IConnectionManager {
        
        /// <summary>
        /// The preselection string is marshaled as an ANSI character pointer, and bAllowEditing is
        /// an int flag (zero or nonzero), not a bool. The result comes back by value as a
        /// FalconConnection.
        /// </summary>
        FalconConnection GetConnection([In] [MarshalAs(UnmanagedType.LPStr)] string pszPreSelection, [In] int bAllowEditing);
    }

    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.FalconConnection")]
    [StructLayoutAttribute(LayoutKind.Sequential, Pack=4, CharSet=CharSet.Unicode)]
    public struct FalconConnection {
        
        /// <summary>
        /// Inline buffer of 64 UTF-16 characters, counting the terminator; longer names are
        /// truncated when marshaled.
        /// </summary>
        [MarshalAsAttribute(UnmanagedType.ByValTStr, SizeConst=64)]
        public string Name;
        
        public int fcmfFlags;
        
        public System.Guid guidEdi;
        
        /// <summary>
        /// Inline buffer of 512 UTF-16 characters, counting the terminator; longer text is
        /// truncated when marshaled.
        /// </summary>
        [MarshalAsAttribute(UnmanagedType.ByValTStr, SizeConst=512)]
        public string Parameters;
    }
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.Priority")]
    public enum Priority {
        PrioritySystem = 0,
        PriorityAlarm = 2,
        PriorityHigh = 1,
        PriorityLow = 3,
        PriorityDefault = 255,
    }
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.DeviceWriteError")]
    public enum DeviceWriteError {
        DeviceWriteErrorNoError,
        DeviceWriteErrorWriteError,
        DeviceWriteErrorInvalidMessage,
        DeviceWriteErrorDriverNotOpen,
        DeviceWriteErrorQueueOverflow,
        DeviceWriteErrorUnexpectedError = 255,
    }
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataIndicationWriteEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataIndicationWriteEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] [MarshalAs(UnmanagedType.Struct)] object Data);
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataIndicationReadEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataIndicationReadEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] [MarshalAs(UnmanagedType.Struct)] object Data);
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataIndicationResponseEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataIndicationResponseEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] [MarshalAs(UnmanagedType.Struct)] object Data);
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataConfirmationWriteEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataConfirmationWriteEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] bool Error, [In] [MarshalAs(UnmanagedType.Struct)] object Data);

    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataConfirmationReadEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataConfirmationReadEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] bool Error, [In] [MarshalAs(UnmanagedType.Struct)] object Data);
    
    [TypeIdentifierAttribute("1d6abde4-9468-11d4-aeb5-00105aa2dd97", "EIBA.Interop.Falcon.IClientGroupDataEvent_GroupDataConfirmationResponseEventHandler")]
    public delegate void IClientGroupDataEvent_GroupDataConfirmationResponseEventHandler([In] int GroupAddress, [In] int RoutingCnt, [In] Priority Prio, [In] bool Error, [In] [MarshalAs(UnmanagedType.Struct)] object Data);
}
