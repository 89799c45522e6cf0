/*
 * Exposes a COM interface with three read-write properties for a delivered message: its text, the
 * originator address and a one-byte reference. Each getter and setter takes its own vtable slot in
 * declaration order. The DispId values matter to dispatch-based callers and do not change that
 * order.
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
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [Guid("EDD93CC3-B582-11D4-93F9-0004AC969B31")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface ITDMADeliver
    {
        
        [DispId(1610678284)]
        string Message
        {
            // The getter's BSTR result is converted to a managed string by the marshaler.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1610678286)]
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
        /// MessageReference is a plain byte, so it needs no MarshalAs and holds values from 0 to
        /// 255.
        /// </summary>
        [DispId(1610678304)]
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
