/*
 * Defines a COM callback interface whose five methods report a full message memory, a deletion, a
 * cell broadcast arrival, a cell info display change and a short message arrival. It also declares
 * five delegates, each with the same parameters as one of those methods. Because the interface is
 * IUnknown-based, member order fixes the vtable layout that native callers rely on.
 */
#pragma warning disable 1591

namespace LanriBex
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    
    [ComImport()]
    [Guid("C4845EE1-BBAE-11D4-93F9-0004AC969B31")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IShortMsgNotify
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SMSMemoryFull();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SMSDeleted([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location);
        
        /// <summary>
        /// The broadcast item is passed by reference as a COM interface pointer, and managed code
        /// sees it through the CBMessageItem type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CBMessageReceived([In(), MarshalAs(UnmanagedType.Interface)] ref CBMessageItem ppIGSMCellBroadcast);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CellInfoDisplayChanged([In()] bool CellInfoDisplayStatus);
        
        /// <summary>
        /// Besides the storage position, this callback hands over the message item itself as a
        /// typed interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MessageReceived([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, [In(), MarshalAs(UnmanagedType.Interface)] ShortMessageItem pIShortMessageItem);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of what is exposed to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void IShortMsgNotify_SMSMemoryFullEventHandler();

    [ComVisible(false)]
    public delegate void IShortMsgNotify_SMSDeletedEventHandler([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location);

    /// <summary>
    /// Repeats the ref and interface marshaling of CBMessageReceived so that a handler gets the
    /// same argument shape.
    /// </summary>
    [ComVisible(false)]
    public delegate void IShortMsgNotify_CBMessageReceivedEventHandler([In(), MarshalAs(UnmanagedType.Interface)] ref CBMessageItem ppIGSMCellBroadcast);

    [ComVisible(false)]
    public delegate void IShortMsgNotify_CellInfoDisplayChangedEventHandler([In()] bool CellInfoDisplayStatus);

    [ComVisible(false)]
    public delegate void IShortMsgNotify_MessageReceivedEventHandler([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, 
        [In(), MarshalAs(UnmanagedType.Interface)] ShortMessageItem pIShortMessageItem);
}
