/*
 * Declares a managed view of a COM interface for stored short messages. It covers deleting,
 * reading, moving and renaming messages, querying memory usage, and getting or setting parameters
 * and GSM settings. The runtime finds the native object by the GUID. Because the interface derives
 * from IUnknown, each call goes through a vtable slot fixed by declaration order, so members must
 * keep this order and these signatures. Warning 1591 is turned off because the members carry no
 * XML doc comments.
 */
#pragma warning disable 1591

namespace LanriBex
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    [ComImport()]
    [Guid("A82BC566-AF12-11D4-93F9-0004AC969B31")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IMemory
    {
        /// <summary>
        /// InternalCall marks each body as supplied by the runtime's COM call path, not by managed
        /// code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DeleteSMS([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short SMSIndex);
        
        /// <summary>
        /// With Struct return marshaling the native side hands back a VARIANT, which arrives here
        /// as a boxed object whose actual type the caller has to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadMemory([In()] ShortMessageServiceType ServiceType, [In()] ShortMessageMemory SMSMemory, [In()] ShortMessageLocationStatus LocationStatus, [In()] byte FolderID);
        
        /// <summary>
        /// The three out values are written by the native call and are not read on entry.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetMemoryStatus([In()] ShortMessageMemory SMSMemory, out short MemoryCapacity, 
                             out short Messages, out short UnReadMessages);
        
        /// <summary>
        /// The result is a raw IUnknown wrapped as object. SetParameters takes the same kind of
        /// object back for a given parameter type and location.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object GetParameters([In()] ParametersType ParameterType, [In()] byte Location);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetParameters([In()] ParametersType ParameterType, [In()] byte Location, [In(), MarshalAs(UnmanagedType.IUnknown)] object pParameterItem);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetGSMSettings(out bool CellInfoDisplay, out bool ReplyPath, out bool ConfirmationRequest, out bool GPRSAllowed);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetGSMSettings([In()] bool CellInfoDisplay, [In()] bool ReplyPath, [In()] bool ConfirmationRequest, [In()] bool GPRSAllowed);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetParameterSets(out byte ParameterSets);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetMsgCapability(out ShortMessageNetwork MsgNetworkType, out short Capability);
        
        /// <summary>
        /// The three ref parameters are marshaled in both directions, so the caller supplies
        /// starting values and then reads back whatever the native side writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MoveSMS([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, [In(), Out()] ref ShortMessageMemory NewSMSMemoryType, [In(), Out()] ref byte NewFolderID, [In(), Out()] ref short NewLocation);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReadSMSTitle([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, out SMSNameIndicator MessageNameIndicator, 
                          out ShortMessageType SMSType, out ShortMessageStatus MessageStatus, [MarshalAs(UnmanagedType.BStr)] out string Name);
        
        /// <summary>
        /// Name crosses as a BSTR, so the marshaler builds a native copy of the string for the
        /// duration of the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RenameSMS([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, [In(), MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
