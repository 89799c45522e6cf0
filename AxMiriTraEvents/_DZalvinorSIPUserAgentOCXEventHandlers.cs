/*
 * Declares one handler delegate type for each callback that carries data, so subscribers receive
 * that callback's argument class without a cast. Every delegate takes an object sender first and
 * returns void. The callbacks that carry no data pass a plain EventArgs and have no delegate here.
 */
namespace AxMiriTra {
    /// <summary>
    /// The sender is typed as object, so a handler that needs the wrapper must cast it.
    /// </summary>
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent e);
    /// <summary>
    /// The argument class holds the digit as a string, not a char.
    /// </summary>
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEvent e);
    /// <summary>
    /// The argument class exposes the caller details as five public string fields.
    /// </summary>
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent e);
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent e);
    /// <summary>
    /// Its argument class carries one flag and four counts, which handlers receive exactly as the
    /// callback reported them.
    /// </summary>
    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent e);
}
