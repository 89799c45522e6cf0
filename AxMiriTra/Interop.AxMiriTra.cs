/*
 * Hosts a COM ActiveX control on a Windows Forms surface by deriving from AxHost and exposing the
 * control's methods and events as ordinary .NET members. Calls flow outward: each public method
 * checks the interface field `ocx` and forwards its arguments to the control, returning the
 * control's result unchanged. Events flow inward: a multicaster sink is registered on the
 * control's connection point and calls the internal Raise methods, which invoke the public events.
 * AxHost drives the order: `AttachInterfaces` fills `ocx`, `CreateSink` wires events, and
 * `DetachSink` unwires them. Until `ocx` is set, every method call throws
 * `InvalidActiveXStateException`.
 */
namespace AxMiriTra
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// Double-clicking the control in the forms designer creates a handler for
    /// `OnIncomingDiagnostic`. The class id in `ClsidAttribute` must equal the string passed to the
    /// base constructor, because AxHost uses it to locate and create the COM object.
    /// `DesignTimeVisible` lets the designer show the wrapper on a form.
    /// </summary>
    [DefaultEvent("OnIncomingDiagnostic")]
    [AxHost.ClsidAttribute("{2935849a-3f6a-4df8-8395-cf9ab3be1835}")]
    [DesignTimeVisibleAttribute(true)]
    public class AxZalvinorSIPUserAgentOCX : AxHost
    {
        /// <summary>
        /// Typed COM interface to the hosted control, stored by `AttachInterfaces` and read by
        /// every public method. It stays null until AxHost has created the control and the cast in
        /// `AttachInterfaces` has succeeded. A null here is why methods throw
        /// `InvalidActiveXStateException` instead of failing inside COM.
        /// </summary>
        private MiriTra._DZalvinorSIPUserAgentOCX ocx;
        
        /// <summary>
        /// Sink object that receives the control's event calls. `CreateSink` builds it with a
        /// reference back to this wrapper so it can reach the internal Raise methods below. It is
        /// created before the connection cookie, because the cookie needs a sink to register.
        /// </summary>
        private AxZalvinorSIPUserAgentOCXEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Registration handle for the event connection point, created in `CreateSink`.
        /// `DetachSink` calls `Disconnect` on it so the control stops calling the sink. If
        /// `CreateSink` failed, this stays null and the disconnect attempt throws inside
        /// `DetachSink`'s catch, where it is ignored.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the control's class id to AxHost as a string. No COM object is created here, so
        /// `ocx` is still null after construction. Any method called right after `new` throws
        /// `InvalidActiveXStateException` until AxHost attaches the interfaces.
        /// </summary>
        public AxZalvinorSIPUserAgentOCX() : 
                base("2935849a-3f6a-4df8-8395-cf9ab3be1835")
        {
        }
        
        /// <summary>
        /// Events with a typed argument object receive whatever `sender` and `e` the sink hands to
        /// the matching Raise method. Nothing in this class inspects or changes those arguments
        /// before subscribers see them.
        /// </summary>
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler OnFailToTransfer;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler OnFailToRegisterEx;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler OnFailToReRegisterEx;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler OnSessionLostEvent;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler OnSuccessToHold;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler OnTryingToHold;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler OnFailToHold;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler OnSuccessToUnHold;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler OnTryingToUnHold;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler OnFailToUnHold;
        
        /// <summary>
        /// Marked as the default event by the class attribute, so designer-generated handlers
        /// attach here first. It is raised only through `RaiseOnOnIncomingDiagnostic`.
        /// </summary>
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler OnIncomingDiagnostic;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler OnOutgoingDiagnostic;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler OnDTMFDigit;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler OnPlayWaveDone;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler OnMsgNOTIFY;
        
        /// <summary>
        /// The plain `EventHandler` events carry only `System.EventArgs`, so subscribers learn that
        /// the step happened but receive no detail through this wrapper. The unregister, register
        /// and re-register groups each follow this pattern.
        /// </summary>
        public event System.EventHandler OnTryingToUnRegister;
        
        public event System.EventHandler OnFailToUnRegister;
        
        public event System.EventHandler OnSuccessToUnRegister;
        
        public event System.EventHandler OnTryingToRegister;
        
        public event System.EventHandler OnFailToRegister;
        
        public event System.EventHandler OnSuccessToRegister;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler OnFailToConnect;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler OnConnecting;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler OnIncomingCallRingingStart;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler OnIncomingCallRingingStop;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler OnDisconnectCall;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler OnCallTransferAccepted;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler OnProvisionalResponse;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler OnRedirectionResponse;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler OnRequestFailureResponse;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler OnServerFailureResponse;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler OnGeneralFailureResponse;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler OnSuccessToConnect;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler OnIncomingCall;
        
        public event _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler OnVoiceMailMsg;
        
        /// <summary>
        /// Re-register events mirror the register trio above with the same `EventHandler` shape.
        /// `OnFailToReRegisterEx` is the separate typed variant declared earlier and is raised
        /// independently.
        /// </summary>
        public event System.EventHandler OnTryingToReRegister;
        
        public event System.EventHandler OnFailToReRegister;
        
        public event System.EventHandler OnSuccessToReRegister;
        
        /// <summary>
        /// Every public method follows the same guard-then-forward pattern. If `ocx` is null, it
        /// throws `InvalidActiveXStateException` carrying its own name and `MethodInvoke`.
        /// Otherwise it returns the control's value as is. For example, calling this before the
        /// control exists throws with the name `GetDTMFVolume`, and no COM call is made.
        /// </summary>
        public virtual int GetDTMFVolume()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetDTMFVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The integer comes straight from the control; this wrapper applies no range check or
            // scaling to it.
            int retVal = this.ocx.GetDTMFVolume();
            return retVal;
        }
        
        /// <summary>
        /// Arguments are forwarded in the exact order received, ending with `useSoundDevice` and
        /// `totalLine`. A false result from the control is returned as false, not turned into an
        /// exception. Callers must check the bool to detect failure.
        /// </summary>
        public virtual bool Initialize(bool bindToListenIP, string listenIP, int listenPort, string fromURI, string sIPOutBoundProxy, string sIPProxy, string loginId, string loginPwd, bool useSoundDevice, int totalLine)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Initialize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.Initialize(bindToListenIP, listenIP, listenPort, fromURI, sIPOutBoundProxy, sIPProxy, loginId, loginPwd, useSoundDevice, totalLine);
            return retVal;
        }
        
        /// <summary>
        /// `lineNo`, `recordVoice` and `recordCompress` pass through untouched. Whether recording
        /// started is known only from the returned bool. `IsRecording`, `StopRecording`,
        /// `ResetRecording` and `SaveRecordingToWaveFile` below take the same `lineNo`.
        /// </summary>
        public virtual bool StartRecording(int lineNo, int recordVoice, bool recordCompress)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("StartRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.StartRecording(lineNo, recordVoice, recordCompress);
            return retVal;
        }
        
        /// <summary>
        /// The microphone and speaker level getters take no arguments and return the control's
        /// integer directly. Any meaning of the range is decided by the control, not here.
        /// </summary>
        public virtual int GetMicSoundLevel()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetMicSoundLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetMicSoundLevel();
            return retVal;
        }
        
        public virtual int GetSpkSoundLevel()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetSpkSoundLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetSpkSoundLevel();
            return retVal;
        }
        
        /// <summary>
        /// The outbound and inbound codec getters both take `lineNo` and return an integer code.
        /// The same `codecNo` numbering is used by `SelectVoiceCodec` and `DeselectVoiceCodec`
        /// further down, all passed through unchanged.
        /// </summary>
        public virtual int GetOutboundCodec(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetOutboundCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetOutboundCodec(lineNo);
            return retVal;
        }
        
        public virtual int GetInboundCodec(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetInboundCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetInboundCodec(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// `bindToRTPRxIP`, `rTPRxIP` and `rTPRxPort` go to the control in this order alongside
        /// `lineNo`. The bool result is the only signal of success. `IsLineOpen` and `CloseLine`
        /// use the same line index.
        /// </summary>
        public virtual bool OpenLine(int lineNo, bool bindToRTPRxIP, string rTPRxIP, int rTPRxPort)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OpenLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.OpenLine(lineNo, bindToRTPRxIP, rTPRxIP, rTPRxPort);
            return retVal;
        }
        
        /// <summary>
        /// The device counts from these two getters pair with the name getters below, which take a
        /// `deviceId`. The same `deviceId` values are passed as `inputDeviceId` and
        /// `outputDeviceId` to `DialCall`, `Connect` and `AcceptCall`.
        /// </summary>
        public virtual int GetAudioInDevTotal()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioInDevTotal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetAudioInDevTotal();
            return retVal;
        }
        
        public virtual int GetAudioOutDevTotal()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioOutDevTotal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetAudioOutDevTotal();
            return retVal;
        }
        
        /// <summary>
        /// Returns the control's string for the given output `deviceId` without trimming or null
        /// substitution. The input-device variant below works the same way.
        /// </summary>
        public virtual string GetAudioOutDevName(int deviceId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioOutDevName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetAudioOutDevName(deviceId);
            return retVal;
        }
        
        public virtual string GetAudioInDevName(int deviceId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioInDevName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetAudioInDevName(deviceId);
            return retVal;
        }
        
        /// <summary>
        /// Both version getters return the control's strings as is. They are useful for logging,
        /// since this class adds no formatting.
        /// </summary>
        public virtual string GetVersionSDK()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetVersionSDK", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetVersionSDK();
            return retVal;
        }
        
        public virtual string GetVersionFile()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetVersionFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetVersionFile();
            return retVal;
        }
        
        /// <summary>
        /// Passes two line indexes in the order given. Swapping `lineNoA` and `lineNoB` changes
        /// what the control receives, since the wrapper does not normalise their order.
        /// </summary>
        public virtual bool JoinTwoLine(int lineNoA, int lineNoB)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("JoinTwoLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.JoinTwoLine(lineNoA, lineNoB);
            return retVal;
        }
        
        /// <summary>
        /// Has no return value, so the only failure this wrapper can surface is the null-`ocx`
        /// exception. The `minute` value is forwarded without validation.
        /// </summary>
        public virtual void SetSessionLostTick(int minute)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetSessionLostTick", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetSessionLostTick(minute);
        }
        
        /// <summary>
        /// The per-line speaker and microphone mutes take `lineNo` and an `enable` flag. They
        /// differ from the global `MuteSpk` and `MuteMic` further down, which take only a `mute`
        /// flag.
        /// </summary>
        public virtual bool MuteLineSPK(int lineNo, bool enable)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("MuteLineSPK", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.MuteLineSPK(lineNo, enable);
            return retVal;
        }
        
        public virtual bool MuteLineMIC(int lineNo, bool enable)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("MuteLineMIC", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.MuteLineMIC(lineNo, enable);
            return retVal;
        }
        
        /// <summary>
        /// `SetSpkSoftVolume` and `SetSpkVolume` both forward a `volume` integer to different
        /// control methods. This wrapper does not relate one to the other.
        /// </summary>
        public virtual bool SetSpkSoftVolume(int volume)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetSpkSoftVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetSpkSoftVolume(volume);
            return retVal;
        }
        
        /// <summary>
        /// Returns the control's call identifier string for `lineNo`. `AcceptCall` and `RejectCall`
        /// take a `callId` string, so values obtained from the control can be passed back to them
        /// unchanged.
        /// </summary>
        public virtual string GetCallId(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetCallId", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetCallId(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// Takes twelve arguments in a different order from `Initialize`. Here `sIPProxy` comes
        /// before `sIPOutBoundProxy`, while `Initialize` takes `sIPOutBoundProxy` first. Keep each
        /// caller's argument order matched to the method it calls.
        /// </summary>
        public virtual bool InitializeEx(bool bindToListenIP, string listenIP, int listenPort, string userName, string login, string loginPwd, string displayName, string domainRealm, string sIPProxy, string sIPOutBoundProxy, bool useSoundDevice, int totalLine)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("InitializeEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.InitializeEx(bindToListenIP, listenIP, listenPort, userName, login, loginPwd, displayName, domainRealm, sIPProxy, sIPOutBoundProxy, useSoundDevice, totalLine);
            return retVal;
        }
        
        /// <summary>
        /// `dialNo` is a string forwarded unchanged, together with a line index and the two device
        /// ids. `Connect` below has the same shape but forwards `toURI` to a different control
        /// method.
        /// </summary>
        public virtual bool DialCall(int lineNo, string dialNo, int inputDeviceId, int outputDeviceId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DialCall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DialCall(lineNo, dialNo, inputDeviceId, outputDeviceId);
            return retVal;
        }
        
        /// <summary>
        /// Forwards `toUserName`, while `TransferCall` further down forwards `toURI`. Failure
        /// reported by the control arrives as false here, and the control may also raise
        /// `OnFailToTransfer` through the event path.
        /// </summary>
        public virtual bool TransferCallEx(int lineNo, string toUserName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("TransferCallEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.TransferCallEx(lineNo, toUserName);
            return retVal;
        }
        
        public virtual int GetSpkVolume()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetSpkVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetSpkVolume();
            return retVal;
        }
        
        /// <summary>
        /// Forwards the requested speaker volume and returns the control's verdict. The getter
        /// above reads the current value back.
        /// </summary>
        public virtual bool SetSpkVolume(int volume)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetSpkVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetSpkVolume(volume);
            return retVal;
        }
        
        public virtual bool EnableMicBoost()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableMicBoost", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.EnableMicBoost();
            return retVal;
        }
        
        public virtual bool DisableMicBoost()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableMicBoost", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DisableMicBoost();
            return retVal;
        }
        
        public virtual bool IsMicBoostEnable()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsMicBoostEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsMicBoostEnable();
            return retVal;
        }
        
        /// <summary>
        /// `EnableAGC` forwards a `level` argument, while `DisableAGC` takes none. The mic-boost
        /// and echo/noise toggles nearby follow the same enable/disable pairing, each checking
        /// `ocx` on its own.
        /// </summary>
        public virtual bool EnableAGC(int level)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableAGC", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.EnableAGC(level);
            return retVal;
        }
        
        public virtual bool DisableAGC()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableAGC", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DisableAGC();
            return retVal;
        }
        
        public virtual bool EnableEchoNoiseCancellation()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableEchoNoiseCancellation", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.EnableEchoNoiseCancellation();
            return retVal;
        }
        
        public virtual bool DisableEchoNoiseCancellation()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableEchoNoiseCancellation", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DisableEchoNoiseCancellation();
            return retVal;
        }
        
        /// <summary>
        /// Query methods like this one call the control every time and keep no cached state.
        /// Repeated calls always reflect the control's current answer.
        /// </summary>
        public virtual bool IsRecording(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsRecording(lineNo);
            return retVal;
        }
        
        public virtual bool StopRecording(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("StopRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.StopRecording(lineNo);
            return retVal;
        }
        
        public virtual bool ResetRecording(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ResetRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.ResetRecording(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// `fileName` is passed to the control without any path check or existence test in this
        /// wrapper.
        /// </summary>
        public virtual bool SaveRecordingToWaveFile(int lineNo, string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SaveRecordingToWaveFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SaveRecordingToWaveFile(lineNo, fileName);
            return retVal;
        }
        
        public virtual bool IsWaveFilePlaying(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsWaveFilePlaying", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsWaveFilePlaying(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// The wave playback methods take `lineNo` first. The open, start, pause, skip, stop and
        /// position calls are separate COM calls, and this class enforces no order among them.
        /// `OnPlayWaveDone` reports completion through the event path.
        /// </summary>
        public virtual bool PlayWaveOpen(int lineNo, string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWaveOpen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.PlayWaveOpen(lineNo, fileName);
            return retVal;
        }
        
        /// <summary>
        /// `seconds` is forwarded as an integer with no bounds check against `PlayWaveTotalTime`.
        /// Any clamping is left to the control.
        /// </summary>
        public virtual bool PlayWaveSkipTo(int lineNo, int seconds)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWaveSkipTo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.PlayWaveSkipTo(lineNo, seconds);
            return retVal;
        }
        
        public virtual int PlayWaveTotalTime(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWaveTotalTime", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.PlayWaveTotalTime(lineNo);
            return retVal;
        }
        
        public virtual bool PlayWavePause(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWavePause", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.PlayWavePause(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// The `listen` flag is forwarded alongside `lineNo` with no interpretation in this
        /// wrapper.
        /// </summary>
        public virtual bool PlayWaveStart(int lineNo, bool listen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWaveStart", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.PlayWaveStart(lineNo, listen);
            return retVal;
        }
        
        public virtual bool PlayWaveStop(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWaveStop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.PlayWaveStop(lineNo);
            return retVal;
        }
        
        public virtual int PlayWavePosition(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("PlayWavePosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.PlayWavePosition(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// The do-not-disturb pair has no return value, so callers get no success indication. Only
        /// the null-`ocx` guard can fail visibly here.
        /// </summary>
        public virtual void EnableDonotDisturb()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableDonotDisturb", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.EnableDonotDisturb();
        }
        
        public virtual void DisableDonotDisturb()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableDonotDisturb", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DisableDonotDisturb();
        }
        
        /// <summary>
        /// `value` is forwarded as a plain integer. `GetTOS` returns whatever the control reports
        /// for the same `lineNo`.
        /// </summary>
        public virtual bool SetTOS(int lineNo, int value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetTOS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetTOS(lineNo, value);
            return retVal;
        }
        
        public virtual int GetTOS(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetTOS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetTOS(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// The forced in-band DTMF setting is toggled per line through two separate calls.
        /// `SetDTMFVolume` and `GetDTMFVolume` are global and take no line index.
        /// </summary>
        public virtual bool EnableForceInbandDTMF(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableForceInbandDTMF", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.EnableForceInbandDTMF(lineNo);
            return retVal;
        }
        
        public virtual bool DisableForceInbandDTMF(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableForceInbandDTMF", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DisableForceInbandDTMF(lineNo);
            return retVal;
        }
        
        public virtual bool SetDTMFVolume(int volume)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetDTMFVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetDTMFVolume(volume);
            return retVal;
        }
        
        /// <summary>
        /// Forwards the shutdown call with no return value. Afterwards `ocx` stays non-null, so
        /// later methods still reach the control instead of throwing the wrapper's state exception.
        /// </summary>
        public virtual void UnInitialize()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("UnInitialize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.UnInitialize();
        }

        /// <summary>
        /// The key string is passed through exactly as given, and the returned bool is the only
        /// indication of acceptance.
        /// </summary>
        public virtual bool SetLicenceKey(string licenceKey)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetLicenceKey", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetLicenceKey(licenceKey);
            return retVal;
        }
        
        /// <summary>
        /// Returns the control's last error code as an integer, untranslated. Read it after a
        /// method returns false to learn more.
        /// </summary>
        public virtual int GetZalvinorObjectError()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetZalvinorObjectError", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetZalvinorObjectError();
            return retVal;
        }
        
        /// <summary>
        /// Line-level calls like this one pass only `lineNo`. Validity of the index is judged by
        /// the control, and the wrapper does not range-check it.
        /// </summary>
        public virtual bool CloseLine(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CloseLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.CloseLine(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// Forwards the destination URI and the input and output device ids. Progress and outcome
        /// are also reported through `OnConnecting`, `OnSuccessToConnect` or `OnFailToConnect` once
        /// the sink is connected.
        /// </summary>
        public virtual bool Connect(int lineNo, string toURI, int inputDeviceId, int outputDeviceId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Connect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.Connect(lineNo, toURI, inputDeviceId, outputDeviceId);
            return retVal;
        }
        
        public virtual bool Disconnect(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Disconnect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.Disconnect(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// Forwards `callId` with the target line and device ids. `callId` is not checked for null
        /// or empty here.
        /// </summary>
        public virtual bool AcceptCall(int lineNo, string callId, int inputDeviceId, int outputDeviceId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AcceptCall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.AcceptCall(lineNo, callId, inputDeviceId, outputDeviceId);
            return retVal;
        }
        
        /// <summary>
        /// Takes only `callId` with no line index, unlike `AcceptCall`.
        /// </summary>
        public virtual bool RejectCall(string callId)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RejectCall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.RejectCall(callId);
            return retVal;
        }
        
        /// <summary>
        /// Forwards `toURI` for the given line. `TransferCallEx` above takes a user name instead.
        /// </summary>
        public virtual bool TransferCall(int lineNo, string toURI)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("TransferCall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.TransferCall(lineNo, toURI);
            return retVal;
        }
        
        /// <summary>
        /// Hold and unhold results come back both as this bool and, when events are wired, through
        /// the trying, success and failure hold events.
        /// </summary>
        public virtual bool HoldLine(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("HoldLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.HoldLine(lineNo);
            return retVal;
        }
        
        public virtual bool UnHoldLine(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("UnHoldLine", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.UnHoldLine(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// `expire` is forwarded unchanged. Registration progress is also signalled by the register
        /// and re-register events if the sink was connected.
        /// </summary>
        public virtual bool RegisterToProxy(int expire)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RegisterToProxy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.RegisterToProxy(expire);
            return retVal;
        }
        
        /// <summary>
        /// Takes no arguments. The outcome is also reported by the unregister trio of events.
        /// </summary>
        public virtual bool UnRegisterToProxy()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("UnRegisterToProxy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.UnRegisterToProxy();
            return retVal;
        }
        
        /// <summary>
        /// The three line-state queries each make an independent COM call, so their answers are not
        /// a single consistent snapshot.
        /// </summary>
        public virtual bool IsLineOpen(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsLineOpen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsLineOpen(lineNo);
            return retVal;
        }
        
        public virtual bool IsLineHold(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsLineHold", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsLineHold(lineNo);
            return retVal;
        }
        
        public virtual bool IsLineBusy(int lineNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsLineBusy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.IsLineBusy(lineNo);
            return retVal;
        }
        
        /// <summary>
        /// `seconds` is forwarded, and the bool result comes from the control. `DisableKeepAlive`
        /// returns nothing.
        /// </summary>
        public virtual bool EnableKeepAlive(int seconds)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EnableKeepAlive", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.EnableKeepAlive(seconds);
            return retVal;
        }
        
        public virtual void DisableKeepAlive()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DisableKeepAlive", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DisableKeepAlive();
        }
        
        /// <summary>
        /// The deselect-all and select-all codec calls return nothing. The per-codec select and
        /// deselect calls below return bools, so only those can report an unknown `codecNo`.
        /// </summary>
        public virtual void DeselectAllVoiceCodec()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DeselectAllVoiceCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.DeselectAllVoiceCodec();
        }
        
        public virtual void SelectAllVoiceCodec()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SelectAllVoiceCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SelectAllVoiceCodec();
        }
        
        /// <summary>
        /// `codecNo` is forwarded as is, with the same numbering that the codec getters return.
        /// </summary>
        public virtual bool SelectVoiceCodec(int codecNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SelectVoiceCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SelectVoiceCodec(codecNo);
            return retVal;
        }
        
        public virtual bool DeselectVoiceCodec(int codecNo)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DeselectVoiceCodec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DeselectVoiceCodec(codecNo);
            return retVal;
        }
        
        /// <summary>
        /// Returns the control's address string without parsing it.
        /// </summary>
        public virtual string GetMyIP()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetMyIP", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string retVal = this.ocx.GetMyIP();
            return retVal;
        }
        
        /// <summary>
        /// `digit` is a string forwarded unchanged, so multi-character input reaches the control as
        /// given.
        /// </summary>
        public virtual bool DigitDTMF(int lineNo, string digit)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("DigitDTMF", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.DigitDTMF(lineNo, digit);
            return retVal;
        }
        
        /// <summary>
        /// Global mute flags, unlike the per-line `MuteLineMIC` and `MuteLineSPK` above.
        /// </summary>
        public virtual bool MuteMic(bool mute)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("MuteMic", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.MuteMic(mute);
            return retVal;
        }
        
        public virtual bool MuteSpk(bool mute)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("MuteSpk", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.MuteSpk(mute);
            return retVal;
        }
        
        /// <summary>
        /// Microphone volume get and set mirror the speaker pair. Values pass through unchanged in
        /// both directions.
        /// </summary>
        public virtual int GetMicVolume()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetMicVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            int retVal = this.ocx.GetMicVolume();
            return retVal;
        }
        
        public virtual bool SetMicVolume(int volume)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetMicVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            bool retVal = this.ocx.SetMicVolume(volume);
            return retVal;
        }
        
        /// <summary>
        /// AxHost calls this to hook up events. The multicaster must exist before the cookie
        /// because the cookie registers it on the control's connection point for the events
        /// interface. This relies on `ocx` already holding the control.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // Passing `this` lets the sink reach the internal Raise methods of this wrapper.
                this.eventMulticaster = new AxZalvinorSIPUserAgentOCXEventMulticaster(this);
                // If this registration throws, the empty catch below hides it. The control then
                // works for method calls, but no event ever reaches subscribers and no error is
                // reported.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MiriTra._DZalvinorSIPUserAgentOCXEvents));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Unhooks the event sink by disconnecting the cookie. If `CreateSink` never produced a
        /// cookie, the null dereference is caught and ignored, so detaching never propagates an
        /// exception.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // After this succeeds, the control no longer calls the multicaster, so no Raise
                // method fires.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this once the COM object exists, to fetch its typed interface.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // `GetOcx` returns the hosted COM object, and the cast picks the control's method
                // interface. If the cast fails, the exception is swallowed and `ocx` stays null,
                // so every public method later throws `InvalidActiveXStateException` instead of
                // reaching the control.
                this.ocx = ((MiriTra._DZalvinorSIPUserAgentOCX)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        
        /// <summary>
        /// Raise methods are internal so the sink in this assembly can reach them, while outside
        /// code can only subscribe. Each one checks its event for null before invoking it, because
        /// invoking a null delegate would throw `NullReferenceException`.
        /// </summary>
        internal void RaiseOnOnFailToTransfer(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent e)
        {
            // With zero subscribers the event is skipped silently. With two handlers attached, the
            // multicast delegate calls both in the order they subscribed, and an exception from
            // the first stops the second.
            if ((this.OnFailToTransfer != null))
            {
                this.OnFailToTransfer(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToRegisterEx(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent e)
        {
            if ((this.OnFailToRegisterEx != null))
            {
                this.OnFailToRegisterEx(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToReRegisterEx(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent e)
        {
            if ((this.OnFailToReRegisterEx != null))
            {
                this.OnFailToReRegisterEx(sender, e);
            }
        }
        
        internal void RaiseOnOnSessionLostEvent(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent e)
        {
            if ((this.OnSessionLostEvent != null))
            {
                this.OnSessionLostEvent(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccessToHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent e)
        {
            if ((this.OnSuccessToHold != null))
            {
                this.OnSuccessToHold(sender, e);
            }
        }
        
        internal void RaiseOnOnTryingToHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent e)
        {
            if ((this.OnTryingToHold != null))
            {
                this.OnTryingToHold(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent e)
        {
            if ((this.OnFailToHold != null))
            {
                this.OnFailToHold(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccessToUnHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent e)
        {
            if ((this.OnSuccessToUnHold != null))
            {
                this.OnSuccessToUnHold(sender, e);
            }
        }
        
        internal void RaiseOnOnTryingToUnHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent e)
        {
            if ((this.OnTryingToUnHold != null))
            {
                this.OnTryingToUnHold(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToUnHold(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent e)
        {
            if ((this.OnFailToUnHold != null))
            {
                this.OnFailToUnHold(sender, e);
            }
        }
        
        /// <summary>
        /// Raises the designer's default event. `sender` and the diagnostic argument object are
        /// handed over exactly as the sink supplied them.
        /// </summary>
        internal void RaiseOnOnIncomingDiagnostic(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent e)
        {
            if ((this.OnIncomingDiagnostic != null))
            {
                this.OnIncomingDiagnostic(sender, e);
            }
        }
        
        internal void RaiseOnOnOutgoingDiagnostic(object sender, _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent e)
        {
            if ((this.OnOutgoingDiagnostic != null))
            {
                this.OnOutgoingDiagnostic(sender, e);
            }
        }
        
        internal void RaiseOnOnDTMFDigit(object sender, _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent e)
        {
            if ((this.OnDTMFDigit != null))
            {
                this.OnDTMFDigit(sender, e);
            }
        }
        
        internal void RaiseOnOnPlayWaveDone(object sender, _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent e)
        {
            if ((this.OnPlayWaveDone != null))
            {
                this.OnPlayWaveDone(sender, e);
            }
        }
        
        internal void RaiseOnOnMsgNOTIFY(object sender, _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent e)
        {
            if ((this.OnMsgNOTIFY != null))
            {
                this.OnMsgNOTIFY(sender, e);
            }
        }
        
        /// <summary>
        /// The `EventArgs`-based Raise methods follow the same null check. They forward
        /// `System.EventArgs` from the sink unchanged, so subscribers receive no extra data.
        /// </summary>
        internal void RaiseOnOnTryingToUnRegister(object sender, System.EventArgs e)
        {
            if ((this.OnTryingToUnRegister != null))
            {
                this.OnTryingToUnRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToUnRegister(object sender, System.EventArgs e)
        {
            if ((this.OnFailToUnRegister != null))
            {
                this.OnFailToUnRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccessToUnRegister(object sender, System.EventArgs e)
        {
            if ((this.OnSuccessToUnRegister != null))
            {
                this.OnSuccessToUnRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnTryingToRegister(object sender, System.EventArgs e)
        {
            if ((this.OnTryingToRegister != null))
            {
                this.OnTryingToRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToRegister(object sender, System.EventArgs e)
        {
            if ((this.OnFailToRegister != null))
            {
                this.OnFailToRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccessToRegister(object sender, System.EventArgs e)
        {
            if ((this.OnSuccessToRegister != null))
            {
                this.OnSuccessToRegister(sender, e);
            }
        }
        
        /// <summary>
        /// Typed failure events like this one pass the control's argument object through unchanged,
        /// so handlers read any failure detail directly from `e`.
        /// </summary>
        internal void RaiseOnOnFailToConnect(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent e)
        {
            if ((this.OnFailToConnect != null))
            {
                this.OnFailToConnect(sender, e);
            }
        }
        
        internal void RaiseOnOnConnecting(object sender, _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent e)
        {
            if ((this.OnConnecting != null))
            {
                this.OnConnecting(sender, e);
            }
        }
        
        internal void RaiseOnOnIncomingCallRingingStart(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent e)
        {
            if ((this.OnIncomingCallRingingStart != null))
            {
                this.OnIncomingCallRingingStart(sender, e);
            }
        }
        
        internal void RaiseOnOnIncomingCallRingingStop(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent e)
        {
            if ((this.OnIncomingCallRingingStop != null))
            {
                this.OnIncomingCallRingingStop(sender, e);
            }
        }
        
        internal void RaiseOnOnDisconnectCall(object sender, _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent e)
        {
            if ((this.OnDisconnectCall != null))
            {
                this.OnDisconnectCall(sender, e);
            }
        }
        
        internal void RaiseOnOnCallTransferAccepted(object sender, _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent e)
        {
            if ((this.OnCallTransferAccepted != null))
            {
                this.OnCallTransferAccepted(sender, e);
            }
        }
        
        internal void RaiseOnOnProvisionalResponse(object sender, _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent e)
        {
            if ((this.OnProvisionalResponse != null))
            {
                this.OnProvisionalResponse(sender, e);
            }
        }
        
        internal void RaiseOnOnRedirectionResponse(object sender, _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent e)
        {
            if ((this.OnRedirectionResponse != null))
            {
                this.OnRedirectionResponse(sender, e);
            }
        }
        
        internal void RaiseOnOnRequestFailureResponse(object sender, _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent e)
        {
            if ((this.OnRequestFailureResponse != null))
            {
                this.OnRequestFailureResponse(sender, e);
            }
        }
        
        internal void RaiseOnOnServerFailureResponse(object sender, _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent e)
        {
            if ((this.OnServerFailureResponse != null))
            {
                this.OnServerFailureResponse(sender, e);
            }
        }
        
        internal void RaiseOnOnGeneralFailureResponse(object sender, _DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEvent e)
        {
            if ((this.OnGeneralFailureResponse != null))
            {
                this.OnGeneralFailureResponse(sender, e);
            }
        }
        
        internal void RaiseOnOnSuccessToConnect(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent e)
        {
            if ((this.OnSuccessToConnect != null))
            {
                this.OnSuccessToConnect(sender, e);
            }
        }
        
        /// <summary>
        /// Forwards the incoming-call notification to subscribers. Any identifier the handler needs
        /// for `AcceptCall` or `RejectCall` must come from the argument object `e`.
        /// </summary>
        internal void RaiseOnOnIncomingCall(object sender, _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent e)
        {
            if ((this.OnIncomingCall != null))
            {
                this.OnIncomingCall(sender, e);
            }
        }
        
        internal void RaiseOnOnVoiceMailMsg(object sender, _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent e)
        {
            if ((this.OnVoiceMailMsg != null))
            {
                this.OnVoiceMailMsg(sender, e);
            }
        }
        
        /// <summary>
        /// The re-register Raise methods carry plain `EventArgs`, matching the register and
        /// unregister groups.
        /// </summary>
        internal void RaiseOnOnTryingToReRegister(object sender, System.EventArgs e)
        {
            if ((this.OnTryingToReRegister != null))
            {
                this.OnTryingToReRegister(sender, e);
            }
        }
        
        internal void RaiseOnOnFailToReRegister(object sender, System.EventArgs e)
        {
            if ((this.OnFailToReRegister != null))
            {
                this.OnFailToReRegister(sender, e);
            }
        }
        
        /// <summary>
        /// Raises the last of the re-register trio with the same null check. If no handler is
        /// attached, the notification is dropped with no error.
        /// </summary>
        internal void RaiseOnOnSuccessToReRegister(object sender, System.EventArgs e)
        {
            if ((this.OnSuccessToReRegister != null))
            {
                this.OnSuccessToReRegister(sender, e);
            }
        }
    }
}
