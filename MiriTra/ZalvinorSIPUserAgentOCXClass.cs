/*
 * Exposes a registered COM SIP user agent control to managed code as a class whose members have no
 * C# bodies and are implemented by the runtime's COM interop layer. Creating the class creates the
 * COM object identified by its Guid, and each call is forwarded to that object. Strings cross as
 * BSTRs and results come back as bool, int or string values. ComSourceInterfaces names the event
 * interface the runtime connects to, and ClassInterfaceType.None means no class interface is
 * generated, so callers reach members through the interfaces the class implements. The
 * declarations hold no managed fields, so all line, call and device state lives inside the
 * component.
 */
namespace MiriTra
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("MiriTra._DZalvinorSIPUserAgentOCXEvents\0\0")]
    [Guid("2935849A-3F6A-4DF8-8395-CF9AB3BE1835")]
    public partial class ZalvinorSIPUserAgentOCXClass : _DZalvinorSIPUserAgentOCX, ZalvinorSIPUserAgentOCX, _DZalvinorSIPUserAgentOCXEvents_Event
    {

        /// <summary>
        /// PreserveSig stops the runtime from turning a failing HRESULT into an exception here, so
        /// failures show up only through the returned value; check the bool result and then
        /// GetZalvinorObjectError for the cause.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void UnInitialize();


        /// <summary>
        /// The key is marshaled as a BSTR, and passing null sends a null BSTR rather than an empty
        /// one. Each DispId below must match the id the component assigns, because a call made
        /// through IDispatch is resolved by that number and a renumbered member would invoke a
        /// different method.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern bool SetLicenceKey([MarshalAs(UnmanagedType.BStr)] string LicenceKey);

        /// <summary>
        /// The component defines what the int means; nothing on the managed side maps it to an
        /// exception or an enum.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern int GetZalvinorObjectError();

        /// <summary>
        /// LineNo is passed through as a 32-bit int with no managed range check, so an out-of-range
        /// number reaches the component unchanged and shows up only as a false result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern bool CloseLine(int LineNo);

        /// <summary>
        /// Arguments are marshaled by position. InputDeviceId and OutputDeviceId are both ints, so
        /// swapping them at a call site still compiles and sends the devices the wrong way round.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Connect(int LineNo, [MarshalAs(UnmanagedType.BStr)] string ToURI, int InputDeviceId, int OutputDeviceId);

        /// <summary>
        /// Takes only the line number, with no call identifier, unlike AcceptCall and RejectCall.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern bool Disconnect(int LineNo);

        /// <summary>
        /// CallId is a string, the same type GetCallId returns for a line number, and it is passed
        /// alongside the line and the two device ids.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern bool AcceptCall(int LineNo, [MarshalAs(UnmanagedType.BStr)] string CallId, int InputDeviceId, int OutputDeviceId);

        /// <summary>
        /// Unlike AcceptCall, this takes no line number or devices, only the call identifier
        /// string.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool RejectCall([MarshalAs(UnmanagedType.BStr)] string CallId);

        /// <summary>
        /// TransferCallEx at DispId 79 is a separate member taking a user name instead of a URI,
        /// and both stay bound to their own ids.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern bool TransferCall(int LineNo, [MarshalAs(UnmanagedType.BStr)] string ToURI);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern bool HoldLine(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern bool UnHoldLine(int LineNo);

        /// <summary>
        /// Expire crosses as a plain int. No unit or range is enforced here.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool RegisterToProxy(int Expire);

        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool UnRegisterToProxy();

        /// <summary>
        /// IsLineOpen, IsLineHold and IsLineBusy each return a bool per line number, so reading a
        /// line's full status takes three separate interop calls.
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IsLineOpen(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern bool IsLineHold(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern bool IsLineBusy(int LineNo);

        /// <summary>
        /// The enable call returns bool, but DisableKeepAlive is void, so turning keep-alive off
        /// gives the caller no success signal.
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool EnableKeepAlive(int Seconds);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern void DisableKeepAlive();

        /// <summary>
        /// Both all-codec calls return void. Only the per-codec SelectVoiceCodec and
        /// DeselectVoiceCodec report a result.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DeselectAllVoiceCodec();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern void SelectAllVoiceCodec();

        /// <summary>
        /// CodecNo is a plain int, and the same int type is what GetOutboundCodec and
        /// GetInboundCodec return per line.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern bool SelectVoiceCodec(int CodecNo);

        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool DeselectVoiceCodec(int CodecNo);

        /// <summary>
        /// The marshaler copies the returned BSTR into a managed string and frees the native one. A
        /// null BSTR comes back as null, so callers should check for null before parsing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetMyIP();

        /// <summary>
        /// Digit is typed as a string rather than a char, and nothing here limits its length or
        /// content before it is marshaled.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        public virtual extern bool DigitDTMF(int LineNo, [MarshalAs(UnmanagedType.BStr)] string Digit);

        /// <summary>
        /// With COM interop, a managed bool argument is marshaled as VARIANT_BOOL by default, and
        /// the same applies to the bool results throughout the class.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        public virtual extern bool MuteMic(bool Mute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern bool MuteSpk(bool Mute);

        /// <summary>
        /// Get and set use the same int type, so a value read here can be written back unchanged
        /// through SetMicVolume.
        /// </summary>
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetMicVolume();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        public virtual extern bool SetMicVolume(int Volume);

        /// <summary>
        /// This is a separate member from SetSpkSoftVolume at DispId 75. The two are distinct entry
        /// points and are not aliases.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetSpkVolume();

        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetSpkVolume(int Volume);

        /// <summary>
        /// Mic boost has separate enable, disable and query members, so its state can be read back
        /// through IsMicBoostEnable instead of being tracked in managed code.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        public virtual extern bool EnableMicBoost();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        public virtual extern bool DisableMicBoost();

        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IsMicBoostEnable();

        /// <summary>
        /// Only the enable call takes a Level. DisableAGC takes no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        public virtual extern bool EnableAGC(int Level);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(35)]
        public virtual extern bool DisableAGC();

        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool EnableEchoNoiseCancellation();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(37)]
        public virtual extern bool DisableEchoNoiseCancellation();

        /// <summary>
        /// IsRecording, StopRecording and ResetRecording are each keyed by line number alone.
        /// StartRecording at DispId 59 adds two recording options.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool IsRecording(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        public virtual extern bool StopRecording(int LineNo);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool ResetRecording(int LineNo);

        /// <summary>
        /// FileName is marshaled as a BSTR and passed as given, so any relative path is resolved by
        /// the component, not by managed code.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SaveRecordingToWaveFile(int LineNo, [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        public virtual extern bool IsWaveFilePlaying(int LineNo);

        /// <summary>
        /// PlayWaveOpen, start, pause, stop, skip and position are independent calls keyed by the
        /// same LineNo, and no managed state ties them together.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        public virtual extern bool PlayWaveOpen(int LineNo, [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        public virtual extern bool PlayWaveSkipTo(int LineNo, int Seconds);

        /// <summary>
        /// Returns a bare int with no unit stated in the declaration. PlayWaveSkipTo names its
        /// argument Seconds.
        /// </summary>
        [DispId(45)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int PlayWaveTotalTime(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        public virtual extern bool PlayWavePause(int LineNo);

        /// <summary>
        /// Listen is a second bool flag, marshaled as VARIANT_BOOL like the other bool arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(47)]
        public virtual extern bool PlayWaveStart(int LineNo, bool Listen);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(48)]
        public virtual extern bool PlayWaveStop(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(49)]
        public virtual extern int PlayWavePosition(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        public virtual extern void EnableDonotDisturb();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        public virtual extern void DisableDonotDisturb();

        /// <summary>
        /// The TOS value is set and read per line as a plain int. No bit range is checked before
        /// marshaling.
        /// </summary>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetTOS(int LineNo, int Value);

        [DispId(53)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetTOS(int LineNo);

        /// <summary>
        /// DTMF forcing is per line, while SetDTMFVolume and GetDTMFVolume apply without a line
        /// number.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        public virtual extern bool EnableForceInbandDTMF(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(55)]
        public virtual extern bool DisableForceInbandDTMF(int LineNo);

        [DispId(56)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetDTMFVolume(int Volume);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(57)]
        public virtual extern int GetDTMFVolume();

        /// <summary>
        /// This takes ten positional arguments, five of them adjacent strings. Swapping FromURI,
        /// SIPOutBoundProxy, SIPProxy, LoginId or LoginPwd compiles silently. Note that
        /// InitializeEx lists SIPProxy before SIPOutBoundProxy, the opposite order to this method.
        /// </summary>
        [DispId(58)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool Initialize(bool BindToListenIP, [MarshalAs(UnmanagedType.BStr)] string ListenIP, int ListenPort, [MarshalAs(UnmanagedType.BStr)] string FromURI, [MarshalAs(UnmanagedType.BStr)] string SIPOutBoundProxy, [MarshalAs(UnmanagedType.BStr)] string SIPProxy, [MarshalAs(UnmanagedType.BStr)] string LoginId, [MarshalAs(UnmanagedType.BStr)] string LoginPwd, bool UseSoundDevice, int TotalLine);

        /// <summary>
        /// RecordVoice is an int and RecordCompress a bool. Both pass straight through alongside
        /// the line number.
        /// </summary>
        [DispId(59)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool StartRecording(int LineNo, int RecordVoice, bool RecordCompress);

        /// <summary>
        /// The mic and speaker sound levels are read as separate ints, one interop call each.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(60)]
        public virtual extern int GetMicSoundLevel();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(61)]
        public virtual extern int GetSpkSoundLevel();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(62)]
        public virtual extern int GetOutboundCodec(int LineNo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(63)]
        public virtual extern int GetInboundCodec(int LineNo);

        /// <summary>
        /// BindToRTPRxIP, RTPRxIP and RTPRxPort follow the same bind flag, address, port pattern as
        /// the listen arguments of Initialize.
        /// </summary>
        [DispId(64)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool OpenLine(int LineNo, bool BindToRTPRxIP, [MarshalAs(UnmanagedType.BStr)] string RTPRxIP, int RTPRxPort);

        /// <summary>
        /// The device totals and the name lookups are separate calls, so listing devices by looping
        /// from zero to the total makes one interop call per name.
        /// </summary>
        [DispId(65)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int GetAudioInDevTotal();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(66)]
        public virtual extern int GetAudioOutDevTotal();

        /// <summary>
        /// The name comes back as a freed-and-copied BSTR, and a null BSTR yields a null string.
        /// </summary>
        [DispId(67)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string GetAudioOutDevName(int DeviceId);

        [DispId(68)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetAudioInDevName(int DeviceId);

        /// <summary>
        /// GetVersionSDK and GetVersionFile are distinct members returning separate strings.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(69)]
        public virtual extern string GetVersionSDK();

        [DispId(70)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string GetVersionFile();

        /// <summary>
        /// Two line numbers are passed as a pair of ints. Nothing here checks that they differ.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(71)]
        public virtual extern bool JoinTwoLine(int LineNoA, int LineNoB);

        /// <summary>
        /// This is void, so a rejected Minute value produces no result for the caller to inspect.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(72)]
        public virtual extern void SetSessionLostTick(int Minute);

        /// <summary>
        /// The bool here is named Enable, not Mute like the global MuteMic and MuteSpk, and it is
        /// marshaled the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(73)]
        public virtual extern bool MuteLineSPK(int LineNo, bool Enable);

        [DispId(74)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool MuteLineMIC(int LineNo, bool Enable);

        [DispId(75)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool SetSpkSoftVolume(int Volume);

        /// <summary>
        /// Returns the call identifier as a managed copy of the BSTR. This string type matches what
        /// AcceptCall and RejectCall accept.
        /// </summary>
        [DispId(76)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetCallId(int LineNo);

        /// <summary>
        /// This is a distinct entry point from Initialize, with twelve positional arguments. It
        /// adds UserName, DisplayName and DomainRealm, and it places SIPProxy ahead of
        /// SIPOutBoundProxy, so arguments copied from an Initialize call need reordering.
        /// </summary>
        [DispId(77)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool InitializeEx(
            bool BindToListenIP,
            [MarshalAs(UnmanagedType.BStr)] string ListenIP,
            int ListenPort,
            [MarshalAs(UnmanagedType.BStr)] string UserName,
            [MarshalAs(UnmanagedType.BStr)] string Login,
            [MarshalAs(UnmanagedType.BStr)] string LoginPwd,
            [MarshalAs(UnmanagedType.BStr)] string DisplayName,
            [MarshalAs(UnmanagedType.BStr)] string DomainRealm,
            [MarshalAs(UnmanagedType.BStr)] string SIPProxy,
            [MarshalAs(UnmanagedType.BStr)] string SIPOutBoundProxy,
            bool UseSoundDevice,
            int TotalLine);

        /// <summary>
        /// This has the same shape as Connect, a line, a string target and two device ids, under
        /// its own DispId 78.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(78)]
        public virtual extern bool DialCall(int LineNo, [MarshalAs(UnmanagedType.BStr)] string DialNo, int InputDeviceId, int OutputDeviceId);

        /// <summary>
        /// This carries a user name where TransferCall carries a URI, and is otherwise marshaled
        /// identically.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(79)]
        public virtual extern bool TransferCallEx(int LineNo, [MarshalAs(UnmanagedType.BStr)] string ToUserName);
    }
}
