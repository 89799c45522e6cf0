#pragma warning disable 1591

namespace MiriTra
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport means the type describes an existing COM interface. The runtime uses the Guid as
    /// the interface ID when the control's object is cast to this type, so it must equal the ID the
    /// control exposes. TypeLibType 4112 combines the hidden and dispatchable flags. InterfaceType
    /// 2 is InterfaceIsIDispatch, so calls go through IDispatch::Invoke by DispId, not through
    /// vtable slots. A failing HRESULT from Invoke surfaces as a managed exception, not through the
    /// bool, int or string results.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4112)))]
    [System.Runtime.InteropServices.GuidAttribute("9858F01E-3474-40B6-996B-7867195B6A6C")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    public interface _DZalvinorSIPUserAgentOCX {
        
        /// <summary>
        /// Members are found by DispId alone, and the IDs run from 1 to 79 in declaration order
        /// with no gaps. Moving a declaration changes nothing. Changing a number silently calls a
        /// different member of the control, or none.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void UnInitialize();
        
        /// <summary>
        /// The key is handed over as a BSTR. Its result, like every bool result here, comes
        /// straight from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool SetLicenceKey([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string LicenceKey);
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        int GetZalvinorObjectError();
        
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        bool CloseLine(int LineNo);
        
        /// <summary>
        /// Dispatch arguments are positional, so LineNo, ToURI, InputDeviceId and OutputDeviceId
        /// must stay in the control's order. Nothing on this side checks the line number or device
        /// IDs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        bool Connect(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ToURI, int InputDeviceId, int OutputDeviceId);
        
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        bool Disconnect(int LineNo);
        
        /// <summary>
        /// AcceptCall takes both a line number and a CallId string, while RejectCall below takes
        /// only the CallId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        bool AcceptCall(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string CallId, int InputDeviceId, int OutputDeviceId);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        bool RejectCall([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string CallId);
        
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        bool TransferCall(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ToURI);
        
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        bool HoldLine(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        bool UnHoldLine(int LineNo);
        
        /// <summary>
        /// Expire is passed through as a plain int, with no unit or range enforced here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        bool RegisterToProxy(int Expire);
        
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        bool UnRegisterToProxy();
        
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        bool IsLineOpen(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        bool IsLineHold(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        bool IsLineBusy(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        bool EnableKeepAlive(int Seconds);
        
        /// <summary>
        /// This member and the other void members return nothing, so a caller gets no result from
        /// them unless Invoke fails.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        void DisableKeepAlive();
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        void DeselectAllVoiceCodec();
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        void SelectAllVoiceCodec();
        
        /// <summary>
        /// Codecs are chosen by integer number. The same kind of number comes back from
        /// GetOutboundCodec and GetInboundCodec per line.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        bool SelectVoiceCodec(int CodecNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        bool DeselectVoiceCodec(int CodecNo);
        
        /// <summary>
        /// The return: target puts the BStr marshalling on the result, not on a parameter. The
        /// other string-returning members use the same pattern.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetMyIP();
        
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        bool DigitDTMF(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Digit);
        
        /// <summary>
        /// MuteMic and MuteSpk take only a flag, with no line number. MuteLineMIC and MuteLineSPK
        /// further down take a line number as well.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        bool MuteMic(bool Mute);
        
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        bool MuteSpk(bool Mute);
        
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        int GetMicVolume();
        
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        bool SetMicVolume(int Volume);
        
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        int GetSpkVolume();
        
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        bool SetSpkVolume(int Volume);
        
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        bool EnableMicBoost();
        
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        bool DisableMicBoost();
        
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        bool IsMicBoostEnable();
        
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        bool EnableAGC(int Level);
        
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        bool DisableAGC();
        
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        bool EnableEchoNoiseCancellation();
        
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        bool DisableEchoNoiseCancellation();
        
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        bool IsRecording(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        bool StopRecording(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        bool ResetRecording(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        bool SaveRecordingToWaveFile(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        bool IsWaveFilePlaying(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        bool PlayWaveOpen(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Seconds and the int results of PlayWaveTotalTime and PlayWavePosition are plain ints. No
        /// unit conversion happens in this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        bool PlayWaveSkipTo(int LineNo, int Seconds);
        
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        int PlayWaveTotalTime(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        bool PlayWavePause(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        bool PlayWaveStart(int LineNo, bool Listen);
        
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        bool PlayWaveStop(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        int PlayWavePosition(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        void EnableDonotDisturb();
        
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        void DisableDonotDisturb();
        
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        bool SetTOS(int LineNo, int Value);
        
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        int GetTOS(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        bool EnableForceInbandDTMF(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        bool DisableForceInbandDTMF(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        bool SetDTMFVolume(int Volume);
        
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        int GetDTMFVolume();
        
        /// <summary>
        /// The ten arguments are positional: three setup values, five BSTRs, then UseSoundDevice
        /// and TotalLine. Note that SIPOutBoundProxy comes before SIPProxy here, while InitializeEx
        /// lists SIPProxy first. Swapping two same-typed strings still compiles and passes them to
        /// the wrong slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        bool Initialize(bool BindToListenIP, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ListenIP, int ListenPort, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FromURI, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SIPOutBoundProxy, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SIPProxy, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string LoginId, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string LoginPwd, bool UseSoundDevice, int TotalLine);
        
        /// <summary>
        /// RecordVoice is an int, not a bool, while RecordCompress is a bool. Passing them in the
        /// wrong order still compiles, because the runtime turns each argument into a variant.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        bool StartRecording(int LineNo, int RecordVoice, bool RecordCompress);
        
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        int GetMicSoundLevel();
        
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        int GetSpkSoundLevel();
        
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        int GetOutboundCodec(int LineNo);
        
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        int GetInboundCodec(int LineNo);
        
        /// <summary>
        /// The line is opened with its own bind flag, address and port, separate from the listen
        /// address given to Initialize or InitializeEx.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        bool OpenLine(int LineNo, bool BindToRTPRxIP, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string RTPRxIP, int RTPRxPort);
        
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        int GetAudioInDevTotal();
        
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        int GetAudioOutDevTotal();
        
        /// <summary>
        /// GetAudioOutDevName is declared before GetAudioInDevName, unlike the device-count pair
        /// above. Each name stays tied to its own DispId, 67 for output and 68 for input.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetAudioOutDevName(int DeviceId);
        
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetAudioInDevName(int DeviceId);
        
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetVersionSDK();
        
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetVersionFile();
        
        /// <summary>
        /// This is the only member that takes two line numbers, LineNoA and LineNoB.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        bool JoinTwoLine(int LineNoA, int LineNoB);
        
        /// <summary>
        /// The parameter is named Minute and passed as a raw int. It returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        void SetSessionLostTick(int Minute);
        
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        bool MuteLineSPK(int LineNo, bool Enable);
        
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        bool MuteLineMIC(int LineNo, bool Enable);
        
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        bool SetSpkSoftVolume(int Volume);
        
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetCallId(int LineNo);
        
        /// <summary>
        /// The twelve arguments differ from Initialize's. FromURI and LoginId give way to UserName,
        /// Login, DisplayName and DomainRealm, and the two proxy strings come in the opposite
        /// order. The last two arguments, UseSoundDevice and TotalLine, match.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        bool InitializeEx(bool BindToListenIP, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ListenIP, int ListenPort, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Login, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string LoginPwd, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string DisplayName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string DomainRealm, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SIPProxy, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string SIPOutBoundProxy, bool UseSoundDevice, int TotalLine);
        
        /// <summary>
        /// DialCall has the same parameter shape as Connect (line, string, two device IDs) but its
        /// own DispId, 78 against 5. Calling one in place of the other compiles without complaint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        bool DialCall(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string DialNo, int InputDeviceId, int OutputDeviceId);
        
        /// <summary>
        /// TransferCallEx takes a user name where TransferCall takes a URI. Both take the line
        /// number first.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        bool TransferCallEx(int LineNo, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ToUserName);
    }
}
#pragma warning restore 1591
