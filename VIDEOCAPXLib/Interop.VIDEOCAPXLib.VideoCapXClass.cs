/*
 * Wraps a licensed ActiveX video control, listed by its class GUID, so managed code can capture,
 * save, upload and broadcast frames, play files, drive tuners and camera settings, and control
 * audio. Each member is an extern method that the runtime implements: it marshals the managed
 * arguments, reaches the native member with the matching DispId, and hands the native result back
 * as is, because each member carries PreserveSig. Strings travel as BSTRs, object parameters and
 * returns as VARIANTs, and pictures and raw objects as COM interface pointers. The managed side
 * holds no state and checks no call order, so any sequencing between paired calls such as start
 * and stop or open and close is left to the native control. Events raised by the control reach
 * managed code through the source interface named in ComSourceInterfaces, whose null-separated
 * list ends with a double null.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VIDEOCAPXLib
{
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("VIDEOCAPXLib._DVideoCapXEvents\0\0")]
	[Guid("912FB007-DD9A-11D3-BD8D-DAAFCB8D9378")]
	[ComImport]
	public partial class VideoCapXClass : _DVideoCapX, VideoCapX, _DVideoCapXEvents_Event
	{
		/// <summary>
		/// The bool return is marshaled as a COM VARIANT_BOOL, the default for bool in COM interop.
		/// PreserveSig keeps the native return type as the managed return type, so this is the
		/// control's own result and not a rewritten HRESULT.
		/// </summary>
		[DispId(56)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern bool CopyFrame();

		/// <summary>
		/// The managed string is marshaled into a BSTR for the call, and the marshaler releases it
		/// afterwards. Nothing on the managed side checks the path or its extension before it
		/// reaches the control.
		/// </summary>
		[DispId(57)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern bool SaveFrame([MarshalAs(UnmanagedType.BStr)] string filename);

		/// <summary>
		/// StartCapture and StopCapture report as bool. StartCapture2 at DispId 125 returns an int,
		/// so code that tests results must handle the two start paths differently.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(58)]
		public virtual extern bool StartCapture();

		[PreserveSig]
		[DispId(59)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool StopCapture();

		/// <summary>
		/// Width and height cross as plain 32-bit ints with no range check here. SetVideoFormatEx
		/// takes a capability index instead, and GetVideoFormat reads the current size back through
		/// ref parameters.
		/// </summary>
		[DispId(60)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool SetVideoFormat(int width, int height);

		/// <summary>
		/// Out parameters need no initial value, because the native results are copied into the
		/// caller's variables after the call. fCapturingNow is an int, not a bool, so callers
		/// compare it themselves. The int return is a separate status from the six outputs.
		/// </summary>
		[DispId(61)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int GetCapStatus(out int ImageWidth, out int ImageHeight, out int CurrentVideoFrame, out int CurrentVideoFramesDropped, out int CurrentTimeElapsedMS, out int fCapturingNow);

		/// <summary>
		/// The returned picture is wrapped in a runtime-callable wrapper. The native object stays
		/// referenced until that wrapper is released or collected, so a loop that grabs many frames
		/// can release each one with Marshal.ReleaseComObject rather than wait for collection.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(62)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[PreserveSig]
		public virtual extern stdole.StdPicture GrabFrame();

		/// <summary>
		/// Quality is passed as a raw int with no clamping on the managed side. Any out-of-range
		/// value reaches the control unchanged.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(63)]
		public virtual extern bool SaveFrameJPG([MarshalAs(UnmanagedType.BStr)] string filename, int quality);

		/// <summary>
		/// Five BSTRs are followed by two ints, in this order. Unlike UploadFile, port has no
		/// default here, so every caller must supply it along with quality.
		/// </summary>
		[DispId(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern bool UploadFrame([MarshalAs(UnmanagedType.BStr)] string server, [MarshalAs(UnmanagedType.BStr)] string username, [MarshalAs(UnmanagedType.BStr)] string password, [MarshalAs(UnmanagedType.BStr)] string path, [MarshalAs(UnmanagedType.BStr)] string filename, int port, int quality);

		/// <summary>
		/// Ref, unlike out, requires each variable to be definitely assigned before the call. The
		/// caller's values go in, and whatever the control writes is copied back. A caller that
		/// passes zeros and gets zeros back cannot tell an untouched field from a written zero
		/// without checking the bool result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(65)]
		public virtual extern bool GetAudioFormat(ref int FmtTag, ref int nChannels, ref int nSamplesPerSec, ref int nAvgBytesPerSec, ref int nBlockAlign, ref int wBitsPerSample);

		/// <summary>
		/// The six values are sent independently, and nothing here checks that they agree with each
		/// other. Note that the last parameter is named nBitsPerSample here but wBitsPerSample in
		/// GetAudioFormat.
		/// </summary>
		[DispId(66)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern bool SetAudioFormat(int FmtTag, int nChannels, int nSamplesPerSec, int nAvgBytesPerSec, int nBlockAlign, int nBitsPerSample);

		[DispId(67)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int DetectMotion();

		/// <summary>
		/// The DispId sequence jumps here from 67 to 121 and 122, then resumes at 68. Each number
		/// identifies the member in the control's type library, so it must stay attached to its
		/// method. The returned BSTR becomes a managed string, and Index is passed without any
		/// comparison to GetVideoDeviceCount.
		/// </summary>
		[DispId(121)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetVideoDeviceName(int Index);

		[PreserveSig]
		[DispId(122)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetAudioDeviceName(int Index);

		/// <summary>
		/// The size is an int passed straight through. The int result is the control's status, not
		/// a size.
		/// </summary>
		[DispId(68)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int AllocCapFile(int FileSizeMb);

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(69)]
		public virtual extern int CopyCaptureFile([MarshalAs(UnmanagedType.BStr)] string New);

		/// <summary>
		/// Both path arguments become BSTRs. The int result comes back unchanged for the caller to
		/// interpret.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(70)]
		public virtual extern int Recompress([MarshalAs(UnmanagedType.BStr)] string SrcFile, [MarshalAs(UnmanagedType.BStr)] string DestFile);

		/// <summary>
		/// The VARIANT result is converted to whatever managed type its contents map to, so the
		/// static type is only object. For example, a SAFEARRAY of bytes would arrive as a byte
		/// array, and callers should test the type before casting.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(71)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetRGB();

		/// <summary>
		/// Eight arguments cross in this order: an index, a BSTR caption, two int coordinates, a
		/// BSTR font name, an int size and two int colors. The colors are single packed ints whose
		/// byte layout the control decides.
		/// </summary>
		[DispId(72)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetTextOverlay(int Index, [MarshalAs(UnmanagedType.BStr)] string Caption, int x, int y, [MarshalAs(UnmanagedType.BStr)] string FontName, int FontSize, int FColor, int BColor);

		/// <summary>
		/// Like GrabFrame, this returns a wrapped picture interface, whose native reference lasts
		/// until the wrapper is released or collected.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(73)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture Acquire();

		[PreserveSig]
		[DispId(74)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SelectSource();

		/// <summary>
		/// The four crop values are passed as ints without any check against the current video
		/// format.
		/// </summary>
		[DispId(75)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SetCrop(int x, int y, int W, int H);

		/// <summary>
		/// Width and height must be assigned before the call because they are ref. The control's
		/// values replace them after the call, and the int result is a separate status.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(76)]
		[PreserveSig]
		public virtual extern int GetVideoFormat(ref int width, ref int height);

		/// <summary>
		/// Any StdPicture can be passed, including one returned by GrabFrame, Acquire or
		/// ReceiveFrame. It crosses as a COM interface pointer, together with a BSTR path and an
		/// int quality.
		/// </summary>
		[DispId(77)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SavePictureJPG([MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture, [MarshalAs(UnmanagedType.BStr)] string filename, int quality);

		/// <summary>
		/// If the control returns no interface, the managed result is null, so check it before use.
		/// </summary>
		[DispId(78)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture ReceiveFrame([MarshalAs(UnmanagedType.BStr)] string ServerName);

		/// <summary>
		/// Each Show...Dlg member takes no arguments, except ShowUserFilterDlg, which takes an
		/// index. Each returns the control's int result directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(79)]
		public virtual extern int ShowVideoSourceDlg();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(80)]
		public virtual extern int ShowVideoFormatDlg();

		[DispId(81)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int ShowVideoCodecDlg();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(82)]
		public virtual extern int ShowAudioCodecDlg();

		[DispId(83)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int ShowAudioSourceDlg();

		[DispId(84)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int ShowAudioFormatDlg();

		/// <summary>
		/// The file name crosses as a BSTR. The Player members that follow act on whatever the
		/// native object currently has open, since no handle is passed between them.
		/// </summary>
		[DispId(85)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerOpen([MarshalAs(UnmanagedType.BStr)] string filename);

		[PreserveSig]
		[DispId(86)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerClose();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(87)]
		public virtual extern int PlayerStart();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(88)]
		public virtual extern int PlayerStop();

		[PreserveSig]
		[DispId(89)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerGetVideoSize(ref int width, ref int height);

		[PreserveSig]
		[DispId(90)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerSetMute(int Mute);

		/// <summary>
		/// The position comes back as an int, while PlayerSetPos takes a double.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(91)]
		public virtual extern int PlayerGetPos();

		/// <summary>
		/// The position is set as a double, but PlayerGetPos and PlayerGetLenMS return ints.
		/// Setting 1500.5 and reading back therefore cannot return the .5, so compare positions
		/// with a tolerance and not with equality.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(92)]
		public virtual extern int PlayerSetPos(double PosMS);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(93)]
		[PreserveSig]
		public virtual extern int PlayerSetFullScreen(int Full);

		/// <summary>
		/// The length is an int. If it counts milliseconds, as the name suggests, it fits values up
		/// to Int32.MaxValue.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(94)]
		public virtual extern int PlayerGetLenMS();

		/// <summary>
		/// The int result comes back as a 32-bit value. To pass it to APIs such as
		/// Image.FromHbitmap, which take IntPtr, the caller must wrap it as new IntPtr(value).
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(95)]
		public virtual extern int GetFrameAsHBITMAP();

		[PreserveSig]
		[DispId(96)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerSetSize(int width, int height);

		/// <summary>
		/// Min, Max, SteppingDelta and Default are all ref, so each must be assigned before the
		/// call. They carry the control's values afterwards, keyed by ValueIndex.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(97)]
		[PreserveSig]
		public virtual extern int GetVideoProcAmpValueRange(int ValueIndex, ref int Min, ref int Max, ref int SteppingDelta, ref int Default);

		[PreserveSig]
		[DispId(98)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetMotionMask(int Index, int left, int top, int width, int height);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(99)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetVideoInputName(int Index);

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(100)]
		public virtual extern int GetVideoInputCount();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(101)]
		public virtual extern int PauseCapture();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(102)]
		public virtual extern int ResumeCapture();

		[DispId(103)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int PlayerStepOneFrame();

		/// <summary>
		/// Frame count and frame position use double, while PlayerStepFrames and PlayerStepOneFrame
		/// take or return ints. Convert explicitly when mixing them.
		/// </summary>
		[PreserveSig]
		[DispId(104)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern double PlayerGetFrameCount();

		[DispId(105)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern double PlayerSetFrame(double nFrame);

		[DispId(106)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern double PlayerGetFrame();

		[PreserveSig]
		[DispId(107)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int VCRSetMode(int Mode);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(108)]
		[PreserveSig]
		public virtual extern int SetTunerChannel(int nChannel);

		/// <summary>
		/// The result is a VARIANT converted to object, so its managed type depends on what the
		/// control returns. GetVideoCaps2 at DispId 170 returns the same topic as a BSTR instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(109)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetVideoCaps();

		[DispId(110)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetTVFormat(int NewFormat);

		/// <summary>
		/// Fps is an int, so fractional frame rates cannot be expressed through this call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(111)]
		public virtual extern int SingleFrameOpen(int fps);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(112)]
		public virtual extern int SingleFrameClose();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(113)]
		public virtual extern int SingleFrameAdd();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(114)]
		[PreserveSig]
		public virtual extern int SetAudioDelay(int DelayMS);

		/// <summary>
		/// Both pictures cross as COM interface pointers. Sensitivity is a plain int, passed
		/// without a range check.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(115)]
		public virtual extern int CompareImages([MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture1, [MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture2, int Sensitivity);

		/// <summary>
		/// BitmapHandle is a 32-bit int, like the result of GetFrameAsHBITMAP, so a handle held as
		/// IntPtr must be narrowed with ToInt32 before the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(116)]
		public virtual extern int SetBitmapOverlay(int BitmapHandle, int x, int y, int TransColor, int Alpha);

		[DispId(117)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int CameraControlGet(int Prop);

		/// <summary>
		/// Prop selects the setting and Val is written as is. CameraControlGetRange at DispId 159
		/// reads the limits and can be used to choose a valid Val.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(118)]
		[PreserveSig]
		public virtual extern int CameraControlSet(int Prop, int Val);

		[PreserveSig]
		[DispId(123)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetVideoCodecName(int nIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(119)]
		public virtual extern int GetTimecode();

		[DispId(120)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SetTunerInputType(int InputType);

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(124)]
		public virtual extern string GetAudioCodecName(int Index);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(125)]
		public virtual extern int StartCapture2();

		[DispId(126)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int GetAudioInputCount();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(127)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetAudioInputName(int Index);

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(128)]
		public virtual extern int GetVideoDeviceCount();

		[PreserveSig]
		[DispId(129)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int GetVideoCodecCount();

		[DispId(130)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int GetAudioCodecCount();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(131)]
		[PreserveSig]
		public virtual extern int GetAudioDeviceCount();

		[DispId(132)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int StopBroadcast();

		/// <summary>
		/// Port and MaxConnections are plain ints, passed without validation. StopBroadcast at
		/// DispId 132 takes no arguments.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(133)]
		public virtual extern int StartBroadcast(int port, int MaxConnections);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(134)]
		[PreserveSig]
		public virtual extern int GetProfileCount();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(135)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetProfileName(int ProfileIndex);

		[PreserveSig]
		[DispId(136)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetProfileDesc(int ProfileIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(137)]
		public virtual extern int SetTunerCountryCode(int Code);

		[PreserveSig]
		[DispId(138)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int ShowTunerDlg();

		[PreserveSig]
		[DispId(139)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern double GetActualFrameRate();

		[DispId(140)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetAudioInputLevel(int Level);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(141)]
		public virtual extern int GetTunerSignal();

		[PreserveSig]
		[DispId(142)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetAudioVolume(int Volume);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(143)]
		public virtual extern int SetMasterAudioVolume(int LineID, int Volume);

		/// <summary>
		/// The DateTime is marshaled from an OLE Automation DATE, the same conversion as
		/// DateTime.FromOADate. Its Kind is therefore Unspecified.
		/// </summary>
		[DispId(144)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern DateTime GetDateCode();

		[DispId(145)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetFilterSettings(int FilterID);

		/// <summary>
		/// Data is a BSTR whose format is defined by the control, keyed by the Filter int.
		/// GetFilterSettings reads a string back for a FilterID.
		/// </summary>
		[DispId(146)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetFilterSettings(int Filter, [MarshalAs(UnmanagedType.BStr)] string Data);

		/// <summary>
		/// The size is returned as a double rather than an int, so values beyond the Int32 range
		/// are representable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(147)]
		[PreserveSig]
		public virtual extern double GetCapFileSize();

		/// <summary>
		/// The rate goes in and comes back as doubles. The return is the control's reply, not
		/// necessarily the requested rate.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(148)]
		public virtual extern double PlayerSetRate(double NewRate);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(149)]
		public virtual extern int ShowVideoCrossbarDlg();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(150)]
		public virtual extern int ShowUserFilterDlg(int FilterIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(151)]
		[PreserveSig]
		public virtual extern int PlayerStepFrames(int nFrames);

		[DispId(152)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int GetAudioLevel();

		[PreserveSig]
		[DispId(153)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetVideoFormatEx(int CapabilityIndex);

		/// <summary>
		/// Both the argument and the result are marshaled as VARIANT_BOOL.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(154)]
		public virtual extern bool SetHighPriority(bool High);

		[DispId(155)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int LoadProfileFromURL([MarshalAs(UnmanagedType.BStr)] string URL);

		/// <summary>
		/// All four arguments are BSTRs, and the result is a VARIANT converted to object, whose
		/// managed type must be checked by the caller.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(156)]
		public virtual extern object HTTPUpload([MarshalAs(UnmanagedType.BStr)] string WebServer, [MarshalAs(UnmanagedType.BStr)] string WebPage, [MarshalAs(UnmanagedType.BStr)] string Fields, [MarshalAs(UnmanagedType.BStr)] string Files);

		/// <summary>
		/// The raw IUnknown is wrapped as object. Casting it to a COM interface makes the runtime
		/// call QueryInterface and throws InvalidCastException if the object does not support that
		/// interface.
		/// </summary>
		[PreserveSig]
		[DispId(157)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IUnknown)]
		public virtual extern object GetVRIUnknown();

		/// <summary>
		/// PCMData is a VARIANT passed by reference, so the control can replace it. After the call,
		/// the variable holds whatever managed type the returned VARIANT converts to. The three ref
		/// ints must be assigned before the call and carry the control's values back. Play is
		/// marshaled as VARIANT_BOOL.
		/// </summary>
		[DispId(158)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int ReceiveAudio([MarshalAs(UnmanagedType.BStr)] string ServerAddress, bool Play, ref int nChannels, ref int nSamplesPerSecond, ref int nBytesPerSample, [MarshalAs(UnmanagedType.Struct)] ref object PCMData);

		/// <summary>
		/// All five outputs are ref and must be assigned first. CapsFlags comes back as a raw int
		/// whose bits the control defines.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(159)]
		public virtual extern int CameraControlGetRange(int Prop, ref int MinVal, ref int MaxVal, ref int SteppingDelta, ref int DefaultValue, ref int CapsFlags);

		[DispId(160)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetVideoDeviceDesc(int Index);

		[DispId(161)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int DisplayRemote([MarshalAs(UnmanagedType.BStr)] string RemoteAddress, bool Audio);

		[DispId(162)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int ExportToDV([MarshalAs(UnmanagedType.BStr)] string filename);

		[DispId(163)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int PlayerOpenDVD([MarshalAs(UnmanagedType.BStr)] string path);

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(164)]
		public virtual extern int SingleFrameAddPicture(int BitmapHandle);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(165)]
		public virtual extern int SetFadeLevel(int NewLevel);

		/// <summary>
		/// Both the argument and the result are VARIANT_BOOL values.
		/// </summary>
		[PreserveSig]
		[DispId(166)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool EnableExternalTrigger(bool bEnable);

		/// <summary>
		/// Three BSTR file paths are followed by a start and an end as doubles. Nothing here checks
		/// that TimeStart is below TimeEnd.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(167)]
		[PreserveSig]
		public virtual extern int RecompressEx([MarshalAs(UnmanagedType.BStr)] string SrcFile1, [MarshalAs(UnmanagedType.BStr)] string SrcFile2, [MarshalAs(UnmanagedType.BStr)] string DestFile, double TimeStart, double TimeEnd);

		[DispId(168)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int AutoTune(int nChannel);

		[DispId(169)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int StoreAutoTune();

		[PreserveSig]
		[DispId(170)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern string GetVideoCaps2();

		[DispId(171)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int StartBroadcastPush([MarshalAs(UnmanagedType.BStr)] string URL, [MarshalAs(UnmanagedType.BStr)] string User, [MarshalAs(UnmanagedType.BStr)] string password);

		[DispId(172)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int PlayerOpenBroadcast([MarshalAs(UnmanagedType.BStr)] string filename, int port, int MaxConnections);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(173)]
		[PreserveSig]
		public virtual extern int ShowVideoDisplayDlg();

		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(174)]
		public virtual extern int GetAudioLevel2(ref int left, ref int right);

		[DispId(175)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SendScriptCommand([MarshalAs(UnmanagedType.BStr)] string Type, [MarshalAs(UnmanagedType.BStr)] string Data);

		/// <summary>
		/// The default of 21 for port is compiled into each caller's call site, so changing it here
		/// only affects callers once they are recompiled.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(176)]
		public virtual extern bool UploadFile([MarshalAs(UnmanagedType.BStr)] string server, [MarshalAs(UnmanagedType.BStr)] string username, [MarshalAs(UnmanagedType.BStr)] string password, [MarshalAs(UnmanagedType.BStr)] string path, [MarshalAs(UnmanagedType.BStr)] string server_filename, [MarshalAs(UnmanagedType.BStr)] string local_filepath, int port = 21);

		[DispId(177)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SetZoom(int left, int top, int width, int height);

		[PreserveSig]
		[DispId(178)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetChromaKey([MarshalAs(UnmanagedType.BStr)] string BackImage, int MinTransparentColor, int MaxTransparentColor);

		[PreserveSig]
		[DispId(179)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayRemoteAudio([MarshalAs(UnmanagedType.BStr)] string RemoteAddress);

		[PreserveSig]
		[DispId(180)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetSourceVideoSubType([MarshalAs(UnmanagedType.BStr)] string SubType);

		[PreserveSig]
		[DispId(181)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetRawSample();

		[DispId(182)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetVideoSubtypes();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(183)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.IUnknown)]
		public virtual extern object DvdControl();

		/// <summary>
		/// Positions, size and Alpha are 4-byte floats, while hDC and SrcKey are 32-bit ints.
		/// Passing a device context held as IntPtr requires narrowing it to int.
		/// </summary>
		[DispId(184)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		public virtual extern int SetAlphaBitmap(int hDC, float x, float y, float W, float H, float Alpha, int SrcKey);

		[PreserveSig]
		[DispId(185)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SetTunerMode(int Mode);

		[DispId(186)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PlayerOpenBroadcastPush([MarshalAs(UnmanagedType.BStr)] string filename, [MarshalAs(UnmanagedType.BStr)] string URL, [MarshalAs(UnmanagedType.BStr)] string username, [MarshalAs(UnmanagedType.BStr)] string password);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(187)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetDeviceID(int DeviceIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(188)]
		public virtual extern int ApplyChromaKey([MarshalAs(UnmanagedType.BStr)] string SrcFile, [MarshalAs(UnmanagedType.BStr)] string BackFile, [MarshalAs(UnmanagedType.BStr)] string DestFile, int MinTransClr, int MaxTransClr);

		/// <summary>
		/// DispId -552 is the standard OLE DISPID_ABOUTBOX. Unlike every other member here, it
		/// returns nothing.
		/// </summary>
		[DispId(-552)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AboutBox();

		/// <summary>
		/// ValueIndex selects the value, and the result is returned as a BSTR, so numeric values
		/// must be parsed by the caller.
		/// </summary>
		[PreserveSig]
		[DispId(190)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetCapInfo(int ValueIndex);
	}
}
