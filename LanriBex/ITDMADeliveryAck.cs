/*
 * Exposes a COM interface for an acknowledgement record with four read-write properties: the
 * message text, the destination and originator addresses, and a one-byte reference. Each property
 * fills a getter slot followed by a setter slot. Reordering properties or their accessors would
 * therefore change which native method a call reaches.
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
    [Guid("EDD93CC4-B582-11D4-93F9-0004AC969B31")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface ITDMADeliveryAck
    {
        
        [DispId(1610678272)]
        string Message
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// ITDMADeliver has no DestinationAddress. The other three properties share names and types
        /// with that interface, but the GUIDs and DispIds differ, so one cannot stand in for the
        /// other.
        /// </summary>
        [DispId(1610678274)]
        string DestinationAddress
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1610678276)]
        string OriginatorAddress
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// A byte holds 0 to 255. Assigning an int here needs an explicit cast, which in unchecked
        /// code keeps only the low eight bits, so 300 becomes 44.
        /// </summary>
        [DispId(1610678278)]
        byte MessageReference
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
    }
}
