/*
 * Gives managed code access to a phone-information COM component as a creatable class of extern
 * calls. It names IPhoneInfoNotify as its event source interface. Alongside the public error,
 * status, terminate and start-listening calls, IPhoneCapability and IPhoneStatus each carry their
 * own GetLastError, Terminate and StartListeningPhoneInfoEvents slots.
 */
namespace STTNGS3A_SLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("A610B401-E596-11D1-A292-0060977D8743"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("STTNGS3A_SLib.IPhoneInfoNotify\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public partial class PhoneInfo_Suite3Class : IPhoneInfo, PhoneInfo_Suite3, IPhoneInfoNotify_Event, IPhoneCapability, IPhoneStatus
    {
        /// <summary>
        /// The public members serve only interfaces that have no explicit version. Casts to
        /// IPhoneCapability or IPhoneStatus reach the explicit slots below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern EltenorAdapterError GetLastError();
        /// <summary>
        /// The status arrives through an out DevNotifyOpt rather than a return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void get_DeviceStatus(out DevNotifyOpt pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Terminate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartListeningPhoneInfoEvents();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IPhoneCapability.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneCapability.Terminate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneCapability.StartListeningPhoneInfoEvents();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IPhoneStatus.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneStatus.Terminate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneStatus.StartListeningPhoneInfoEvents();
    }
}
