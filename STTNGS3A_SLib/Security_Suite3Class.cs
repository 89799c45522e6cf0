/*
 * Gives managed code access to a security and network-service COM component as one creatable class
 * of extern calls. The phone-side methods handle passwords, the PIN requirement, fixed dialling
 * and the security level. The network-side methods set, reset and query call barring and call
 * forwarding. Every network call except BarringPwChange also returns an integer status through out
 * mpapiError, separate from the exception the runtime raises on a failing HRESULT. ISecurityPhone
 * and ISecurityNetwork keep their own GetLastError and Terminate slots.
 */
namespace STTNGS3A_SLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// new Security_Suite3Class() creates the COM class with this Guid and throws a COMException if
    /// it is not registered. Callers work through the listed interfaces.
    /// </summary>
    [Guid("16AF4D13-F15C-11D1-A2AC-0060977D8743"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class Security_Suite3Class : ISecurity, Security_Suite3, ISecurityPhone, ISecurityNetwork
    {
        /// <summary>
        /// Each string is sent as a BSTR. ComAliasName only records the type-library name and does
        /// not change how the enum value crosses.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void EnterPw([In, ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")] PASSWORD_TYPE type, [In, MarshalAs(UnmanagedType.BStr)] string pwCode, [In, MarshalAs(UnmanagedType.BStr)] string newPIN);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")]
        public virtual extern PASSWORD_TYPE GetPwStatus();
        /// <summary>
        /// ChangePw has no [In] markings, but by-value parameters are in-only by default, so it
        /// marshals like EnterPw.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ChangePw([ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")] PASSWORD_TYPE type, [MarshalAs(UnmanagedType.BStr)] string oldPw, [MarshalAs(UnmanagedType.BStr)] string newPw);
        /// <summary>
        /// The public GetLastError and Terminate serve only interfaces that have no explicit
        /// version. Casts to ISecurityPhone or ISecurityNetwork reach the explicit slots below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern EltenorAdapterError GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Terminate();
        /// <summary>
        /// The PIN requirement, fixed dialling and security level are read without arguments. Every
        /// setter call must supply a password string beside the new value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_PinCodeReq();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void put_PinCodeReq([In, MarshalAs(UnmanagedType.BStr)] string passwd, [In] bool newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool get_FixedDialling();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void put_FixedDialling([In, MarshalAs(UnmanagedType.BStr)] string passwd, [In] bool newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("STTNGS3A_SLib.SECURITY_SETT_VALUE")]
        public virtual extern SECURITY_SETT_VALUE get_SecurityLevel();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void put_SecurityLevel([In, MarshalAs(UnmanagedType.BStr)] string passWord, [In, ComAliasName("STTNGS3A_SLib.SECURITY_SETT_VALUE")] SECURITY_SETT_VALUE newVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError ISecurityPhone.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ISecurityPhone.Terminate();
        /// <summary>
        /// barr picks the activation code and serv the basic service, and mpapiError receives the
        /// COM side's integer status. ReSetCallBarring takes the same arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetCallBarring([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_ACTIVATION_CODE")] MPAPI3_SERVICE_ACTIVATION_CODE barr, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [In, MarshalAs(UnmanagedType.BStr)] string pass, out int mpapiError);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReSetCallBarring([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_ACTIVATION_CODE")] MPAPI3_SERVICE_ACTIVATION_CODE barr, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [In, MarshalAs(UnmanagedType.BStr)] string pass, out int mpapiError);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void BarringPwChange([In, MarshalAs(UnmanagedType.BStr)] string oldPw, [In, MarshalAs(UnmanagedType.BStr)] string newPw, [In, MarshalAs(UnmanagedType.BStr)] string checkPw);
        /// <summary>
        /// GetCallBarringAll fills pnbarrBCS and serv for one barring code. GetCallBarringSingle
        /// takes serv as input and returns pbarrStatus and pbarrOption instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCallBarringAll([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_CODE")] MPAPI3_SERVICE_CODE barrCode, out int pnbarrBCS, [ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] out MPAPI3_SS_BASIC_SERVICE serv, out int mpapiError);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCallBarringSingle([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_CODE")] MPAPI3_SERVICE_CODE barr, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, out int pbarrStatus, [ComAliasName("STTNGS3A_SLib.MPAPI3_CLI_OPTION")] out MPAPI3_CLI_OPTION pbarrOption, out int mpapiError);
        /// <summary>
        /// No is sent as a BSTR beside the plain int replytime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetCallForward([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [In, MarshalAs(UnmanagedType.BStr)] string No, [In] int replytime, out int mpapiError);
        /// <summary>
        /// forwardInfos is output only. Each [In, Out] ref parameter passes a pointer to one caller
        /// value that the COM side may overwrite, and a BSTR written to arrayBSTR replaces the
        /// caller's string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCallForward([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE BCode, out int forwardInfos, [In, Out] ref int arrayStatus, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string arrayBSTR, [In, Out] ref int arrayNoReplys, [In, Out, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] ref MPAPI3_SS_BASIC_SERVICE ServiceInforeplytime, out int mpapiError);
        /// <summary>
        /// The argument order is serv then forward, the reverse of SetCallForward and
        /// GetCallForward. Because the two enum types differ, a swapped call fails to compile.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void EmptyCallForward([In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [In, ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, out int mpapiError);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern EltenorAdapterError ISecurityNetwork.GetLastError();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ISecurityNetwork.Terminate();
    }
}
