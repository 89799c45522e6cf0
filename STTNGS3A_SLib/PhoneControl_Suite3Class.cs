/*
 * Gives managed code access to a phone-settings COM component through one creatable class whose
 * methods are all extern declarations; the runtime forwards each call to the COM object. The
 * methods fall into several groups: whole-device calls, logo pictures, per-profile settings chosen
 * by selID, an alarm, media and port selection, and tone handling. CreateTone hands back a Tone,
 * the interface ToneClass implements, and SaveTone takes one. IPhoneUI, IProfile, IClock and
 * IPhoneControl2 each keep their own GetLastError and Terminate slots, so the interface a caller
 * casts to decides which one runs.
 */
namespace STTNGS3A_SLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the COM class ID, so new PhoneControl_Suite3Class() asks COM to create that
    /// class and throws a COMException if it is not registered. With ClassInterfaceType.None,
    /// callers work through the listed interfaces.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("C7157AB6-E99A-11D1-A297-0060977D8743"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class PhoneControl_Suite3Class : IPhoneControl, PhoneControl_Suite3, IPhoneUI, IProfile, IClock, IPhoneControl2, IMediaPool
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime leaves the method without a managed body, and
        /// the runtime makes the call through the COM interface slot. No member here uses
        /// PreserveSig, so a failing HRESULT is raised as a managed exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RestoreFactorySettings();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ClosePhone();
        /// <summary>
        /// The public GetLastError and Terminate answer only for interfaces that have no explicit
        /// version. Casts to IPhoneUI, IProfile, IClock or IPhoneControl2 reach the explicit
        /// members further down instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern EltenorAdapterError GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Terminate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_WelcomeLogo();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_WelcomeLogo([In] ref short pPic);
        /// <summary>
        /// index is sent in, and the COM side fills OpCode, picLen and pPic, each as a single
        /// value. SetOperatorLogo sends the same set back, with pPic passed by reference as a
        /// pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetOperatorLogo([In] int index, out int OpCode, out int picLen, out short pPic);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetOperatorLogo([In] int index, [In] int OpCode, [In] int picLen, [In] ref short pPic);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IPhoneUI.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneUI.Terminate();
        /// <summary>
        /// Each profile setting takes selID to pick the entry it reads or writes, so a getter and a
        /// setter must use the same selID to reach the same setting. The bool values below cross as
        /// VARIANT_BOOL under default COM marshalling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_RingingTone([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_RingingTone([In] int selID, [In] short pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_RingingVolume([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_RingingVolume([In] int selID, [In] short pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_KeypadTones([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_KeypadTones([In] int selID, [In] short pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_WarningTonesOn([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_WarningTonesOn([In] int selID, [In] bool pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_MessageAlertTone([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_MessageAlertTone([In] int selID, [In] short pVal);
        /// <summary>
        /// The name comes back as a BSTR, which the marshaller turns into a managed string and
        /// frees. pValLen receives a separate value from the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_Name([In] int selID, out int pValLen);
        /// <summary>
        /// p1 is marshalled as a BSTR, so a null string reaches the COM side as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Name([In] int selID, [In, MarshalAs(UnmanagedType.BStr)] string p1);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_Lights([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Lights([In] int selID, [In] bool pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_AutomaticAnswer([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_AutomaticAnswer([In] int selID, [In] bool pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short get_ProfilesCallerG([In] int selID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_ProfilesCallerG([In] int selID, [In] short pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IProfile.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IProfile.Terminate();
        /// <summary>
        /// By default, DateTime is marshalled as an OLE Automation DATE and bool as VARIANT_BOOL.
        /// GetAlarm returns both values through out parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetAlarm([In] bool activate, [In] DateTime newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetAlarm(out bool activate, out DateTime pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IClock.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IClock.Terminate();
        /// <summary>
        /// IPhoneControl2 repeats the four device calls as explicit members, so calls through that
        /// interface use these slots and not the public methods at the top.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneControl2.RestoreFactorySettings();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneControl2.ClosePhone();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError IPhoneControl2.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void IPhoneControl2.Terminate();
        /// <summary>
        /// [In, Out] ref sends the caller's current MediaType and overwrites it with what the COM
        /// side writes back. GetCurrentMedia does the same for plPortNumber.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetSupportedMedia([In, Out] ref MediaType mMedia);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCurrentMedia([In, Out] ref MediaType mMedia, [In, Out] ref int plPortNumber);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ChangeMedia([In] MediaType mMedia);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ChangePort([In] int lPortNumber);
        /// <summary>
        /// The returned interface pointer is wrapped as a Tone, so SetByte and GetByte can be
        /// called on it, and it fits the parameter of SaveTone.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Tone CreateTone();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveTone([In, MarshalAs(UnmanagedType.Interface)] Tone pITone);
    }
}
