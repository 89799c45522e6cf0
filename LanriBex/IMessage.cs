/*
 * Wraps a COM interface for sending, reading and saving short messages, requesting cell broadcast
 * routing, and turning notifications on or off. Calls go through IUnknown vtable slots in
 * declaration order, so members must not be reordered.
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
    [Guid("9B2E91AD-4478-4F35-AC27-D075E712C935")]
    [TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IMessage
    {
        
        /// <summary>
        /// The message item crosses as a raw IUnknown pointer, so it is passed as a plain object,
        /// with no compile-time check of its interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SendSMS([In()] ShortMessageRouteType SMSRouteType, [In(), MarshalAs(UnmanagedType.IUnknown)] object pIShortMessageItem);
        
        /// <summary>
        /// The returned IUnknown arrives as object, and callers reach its members by casting it to
        /// a matching interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object ReadSMS([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveSMS([In()] ShortMessageMemory SMSMemory, [In()] byte FolderID, [In()] short Location, [In(), MarshalAs(UnmanagedType.IUnknown)] object pIShortMessageItem);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RequestCB([In()] CBRoutingCommand RoutingCommand, [In()] CBRoutingMode RoutingMode, [In()] CBSubjectListType SubjectListType);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EnableNotifications();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisableNotifications();
    }
}
