/*
 * Declares the managed side of a COM dispatch interface together with one delegate type per
 * interface method. The interface lists 38 methods, each tied to a fixed DispId from 1 to 0x26,
 * and each delegate repeats the parameter list of the method whose name it carries. COM callers
 * reach the interface only through IDispatch, so the DispId, parameter order and marshaling of
 * each member are what bind it to the COM side. The method names and delegate names do not take
 * part in that binding. The delegates are ComVisible(false), so they stay visible to managed code
 * only. No state is held here, because every member is a declaration.
 */
namespace MiriTra
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Each delegate uses the same parameter types and marshaling attributes as the interface
    /// method it matches, so a handler of this type can take the arguments of that method
    /// unchanged. If a method's parameters change, its delegate must change the same way or the two
    /// stop lining up.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler(int LineNo);

    /// <summary>
    /// The registration events have no parameters, unlike the call events, which carry a LineNo. A
    /// handler of this delegate learns only that the event happened, not which line or which
    /// reason.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler();

    /// <summary>
    /// The digit arrives as a BSTR string rather than a char or an int. A handler must therefore
    /// parse it and should not assume it is one character long.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler(int LineNo, [MarshalAs(UnmanagedType.BStr)] string Digit);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    /// <summary>
    /// This delegate carries a StatusCode and a ReasonPhrase but no LineNo, like the other
    /// registration events. The plain registration failure delegate has no parameters at all.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler(int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler(int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    /// <summary>
    /// Every parameter here is a string marshaled as a BSTR. The call is named by a CallId string
    /// rather than by the int LineNo that the connect, hold and disconnect events use, so matching
    /// the two needs state kept outside this file.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler([MarshalAs(UnmanagedType.BStr)] string CallId, [MarshalAs(UnmanagedType.BStr)] string DisplayName, [MarshalAs(UnmanagedType.BStr)] string UserName, [MarshalAs(UnmanagedType.BStr)] string FromURI, [MarshalAs(UnmanagedType.BStr)] string ToURI);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler([MarshalAs(UnmanagedType.BStr)] string CallId);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler([MarshalAs(UnmanagedType.BStr)] string CallId);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler([MarshalAs(UnmanagedType.BStr)] string MsgSIP, [MarshalAs(UnmanagedType.BStr)] string FromIP, int FromPort);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler([MarshalAs(UnmanagedType.BStr)] string Msg);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler([MarshalAs(UnmanagedType.BStr)] string MsgSIP, [MarshalAs(UnmanagedType.BStr)] string ToIP, int ToPort);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase, [MarshalAs(UnmanagedType.BStr)] string Contact);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler(int LineNo, [MarshalAs(UnmanagedType.BStr)] string ToRTPIP, int ToRTPPort);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler();

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler(int LineNo);

    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler();

    /// <summary>
    /// Both the bool and the four counts are value parameters. Under default COM interop marshaling
    /// the bool crosses as a VARIANT_BOOL, so on the COM side it is a 16-bit value rather than a
    /// 32-bit Win32 BOOL.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler(bool IsMsgWaiting, int NewMsgCount, int OldMsgCount, int NewUrgentMsgCount, int OldUrgentMsgCount, [MarshalAs(UnmanagedType.BStr)] string MsgAccount);

    /// <summary>
    /// The Guid is the interface IID the COM side uses to identify this interface, so it must not
    /// change. InterfaceIsIDispatch means there is no vtable binding: each call arrives through
    /// IDispatch::Invoke carrying a DispId, which the runtime maps to the member with that DispId.
    /// Reordering the methods in this declaration is harmless, but changing a DispId sends that
    /// call to a different method or to none.
    /// </summary>
    [ComImport, Guid("747FAA95-5D00-4EA1-9F1F-035D2A88FDA4"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DZalvinorSIPUserAgentOCXEvents
    {
        /// <summary>
        /// PreserveSig keeps the runtime from turning a failure HRESULT into a managed exception.
        /// InternalCall with MethodCodeType.Runtime marks that the method has no managed body, so
        /// the runtime supplies the call. The same attribute set is repeated on every member below,
        /// and only the DispId differs. The two diagnostic methods pass a SIP message as a BSTR,
        /// plus the remote IP as a string and the port as an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void OnIncomingDiagnostic([MarshalAs(UnmanagedType.BStr)] string MsgSIP, [MarshalAs(UnmanagedType.BStr)] string FromIP, int FromPort);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void OnOutgoingDiagnostic([MarshalAs(UnmanagedType.BStr)] string MsgSIP, [MarshalAs(UnmanagedType.BStr)] string ToIP, int ToPort);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        void OnDTMFDigit(int LineNo, [MarshalAs(UnmanagedType.BStr)] string Digit);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        void OnPlayWaveDone(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void OnMsgNOTIFY([MarshalAs(UnmanagedType.BStr)] string Msg);
        /// <summary>
        /// DispIds 6 to 8 and 9 to 11 each form a trying, fail, success triple, for unregister and
        /// register. A handler that tracks registration state has to allow either the fail or the
        /// success call to follow a trying call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void OnTryingToUnRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        void OnFailToUnRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        void OnSuccessToUnRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        void OnTryingToRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void OnFailToRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
        void OnSuccessToRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        void OnFailToConnect(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        void OnConnecting(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        void OnIncomingCallRingingStart([MarshalAs(UnmanagedType.BStr)] string CallId);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        void OnIncomingCallRingingStop([MarshalAs(UnmanagedType.BStr)] string CallId);
        /// <summary>
        /// From here the DispIds are written in hex. 0x10 is 16, following DispId(15) above, so the
        /// sequence has no gap.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10)]
        void OnDisconnectCall(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        void OnCallTransferAccepted(int LineNo);
        /// <summary>
        /// The four response methods at DispIds 0x12 to 0x16, except the redirection one, share one
        /// parameter list: LineNo, StatusCode, ReasonPhrase. Only OnRedirectionResponse adds a
        /// Contact string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12)]
        void OnProvisionalResponse(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13)]
        void OnRedirectionResponse(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase, [MarshalAs(UnmanagedType.BStr)] string Contact);
        /// <summary>
        /// DispId(20) is written in decimal, but 20 equals 0x14. It therefore sits correctly
        /// between 0x13 above and 0x15 below, and the sequence stays consecutive.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        void OnRequestFailureResponse(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15)]
        void OnServerFailureResponse(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x16)]
        void OnGeneralFailureResponse(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x17)]
        void OnSuccessToConnect(int LineNo, [MarshalAs(UnmanagedType.BStr)] string ToRTPIP, int ToRTPPort);
        /// <summary>
        /// DispId 0x18 is 24. This method takes five BSTR strings and no line number, matching the
        /// five-string delegate declared earlier.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x18)]
        void OnIncomingCall([MarshalAs(UnmanagedType.BStr)] string CallId, [MarshalAs(UnmanagedType.BStr)] string DisplayName, [MarshalAs(UnmanagedType.BStr)] string UserName, [MarshalAs(UnmanagedType.BStr)] string FromURI, [MarshalAs(UnmanagedType.BStr)] string ToURI);
        /// <summary>
        /// DispId 0x19 is 25 and is the only member with a bool parameter. The four ints are counts
        /// passed by value, so the callee cannot change them on the caller's side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void OnVoiceMailMsg(bool IsMsgWaiting, int NewMsgCount, int OldMsgCount, int NewUrgentMsgCount, int OldUrgentMsgCount, [MarshalAs(UnmanagedType.BStr)] string MsgAccount);
        /// <summary>
        /// DispIds 0x1a to 0x1c (26 to 28) repeat the trying, fail, success pattern for
        /// re-registration. As with register and unregister, all three carry no parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1a)]
        void OnTryingToReRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1b)]
        void OnFailToReRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1c)]
        void OnSuccessToReRegister();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1d)]
        void OnFailToTransfer(int LineNo, int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        /// <summary>
        /// The Ex methods at 0x1e and 0x1f (30 and 31) have their own DispIds, separate from the
        /// parameterless OnFailToRegister at 10 and OnFailToReRegister at 0x1b. A COM call reaches
        /// only the method whose DispId it names, so each pair is received as two separate members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1e)]
        void OnFailToRegisterEx(int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1f)]
        void OnFailToReRegisterEx(int StatusCode, [MarshalAs(UnmanagedType.BStr)] string ReasonPhrase);
        /// <summary>
        /// DispId 0x20 is 32. Its delegate's name is this method's name plus EventHandler, which is
        /// why it reads OnSessionLostEventEventHandler.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x20)]
        void OnSessionLostEvent(int LineNo);
        /// <summary>
        /// DispIds 0x21 to 0x23 and 0x24 to 0x26 cover hold and unhold for one LineNo. Unlike the
        /// register triples, these list success first, then trying, then fail, so the DispId order
        /// does not follow the order in which the states can occur.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x21)]
        void OnSuccessToHold(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x22)]
        void OnTryingToHold(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x23)]
        void OnFailToHold(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x24)]
        void OnSuccessToUnHold(int LineNo);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x25)]
        void OnTryingToUnHold(int LineNo);
        /// <summary>
        /// 0x26 is 38, the highest DispId here, and it equals the number of members. A member added
        /// later needs the DispId the COM side actually sends, not simply the next free number.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x26)]
        void OnFailToUnHold(int LineNo);
    }
}
