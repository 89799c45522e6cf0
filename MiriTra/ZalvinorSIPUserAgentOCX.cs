namespace MiriTra
{
    using System.Runtime.InteropServices;

    // Declarations of the MiriTra type library: the CoClass interface of the
    // control and the managed events of its connection point, which ZalvinorSIPUserAgentOCXClass,
    // _DZalvinorSIPUserAgentOCXEvents_EventProvider and AxMiriTra (191) use.

    /// <summary>
    /// CoClass interface of the SIP user-agent control: its dispatch interface and its events.
    /// </summary>
    [ComImport]
    [Guid("9858F01E-3474-40B6-996B-7867195B6A6C")]
    [CoClass(typeof(ZalvinorSIPUserAgentOCXClass))]
    public interface ZalvinorSIPUserAgentOCX : _DZalvinorSIPUserAgentOCX, _DZalvinorSIPUserAgentOCXEvents_Event
    {
    }

    /// <summary>
    /// Managed events of the _DZalvinorSIPUserAgentOCXEvents connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(_DZalvinorSIPUserAgentOCXEvents), typeof(_DZalvinorSIPUserAgentOCXEvents_EventProvider))]
    public interface _DZalvinorSIPUserAgentOCXEvents_Event
    {
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler OnFailToTransfer;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler OnFailToRegisterEx;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler OnFailToReRegisterEx;
        event _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler OnSessionLostEvent;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler OnSuccessToHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler OnTryingToHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler OnFailToHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler OnSuccessToUnHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler OnTryingToUnHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler OnFailToUnHold;
        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler OnIncomingDiagnostic;
        event _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler OnOutgoingDiagnostic;
        event _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler OnDTMFDigit;
        event _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler OnPlayWaveDone;
        event _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler OnMsgNOTIFY;
        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler OnTryingToUnRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler OnFailToUnRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler OnSuccessToUnRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler OnTryingToRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler OnFailToRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler OnSuccessToRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler OnFailToConnect;
        event _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler OnConnecting;
        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler OnIncomingCallRingingStart;
        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler OnIncomingCallRingingStop;
        event _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler OnDisconnectCall;
        event _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler OnCallTransferAccepted;
        event _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler OnProvisionalResponse;
        event _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler OnRedirectionResponse;
        event _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler OnRequestFailureResponse;
        event _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler OnServerFailureResponse;
        event _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler OnGeneralFailureResponse;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler OnSuccessToConnect;
        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler OnIncomingCall;
        event _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler OnVoiceMailMsg;
        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler OnTryingToReRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler OnFailToReRegister;
        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler OnSuccessToReRegister;
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class _DZalvinorSIPUserAgentOCXEvents_EventProvider
    {
        event _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToTransfer
        {
            add { add_OnFailToTransfer(value); }
            remove { remove_OnFailToTransfer(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToRegisterEx
        {
            add { add_OnFailToRegisterEx(value); }
            remove { remove_OnFailToRegisterEx(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToReRegisterEx
        {
            add { add_OnFailToReRegisterEx(value); }
            remove { remove_OnFailToReRegisterEx(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSessionLostEvent
        {
            add { add_OnSessionLostEvent(value); }
            remove { remove_OnSessionLostEvent(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToHold
        {
            add { add_OnSuccessToHold(value); }
            remove { remove_OnSuccessToHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnTryingToHold
        {
            add { add_OnTryingToHold(value); }
            remove { remove_OnTryingToHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToHold
        {
            add { add_OnFailToHold(value); }
            remove { remove_OnFailToHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToUnHold
        {
            add { add_OnSuccessToUnHold(value); }
            remove { remove_OnSuccessToUnHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnTryingToUnHold
        {
            add { add_OnTryingToUnHold(value); }
            remove { remove_OnTryingToUnHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToUnHold
        {
            add { add_OnFailToUnHold(value); }
            remove { remove_OnFailToUnHold(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnIncomingDiagnostic
        {
            add { add_OnIncomingDiagnostic(value); }
            remove { remove_OnIncomingDiagnostic(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnOutgoingDiagnostic
        {
            add { add_OnOutgoingDiagnostic(value); }
            remove { remove_OnOutgoingDiagnostic(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnDTMFDigit
        {
            add { add_OnDTMFDigit(value); }
            remove { remove_OnDTMFDigit(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnPlayWaveDone
        {
            add { add_OnPlayWaveDone(value); }
            remove { remove_OnPlayWaveDone(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnMsgNOTIFY
        {
            add { add_OnMsgNOTIFY(value); }
            remove { remove_OnMsgNOTIFY(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnTryingToUnRegister
        {
            add { add_OnTryingToUnRegister(value); }
            remove { remove_OnTryingToUnRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToUnRegister
        {
            add { add_OnFailToUnRegister(value); }
            remove { remove_OnFailToUnRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToUnRegister
        {
            add { add_OnSuccessToUnRegister(value); }
            remove { remove_OnSuccessToUnRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnTryingToRegister
        {
            add { add_OnTryingToRegister(value); }
            remove { remove_OnTryingToRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToRegister
        {
            add { add_OnFailToRegister(value); }
            remove { remove_OnFailToRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToRegister
        {
            add { add_OnSuccessToRegister(value); }
            remove { remove_OnSuccessToRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToConnect
        {
            add { add_OnFailToConnect(value); }
            remove { remove_OnFailToConnect(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnConnecting
        {
            add { add_OnConnecting(value); }
            remove { remove_OnConnecting(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnIncomingCallRingingStart
        {
            add { add_OnIncomingCallRingingStart(value); }
            remove { remove_OnIncomingCallRingingStart(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnIncomingCallRingingStop
        {
            add { add_OnIncomingCallRingingStop(value); }
            remove { remove_OnIncomingCallRingingStop(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnDisconnectCall
        {
            add { add_OnDisconnectCall(value); }
            remove { remove_OnDisconnectCall(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnCallTransferAccepted
        {
            add { add_OnCallTransferAccepted(value); }
            remove { remove_OnCallTransferAccepted(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnProvisionalResponse
        {
            add { add_OnProvisionalResponse(value); }
            remove { remove_OnProvisionalResponse(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnRedirectionResponse
        {
            add { add_OnRedirectionResponse(value); }
            remove { remove_OnRedirectionResponse(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnRequestFailureResponse
        {
            add { add_OnRequestFailureResponse(value); }
            remove { remove_OnRequestFailureResponse(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnServerFailureResponse
        {
            add { add_OnServerFailureResponse(value); }
            remove { remove_OnServerFailureResponse(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnGeneralFailureResponse
        {
            add { add_OnGeneralFailureResponse(value); }
            remove { remove_OnGeneralFailureResponse(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToConnect
        {
            add { add_OnSuccessToConnect(value); }
            remove { remove_OnSuccessToConnect(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnIncomingCall
        {
            add { add_OnIncomingCall(value); }
            remove { remove_OnIncomingCall(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnVoiceMailMsg
        {
            add { add_OnVoiceMailMsg(value); }
            remove { remove_OnVoiceMailMsg(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnTryingToReRegister
        {
            add { add_OnTryingToReRegister(value); }
            remove { remove_OnTryingToReRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnFailToReRegister
        {
            add { add_OnFailToReRegister(value); }
            remove { remove_OnFailToReRegister(value); }
        }

        event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler _DZalvinorSIPUserAgentOCXEvents_Event.OnSuccessToReRegister
        {
            add { add_OnSuccessToReRegister(value); }
            remove { remove_OnSuccessToReRegister(value); }
        }
    }

    /// <summary>
    /// The events of the coclass; the runtime supplies them from the connection point, like its
    /// extern methods.
    /// </summary>
    public partial class ZalvinorSIPUserAgentOCXClass
    {
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler OnFailToTransfer;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler OnFailToRegisterEx;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler OnFailToReRegisterEx;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler OnSessionLostEvent;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler OnSuccessToHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler OnTryingToHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler OnFailToHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler OnSuccessToUnHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler OnTryingToUnHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler OnFailToUnHold;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler OnIncomingDiagnostic;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler OnOutgoingDiagnostic;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler OnDTMFDigit;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler OnPlayWaveDone;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler OnMsgNOTIFY;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler OnTryingToUnRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler OnFailToUnRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler OnSuccessToUnRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler OnTryingToRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler OnFailToRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler OnSuccessToRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler OnFailToConnect;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler OnConnecting;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler OnIncomingCallRingingStart;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler OnIncomingCallRingingStop;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler OnDisconnectCall;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler OnCallTransferAccepted;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler OnProvisionalResponse;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler OnRedirectionResponse;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler OnRequestFailureResponse;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler OnServerFailureResponse;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler OnGeneralFailureResponse;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler OnSuccessToConnect;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler OnIncomingCall;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler OnVoiceMailMsg;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler OnTryingToReRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler OnFailToReRegister;
        public virtual extern event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler OnSuccessToReRegister;
    }
}
