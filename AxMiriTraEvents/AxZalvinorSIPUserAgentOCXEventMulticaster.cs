/*
 * Turns callbacks that arrive through the control's event interface into .NET events raised by the
 * parent wrapper. Each callback packs its arguments into a new object of the matching argument
 * class, or a plain EventArgs when it has none. It then passes that object to the parent's
 * matching RaiseOnOn method, with the parent as the sender. The only state is the parent
 * reference, which every callback reads. ClassInterface None means COM sees this class only
 * through the event interface it implements.
 */
namespace AxMiriTra
{
    using System;
    using System.Runtime.InteropServices;
    using MiriTra;

    [ClassInterface(ClassInterfaceType.None)]
    public partial class AxZalvinorSIPUserAgentOCXEventMulticaster : _DZalvinorSIPUserAgentOCXEvents
    {
        /// <summary>
        /// Every callback dereferences this field without a check, so a null parent makes the first
        /// callback throw NullReferenceException.
        /// </summary>
        private AxZalvinorSIPUserAgentOCX parent;

        /// <summary>
        /// The constructor only stores the wrapper. Nothing here subscribes this object to any
        /// event source, and the reference is never replaced afterwards.
        /// </summary>
        public AxZalvinorSIPUserAgentOCXEventMulticaster(AxZalvinorSIPUserAgentOCX parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Callbacks that carry only a line number all follow this shape. The number is forwarded
        /// as received, with no range check.
        /// </summary>
        public virtual void OnCallTransferAccepted(int lineNo)
        {
            // A new argument object is built for each callback, so no values carry over from one
            // event to the next.
            _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent(lineNo);
            // The parent is passed as the sender, not this object, so subscribers see the wrapper
            // as the source of the event.
            this.parent.RaiseOnOnCallTransferAccepted(this.parent, e);
        }

        public virtual void OnConnecting(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent(lineNo);
            this.parent.RaiseOnOnConnecting(this.parent, e);
        }

        public virtual void OnDisconnectCall(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent(lineNo);
            this.parent.RaiseOnOnDisconnectCall(this.parent, e);
        }

        public virtual void OnDTMFDigit(int lineNo, string digit)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent(lineNo, digit);
            this.parent.RaiseOnOnDTMFDigit(this.parent, e);
        }

        public virtual void OnFailToConnect(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent(lineNo);
            this.parent.RaiseOnOnFailToConnect(this.parent, e);
        }

        /// <summary>
        /// Being virtual, each callback can be overridden in a subclass; an override that does not
        /// call the base method stops the parent's event from being raised.
        /// </summary>
        public virtual void OnFailToRegister()
        {
            // Registration callbacks have no arguments, so they get a fresh empty EventArgs rather
            // than a dedicated class.
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnFailToRegister(this.parent, e);
        }

        public virtual void OnFailToReRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnFailToReRegister(this.parent, e);
        }

        public virtual void OnFailToUnRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnFailToUnRegister(this.parent, e);
        }

        /// <summary>
        /// The status code and reason phrase pass through unchanged; any sorting into response
        /// classes happens before this call, not here.
        /// </summary>
        public virtual void OnGeneralFailureResponse(int lineNo, int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEvent(lineNo, statusCode, reasonPhrase);
            this.parent.RaiseOnOnGeneralFailureResponse(this.parent, e);
        }

        /// <summary>
        /// The constructor takes five strings by position, so swapping two arguments here would
        /// still compile but would put values into the wrong fields.
        /// </summary>
        public virtual void OnIncomingCall(string callId, string displayName, string userName, string fromURI, string toURI)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent(callId, displayName, userName, fromURI, toURI);
            this.parent.RaiseOnOnIncomingCall(this.parent, e);
        }

        public virtual void OnIncomingCallRingingStart(string callId)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent(callId);
            this.parent.RaiseOnOnIncomingCallRingingStart(this.parent, e);
        }

        public virtual void OnIncomingCallRingingStop(string callId)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent(callId);
            this.parent.RaiseOnOnIncomingCallRingingStop(this.parent, e);
        }

        /// <summary>
        /// Diagnostic callbacks forward the message text with the remote address and port, without
        /// parsing either.
        /// </summary>
        public virtual void OnIncomingDiagnostic(string msgSIP, string fromIP, int fromPort)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent(msgSIP, fromIP, fromPort);
            this.parent.RaiseOnOnIncomingDiagnostic(this.parent, e);
        }

        public virtual void OnMsgNOTIFY(string msg)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent(msg);
            this.parent.RaiseOnOnMsgNOTIFY(this.parent, e);
        }

        public virtual void OnOutgoingDiagnostic(string msgSIP, string toIP, int toPort)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent(msgSIP, toIP, toPort);
            this.parent.RaiseOnOnOutgoingDiagnostic(this.parent, e);
        }

        public virtual void OnPlayWaveDone(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent(lineNo);
            this.parent.RaiseOnOnPlayWaveDone(this.parent, e);
        }

        public virtual void OnProvisionalResponse(int lineNo, int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent(lineNo, statusCode, reasonPhrase);
            this.parent.RaiseOnOnProvisionalResponse(this.parent, e);
        }

        public virtual void OnRedirectionResponse(int lineNo, int statusCode, string reasonPhrase, string contact)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent(lineNo, statusCode, reasonPhrase, contact);
            this.parent.RaiseOnOnRedirectionResponse(this.parent, e);
        }

        public virtual void OnRequestFailureResponse(int lineNo, int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent(lineNo, statusCode, reasonPhrase);
            this.parent.RaiseOnOnRequestFailureResponse(this.parent, e);
        }

        public virtual void OnServerFailureResponse(int lineNo, int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent(lineNo, statusCode, reasonPhrase);
            this.parent.RaiseOnOnServerFailureResponse(this.parent, e);
        }

        /// <summary>
        /// The remote address and port are copied into the argument object as received, with no
        /// validation.
        /// </summary>
        public virtual void OnSuccessToConnect(int lineNo, string toRTPIP, int toRTPPort)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent(lineNo, toRTPIP, toRTPPort);
            this.parent.RaiseOnOnSuccessToConnect(this.parent, e);
        }

        public virtual void OnSuccessToRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnSuccessToRegister(this.parent, e);
        }

        public virtual void OnSuccessToReRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnSuccessToReRegister(this.parent, e);
        }

        public virtual void OnSuccessToUnRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnSuccessToUnRegister(this.parent, e);
        }

        public virtual void OnTryingToRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnTryingToRegister(this.parent, e);
        }

        public virtual void OnTryingToReRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnTryingToReRegister(this.parent, e);
        }

        public virtual void OnTryingToUnRegister()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnOnTryingToUnRegister(this.parent, e);
        }

        /// <summary>
        /// Four counts in a row share the int type, so a reordering mistake in this call would not
        /// be caught at compile time.
        /// </summary>
        public virtual void OnVoiceMailMsg(bool isMsgWaiting, int newMsgCount, int oldMsgCount, int newUrgentMsgCount, int oldUrgentMsgCount, string msgAccount)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent(isMsgWaiting, newMsgCount, oldMsgCount, newUrgentMsgCount, oldUrgentMsgCount, msgAccount);
            this.parent.RaiseOnOnVoiceMailMsg(this.parent, e);
        }
    }
}
