/*
 * Receives callbacks through the _DZalvinorSIPUserAgentOCXEvents interface and forwards each one
 * to a delegate held in a matching public field. Every callback method checks its own field and,
 * when it is set, invokes it with the same arguments in the same order; when the field is null the
 * callback does nothing. These fields are the only state, and because they are public, code
 * holding a sink attaches or detaches handlers by assigning them, effective from the next
 * callback. The internal constructor starts every delegate at null and m_dwCookie at 0, so a new
 * sink ignores every event until delegates are assigned.
 */
namespace MiriTra
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops the runtime from generating a class interface, so COM reaches
    /// this object only through the interfaces it implements, here the events interface. FHidden
    /// marks the type as hidden when type libraries are browsed.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DZalvinorSIPUserAgentOCXEvents_SinkHelper : _DZalvinorSIPUserAgentOCXEvents
    {
        /// <summary>
        /// Every m_On...Delegate field follows one rule: null means the matching callback is
        /// dropped, and a non-null value is invoked with the callback's arguments unchanged. A
        /// non-null value may be a multicast combination of several handlers, in which case each
        /// one runs in invocation-list order.
        /// </summary>
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler m_OnFailToTransferDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler m_OnFailToRegisterExDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler m_OnFailToReRegisterExDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler m_OnSessionLostEventDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler m_OnSuccessToHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler m_OnTryingToHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler m_OnFailToHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler m_OnSuccessToUnHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler m_OnTryingToUnHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler m_OnFailToUnHoldDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler m_OnIncomingDiagnosticDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler m_OnOutgoingDiagnosticDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler m_OnDTMFDigitDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler m_OnPlayWaveDoneDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler m_OnMsgNOTIFYDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler m_OnTryingToUnRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler m_OnFailToUnRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler m_OnSuccessToUnRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler m_OnTryingToRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler m_OnFailToRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler m_OnSuccessToRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler m_OnFailToConnectDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler m_OnConnectingDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler m_OnIncomingCallRingingStartDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler m_OnIncomingCallRingingStopDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler m_OnDisconnectCallDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler m_OnCallTransferAcceptedDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler m_OnProvisionalResponseDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler m_OnRedirectionResponseDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler m_OnRequestFailureResponseDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler m_OnServerFailureResponseDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler m_OnGeneralFailureResponseDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler m_OnSuccessToConnectDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler m_OnIncomingCallDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler m_OnVoiceMailMsgDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler m_OnTryingToReRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler m_OnFailToReRegisterDelegate;
        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler m_OnSuccessToReRegisterDelegate;
        /// <summary>
        /// Set to 0 by the constructor; no method of this class reads or writes it afterwards, so
        /// any value it holds is assigned from outside.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Forwards two ints and a string positionally. Nothing is validated, so a null string
        /// reaches the handler as null.
        /// </summary>
        public void OnFailToTransfer(int a, int b, string c)
        {
            if (m_OnFailToTransferDelegate != null)
            {
                // If any handler in a multicast chain throws, the handlers after it are skipped
                // and the exception leaves this method to whoever invoked the callback.
                m_OnFailToTransferDelegate(a, b, c);
                // Ends the method right after the handler runs; with a null delegate control
                // reaches the same end, so either way the callback returns nothing.
                return;
            }
        }

        /// <summary>
        /// Carries an int and a string, unlike the parameterless OnFailToRegister further down;
        /// each has its own field, so a handler on one is not called for the other.
        /// </summary>
        public void OnFailToRegisterEx(int a, string b)
        {
            if (m_OnFailToRegisterExDelegate != null)
            {
                m_OnFailToRegisterExDelegate(a, b);
                return;
            }
        }

        public void OnFailToReRegisterEx(int a, string b)
        {
            if (m_OnFailToReRegisterExDelegate != null)
            {
                m_OnFailToReRegisterExDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// The single-int callbacks from here through OnFailToUnHold each use a separate field.
        /// Assigning one handler for hold success does not catch hold failure or the unhold events.
        /// </summary>
        public void OnSessionLostEvent(int a)
        {
            if (m_OnSessionLostEventDelegate != null)
            {
                m_OnSessionLostEventDelegate(a);
                return;
            }
        }

        public void OnSuccessToHold(int a)
        {
            if (m_OnSuccessToHoldDelegate != null)
            {
                m_OnSuccessToHoldDelegate(a);
                return;
            }
        }

        public void OnTryingToHold(int a)
        {
            if (m_OnTryingToHoldDelegate != null)
            {
                m_OnTryingToHoldDelegate(a);
                return;
            }
        }

        public void OnFailToHold(int a)
        {
            if (m_OnFailToHoldDelegate != null)
            {
                m_OnFailToHoldDelegate(a);
                return;
            }
        }

        public void OnSuccessToUnHold(int a)
        {
            if (m_OnSuccessToUnHoldDelegate != null)
            {
                m_OnSuccessToUnHoldDelegate(a);
                return;
            }
        }

        public void OnTryingToUnHold(int a)
        {
            if (m_OnTryingToUnHoldDelegate != null)
            {
                m_OnTryingToUnHoldDelegate(a);
                return;
            }
        }

        public void OnFailToUnHold(int a)
        {
            if (m_OnFailToUnHoldDelegate != null)
            {
                m_OnFailToUnHoldDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The diagnostic callbacks take two strings then an int, the reverse of the int-first
        /// order used by the transfer and response callbacks. The handler's parameter list must
        /// follow this order.
        /// </summary>
        public void OnIncomingDiagnostic(string a, string b, int c)
        {
            if (m_OnIncomingDiagnosticDelegate != null)
            {
                m_OnIncomingDiagnosticDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// Same shape as OnIncomingDiagnostic but routed through its own field, so incoming and
        /// outgoing traffic can go to different handlers or only one of them.
        /// </summary>
        public void OnOutgoingDiagnostic(string a, string b, int c)
        {
            if (m_OnOutgoingDiagnosticDelegate != null)
            {
                m_OnOutgoingDiagnosticDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// Passes the int and string through untouched; nothing here limits the string to a single
        /// character.
        /// </summary>
        public void OnDTMFDigit(int a, string b)
        {
            if (m_OnDTMFDigitDelegate != null)
            {
                m_OnDTMFDigitDelegate(a, b);
                return;
            }
        }

        public void OnPlayWaveDone(int a)
        {
            if (m_OnPlayWaveDoneDelegate != null)
            {
                m_OnPlayWaveDoneDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Forwards a single string unchanged. An empty or null value is handed on as-is rather
        /// than suppressed.
        /// </summary>
        public void OnMsgNOTIFY(string a)
        {
            if (m_OnMsgNOTIFYDelegate != null)
            {
                m_OnMsgNOTIFYDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The parameterless callbacks, from here through OnSuccessToRegister, deliver no data. A
        /// handler that needs context must take it from state it already holds.
        /// </summary>
        public void OnTryingToUnRegister()
        {
            if (m_OnTryingToUnRegisterDelegate != null)
            {
                m_OnTryingToUnRegisterDelegate();
                return;
            }
        }

        public void OnFailToUnRegister()
        {
            if (m_OnFailToUnRegisterDelegate != null)
            {
                m_OnFailToUnRegisterDelegate();
                return;
            }
        }

        public void OnSuccessToUnRegister()
        {
            if (m_OnSuccessToUnRegisterDelegate != null)
            {
                m_OnSuccessToUnRegisterDelegate();
                return;
            }
        }

        public void OnTryingToRegister()
        {
            if (m_OnTryingToRegisterDelegate != null)
            {
                m_OnTryingToRegisterDelegate();
                return;
            }
        }

        public void OnFailToRegister()
        {
            if (m_OnFailToRegisterDelegate != null)
            {
                m_OnFailToRegisterDelegate();
                return;
            }
        }

        public void OnSuccessToRegister()
        {
            if (m_OnSuccessToRegisterDelegate != null)
            {
                m_OnSuccessToRegisterDelegate();
                return;
            }
        }

        /// <summary>
        /// OnFailToConnect, OnConnecting, OnDisconnectCall and OnCallTransferAccepted each carry
        /// one int and are independent. A failed connection raises only its own delegate, not
        /// OnDisconnectCall, unless the caller invokes both.
        /// </summary>
        public void OnFailToConnect(int a)
        {
            if (m_OnFailToConnectDelegate != null)
            {
                m_OnFailToConnectDelegate(a);
                return;
            }
        }

        public void OnConnecting(int a)
        {
            if (m_OnConnectingDelegate != null)
            {
                m_OnConnectingDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Ringing start and stop both pass one string and use separate fields. A handler that
        /// tracks ringing must be attached to both, or it will see one edge only.
        /// </summary>
        public void OnIncomingCallRingingStart(string a)
        {
            if (m_OnIncomingCallRingingStartDelegate != null)
            {
                m_OnIncomingCallRingingStartDelegate(a);
                return;
            }
        }

        public void OnIncomingCallRingingStop(string a)
        {
            if (m_OnIncomingCallRingingStopDelegate != null)
            {
                m_OnIncomingCallRingingStopDelegate(a);
                return;
            }
        }

        public void OnDisconnectCall(int a)
        {
            if (m_OnDisconnectCallDelegate != null)
            {
                m_OnDisconnectCallDelegate(a);
                return;
            }
        }

        public void OnCallTransferAccepted(int a)
        {
            if (m_OnCallTransferAcceptedDelegate != null)
            {
                m_OnCallTransferAcceptedDelegate(a);
                return;
            }
        }

        /// <summary>
        /// The response callbacks all pass (int, int, string), except OnRedirectionResponse, which
        /// adds a fourth string. None falls back to another, so a response with no handler on its
        /// own field is dropped.
        /// </summary>
        public void OnProvisionalResponse(int a, int b, string c)
        {
            if (m_OnProvisionalResponseDelegate != null)
            {
                m_OnProvisionalResponseDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// The two trailing strings are passed in order. Since both are strings, a handler that
        /// swaps them still compiles and silently reads the wrong values.
        /// </summary>
        public void OnRedirectionResponse(int a, int b, string c, string d)
        {
            if (m_OnRedirectionResponseDelegate != null)
            {
                m_OnRedirectionResponseDelegate(a, b, c, d);
                return;
            }
        }

        public void OnRequestFailureResponse(int a, int b, string c)
        {
            if (m_OnRequestFailureResponseDelegate != null)
            {
                m_OnRequestFailureResponseDelegate(a, b, c);
                return;
            }
        }

        public void OnServerFailureResponse(int a, int b, string c)
        {
            if (m_OnServerFailureResponseDelegate != null)
            {
                m_OnServerFailureResponseDelegate(a, b, c);
                return;
            }
        }

        public void OnGeneralFailureResponse(int a, int b, string c)
        {
            if (m_OnGeneralFailureResponseDelegate != null)
            {
                m_OnGeneralFailureResponseDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// Takes int, string, int; this mixed order must match the delegate exactly for the forward
        /// to compile.
        /// </summary>
        public void OnSuccessToConnect(int a, string b, int c)
        {
            if (m_OnSuccessToConnectDelegate != null)
            {
                m_OnSuccessToConnectDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// Five strings are passed positionally, so the handler tells them apart only by position.
        /// Reordering its parameters changes their meaning with no compile error.
        /// </summary>
        public void OnIncomingCall(string a, string b, string c, string d, string e)
        {
            if (m_OnIncomingCallDelegate != null)
            {
                m_OnIncomingCallDelegate(a, b, c, d, e);
                return;
            }
        }

        /// <summary>
        /// The widest callback: a bool, four ints and a string, forwarded in the same order with no
        /// range checks.
        /// </summary>
        public void OnVoiceMailMsg(bool a, int b, int c, int d, int e, string f)
        {
            if (m_OnVoiceMailMsgDelegate != null)
            {
                m_OnVoiceMailMsgDelegate(a, b, c, d, e, f);
                return;
            }
        }

        /// <summary>
        /// The re-register trio is parameterless and separate from OnFailToReRegisterEx, which
        /// carries an int and a string. A failure may reach either field, depending on which method
        /// the caller invokes.
        /// </summary>
        public void OnTryingToReRegister()
        {
            if (m_OnTryingToReRegisterDelegate != null)
            {
                m_OnTryingToReRegisterDelegate();
                return;
            }
        }

        public void OnFailToReRegister()
        {
            if (m_OnFailToReRegisterDelegate != null)
            {
                m_OnFailToReRegisterDelegate();
                return;
            }
        }

        public void OnSuccessToReRegister()
        {
            if (m_OnSuccessToReRegisterDelegate != null)
            {
                m_OnSuccessToReRegisterDelegate();
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; outside assemblies can assign
        /// its public fields but must obtain an instance from that code.
        /// </summary>
        internal _DZalvinorSIPUserAgentOCXEvents_SinkHelper()
        {
            // Starting at 0 and null on every field leaves a fresh sink inert: each callback takes
            // the null branch and returns until a handler is assigned.
            m_dwCookie = 0;
            m_OnFailToTransferDelegate = null;
            m_OnFailToRegisterExDelegate = null;
            m_OnFailToReRegisterExDelegate = null;
            m_OnSessionLostEventDelegate = null;
            m_OnSuccessToHoldDelegate = null;
            m_OnTryingToHoldDelegate = null;
            m_OnFailToHoldDelegate = null;
            m_OnSuccessToUnHoldDelegate = null;
            m_OnTryingToUnHoldDelegate = null;
            m_OnFailToUnHoldDelegate = null;
            m_OnIncomingDiagnosticDelegate = null;
            m_OnOutgoingDiagnosticDelegate = null;
            m_OnDTMFDigitDelegate = null;
            m_OnPlayWaveDoneDelegate = null;
            m_OnMsgNOTIFYDelegate = null;
            m_OnTryingToUnRegisterDelegate = null;
            m_OnFailToUnRegisterDelegate = null;
            m_OnSuccessToUnRegisterDelegate = null;
            m_OnTryingToRegisterDelegate = null;
            m_OnFailToRegisterDelegate = null;
            m_OnSuccessToRegisterDelegate = null;
            m_OnFailToConnectDelegate = null;
            m_OnConnectingDelegate = null;
            m_OnIncomingCallRingingStartDelegate = null;
            m_OnIncomingCallRingingStopDelegate = null;
            m_OnDisconnectCallDelegate = null;
            m_OnCallTransferAcceptedDelegate = null;
            m_OnProvisionalResponseDelegate = null;
            m_OnRedirectionResponseDelegate = null;
            m_OnRequestFailureResponseDelegate = null;
            m_OnServerFailureResponseDelegate = null;
            m_OnGeneralFailureResponseDelegate = null;
            m_OnSuccessToConnectDelegate = null;
            m_OnIncomingCallDelegate = null;
            m_OnVoiceMailMsgDelegate = null;
            m_OnTryingToReRegisterDelegate = null;
            m_OnFailToReRegisterDelegate = null;
            // After this line every delegate field is null, so any handler must be assigned after
            // construction, and a callback that arrives before that is not queued or replayed.
            m_OnSuccessToReRegisterDelegate = null;
        }
    }
}
