using System;
using System.Runtime.InteropServices;

namespace VIDEOCAPXLib{


	/// <summary>
	/// _DVideoCapX
	/// </summary>
	[Guid("912FB005-DD9A-11D3-BD8D-DAAFCB8D9378")]
	[ComImport()]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable |
	             TypeLibTypeFlags.FHidden)]
	public partial interface _DVideoCapX
	{
		/// <summary>
		/// CopyFrame
		/// </summary>
		[DispId(56)]
		bool CopyFrame();

		/// <summary>
		/// SaveFrame
		/// </summary>
		[DispId(57)]
		bool SaveFrame(
			[In, MarshalAs(UnmanagedType.BStr)] string filename);

		/// <summary>
		/// StartCapture
		/// </summary>
		[DispId(58)]
		bool StartCapture();

		/// <summary>
		/// StopCapture
		/// </summary>
		[DispId(59)]
		bool StopCapture();

		/// <summary>
		/// SetVideoFormat
		/// </summary>
		[DispId(60)]
		bool SetVideoFormat(
			int width,
			int height);

		/// <summary>
		/// GetCapStatus
		/// </summary>
		[DispId(61)]
		int GetCapStatus(out int ImageWidth, out int ImageHeight, out int CurrentVideoFrame, out int CurrentVideoFramesDropped, out int CurrentTimeElapsedMS, out int fCapturingNow);

		/// <summary>
		/// GrabFrame
		/// </summary>
		[DispId(62)]
		[return: MarshalAs(UnmanagedType.Interface)]
		stdole.StdPicture GrabFrame();

		/// <summary>
		/// SaveFrameJPG
		/// </summary>
		[DispId(63)]
		bool SaveFrameJPG(
			[In, MarshalAs(UnmanagedType.BStr)] string filename,
			int quality);

		/// <summary>
		/// UploadFrame
		/// </summary>
		[DispId(64)]
		bool UploadFrame(
			[In, MarshalAs(UnmanagedType.BStr)] string server,
			[In, MarshalAs(UnmanagedType.BStr)] string username,
			[In, MarshalAs(UnmanagedType.BStr)] string password,
			[In, MarshalAs(UnmanagedType.BStr)] string path,
			[In, MarshalAs(UnmanagedType.BStr)] string filename,
			int port,
			int quality);

		/// <summary>
		/// GetAudioFormat
		/// </summary>
		[DispId(65)]
		bool GetAudioFormat(
			ref int FmtTag,
			ref int nChannels,
			ref int nSamplesPerSec,
			ref int nAvgBytesPerSec,
			ref int nBlockAlign,
			ref int wBitsPerSample);

		/// <summary>
		/// SetAudioFormat
		/// </summary>
		[DispId(66)]
		bool SetAudioFormat(
			int FmtTag,
			int nChannels,
			int nSamplesPerSec,
			int nAvgBytesPerSec,
			int nBlockAlign,
			int nBitsPerSample);

		/// <summary>
		/// DetectMotion
		/// </summary>
		[DispId(67)]
		int DetectMotion();

		/// <summary>
		/// GetVideoDeviceName
		/// </summary>
		[DispId(121)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetVideoDeviceName(
			int Index);

		/// <summary>
		/// GetAudioDeviceName
		/// </summary>
		[DispId(122)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetAudioDeviceName(
			int Index);

		/// <summary>
		/// AllocCapFile
		/// </summary>
		[DispId(68)]
		int AllocCapFile(
			int FileSizeMb);

		/// <summary>
		/// CopyCaptureFile
		/// </summary>
		[DispId(69)]
		int CopyCaptureFile(
			[In, MarshalAs(UnmanagedType.BStr)] string New);

		/// <summary>
		/// Recompress
		/// </summary>
		[DispId(70)]
		int Recompress(
			[In, MarshalAs(UnmanagedType.BStr)] string SrcFile,
			[In, MarshalAs(UnmanagedType.BStr)] string DestFile);

		/// <summary>
		/// GetRGB
		/// </summary>
		[DispId(71)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetRGB();

		/// <summary>
		/// SetTextOverlay
		/// </summary>
		[DispId(72)]
		int SetTextOverlay(
			int Index,
			[In, MarshalAs(UnmanagedType.BStr)] string Caption,
			int x,
			int y,
			[In, MarshalAs(UnmanagedType.BStr)] string FontName,
			int FontSize,
			int FColor,
			int BColor);

		/// <summary>
		/// Acquire
		/// </summary>
		[DispId(73)]
		[return: MarshalAs(UnmanagedType.Interface)]
		stdole.StdPicture Acquire();

		/// <summary>
		/// SelectSource
		/// </summary>
		[DispId(74)]
		int SelectSource();

		/// <summary>
		/// SetCrop
		/// </summary>
		[DispId(75)]
		int SetCrop(
			int x,
			int y,
			int W,
			int H);

		/// <summary>
		/// GetVideoFormat
		/// </summary>
		[DispId(76)]
		int GetVideoFormat(
			ref int width,
			ref int height);

		/// <summary>
		/// SavePictureJPG
		/// </summary>
		[DispId(77)]
		int SavePictureJPG(
			[In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture,
			[In, MarshalAs(UnmanagedType.BStr)] string filename,
			int quality);

		/// <summary>
		/// ReceiveFrame
		/// </summary>
		[DispId(78)]
		[return: MarshalAs(UnmanagedType.Interface)]
		stdole.StdPicture ReceiveFrame(
			[In, MarshalAs(UnmanagedType.BStr)] string ServerName);

		/// <summary>
		/// ShowVideoSourceDlg
		/// </summary>
		[DispId(79)]
		int ShowVideoSourceDlg();

		/// <summary>
		/// ShowVideoFormatDlg
		/// </summary>
		[DispId(80)]
		int ShowVideoFormatDlg();

		/// <summary>
		/// ShowVideoCodecDlg
		/// </summary>
		[DispId(81)]
		int ShowVideoCodecDlg();

		/// <summary>
		/// ShowAudioCodecDlg
		/// </summary>
		[DispId(82)]
		int ShowAudioCodecDlg();

		/// <summary>
		/// ShowAudioSourceDlg
		/// </summary>
		[DispId(83)]
		int ShowAudioSourceDlg();

		/// <summary>
		/// ShowAudioFormatDlg
		/// </summary>
		[DispId(84)]
		int ShowAudioFormatDlg();

		/// <summary>
		/// PlayerOpen
		/// </summary>
		[DispId(85)]
		int PlayerOpen(
			[In, MarshalAs(UnmanagedType.BStr)] string filename);

		/// <summary>
		/// PlayerClose
		/// </summary>
		[DispId(86)]
		int PlayerClose();

		/// <summary>
		/// PlayerStart
		/// </summary>
		[DispId(87)]
		int PlayerStart();

		/// <summary>
		/// PlayerStop
		/// </summary>
		[DispId(88)]
		int PlayerStop();

		/// <summary>
		/// PlayerGetVideoSize
		/// </summary>
		[DispId(89)]
		int PlayerGetVideoSize(
			ref int width,
			ref int height);

		/// <summary>
		/// PlayerSetMute
		/// </summary>
		[DispId(90)]
		int PlayerSetMute(
			int Mute);

		/// <summary>
		/// PlayerGetPos
		/// </summary>
		[DispId(91)]
		int PlayerGetPos();

		/// <summary>
		/// PlayerSetPos
		/// </summary>
		[DispId(92)]
		int PlayerSetPos(
			double PosMS);

		/// <summary>
		/// PlayerSetFullScreen
		/// </summary>
		[DispId(93)]
		int PlayerSetFullScreen(
			int Full);

		/// <summary>
		/// PlayerGetLenMS
		/// </summary>
		[DispId(94)]
		int PlayerGetLenMS();

		/// <summary>
		/// GetFrameAsHBITMAP
		/// </summary>
		[DispId(95)]
		int GetFrameAsHBITMAP();

		/// <summary>
		/// PlayerSetSize
		/// </summary>
		[DispId(96)]
		int PlayerSetSize(
			int width,
			int height);

		/// <summary>
		/// GetVideoProcAmpValueRange
		/// </summary>
		[DispId(97)]
		int GetVideoProcAmpValueRange(
			int ValueIndex,
			ref int Min,
			ref int Max,
			ref int SteppingDelta,
			ref int Default);

		/// <summary>
		/// SetMotionMask
		/// </summary>
		[DispId(98)]
		int SetMotionMask(
			int Index,
			int left,
			int top,
			int width,
			int height);

		/// <summary>
		/// GetVideoInputName
		/// </summary>
		[DispId(99)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetVideoInputName(
			int Index);

		/// <summary>
		/// GetVideoInputCount
		/// </summary>
		[DispId(100)]
		int GetVideoInputCount();
		
		/// <summary>
		/// PauseCapture
		/// </summary>
		[DispId(101)]
		int PauseCapture();

		/// <summary>
		/// ResumeCapture
		/// </summary>
		[DispId(102)]
		int ResumeCapture();

		/// <summary>
		/// PlayerStepOneFrame
		/// </summary>
		[DispId(103)]
		int PlayerStepOneFrame();

		/// <summary>
		/// PlayerGetFrameCount
		/// </summary>
		[DispId(104)]
		double PlayerGetFrameCount();

		/// <summary>
		/// PlayerSetFrame
		/// </summary>
		[DispId(105)]
		double PlayerSetFrame(
			double nFrame);

		/// <summary>
		/// PlayerGetFrame
		/// </summary>
		[DispId(106)]
		double PlayerGetFrame();

		/// <summary>
		/// VCRSetMode
		/// </summary>
		[DispId(107)]
		int VCRSetMode(
			int Mode);

		/// <summary>
		/// SetTunerChannel
		/// </summary>
		[DispId(108)]
		int SetTunerChannel(
			int nChannel);

		/// <summary>
		/// GetVideoCaps
		/// </summary>
		[DispId(109)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetVideoCaps();

		/// <summary>
		/// SetTVFormat
		/// </summary>
		[DispId(110)]
		int SetTVFormat(
			int NewFormat);

		/// <summary>
		/// SingleFrameOpen
		/// </summary>
		[DispId(111)]
		int SingleFrameOpen(
			int fps);

		/// <summary>
		/// SingleFrameClose
		/// </summary>
		[DispId(112)]
		int SingleFrameClose();

		/// <summary>
		/// SingleFrameAdd
		/// </summary>
		[DispId(113)]
		int SingleFrameAdd();

		/// <summary>
		/// SetAudioDelay
		/// </summary>
		[DispId(114)]
		int SetAudioDelay(
			int DelayMS);

		/// <summary>
		/// CompareImages
		/// </summary>
		[DispId(115)]
		int CompareImages(
			[In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture1,
			[In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture Picture2,
			int Sensitivity);

		/// <summary>
		/// SetBitmapOverlay
		/// </summary>
		[DispId(116)]
		int SetBitmapOverlay(
			int BitmapHandle,
			int x,
			int y,
			int TransColor,
			int Alpha);

		/// <summary>
		/// CameraControlGet
		/// </summary>
		[DispId(117)]
		int CameraControlGet(
			int Prop);

		/// <summary>
		/// CameraControlSet
		/// </summary>
		[DispId(118)]
		int CameraControlSet(
			int Prop,
			int Val);

		/// <summary>
		/// GetVideoCodecName
		/// </summary>
		[DispId(123)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetVideoCodecName(
			int nIndex);

		/// <summary>
		/// GetTimecode
		/// </summary>
		[DispId(119)]
		int GetTimecode();

		/// <summary>
		/// SetTunerInputType
		/// </summary>
		[DispId(120)]
		int SetTunerInputType(
			int InputType);
		
		/// <summary>
		/// GetAudioCodecName
		/// </summary>
		[DispId(124)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetAudioCodecName(
			int Index);

		/// <summary>
		/// StartCapture2
		/// </summary>
		[DispId(125)]
		int StartCapture2();

		/// <summary>
		/// GetAudioInputCount
		/// </summary>
		[DispId(126)]
		int GetAudioInputCount();

		/// <summary>
		/// GetAudioInputName
		/// </summary>
		[DispId(127)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetAudioInputName(
			int Index);

		/// <summary>
		/// GetVideoDeviceCount
		/// </summary>
		[DispId(128)]
		int GetVideoDeviceCount();

		/// <summary>
		/// GetVideoCodecCount
		/// </summary>
		[DispId(129)]
		int GetVideoCodecCount();

		/// <summary>
		/// GetAudioCodecCount
		/// </summary>
		[DispId(130)]
		int GetAudioCodecCount();

		/// <summary>
		/// GetAudioDeviceCount
		/// </summary>
		[DispId(131)]
		int GetAudioDeviceCount();

		/// <summary>
		/// StopBroadcast
		/// </summary>
		[DispId(132)]
		int StopBroadcast();

		/// <summary>
		/// StartBroadcast
		/// </summary>
		[DispId(133)]
		int StartBroadcast(
			int port,
			int MaxConnections);

		/// <summary>
		/// GetProfileCount
		/// </summary>
		[DispId(134)]
		int GetProfileCount();

		/// <summary>
		/// GetProfileName
		/// </summary>
		[DispId(135)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetProfileName(
			int ProfileIndex);

		/// <summary>
		/// GetProfileDesc
		/// </summary>
		[DispId(136)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetProfileDesc(
			int ProfileIndex);

		/// <summary>
		/// SetTunerCountryCode
		/// </summary>
		[DispId(137)]
		int SetTunerCountryCode(
			int Code);

		/// <summary>
		/// ShowTunerDlg
		/// </summary>
		[DispId(138)]
		int ShowTunerDlg();

		/// <summary>
		/// GetActualFrameRate
		/// </summary>
		[DispId(139)]
		double GetActualFrameRate();

		/// <summary>
		/// SetAudioInputLevel
		/// </summary>
		[DispId(140)]
		int SetAudioInputLevel(
			int Level);

		/// <summary>
		/// GetTunerSignal
		/// </summary>
		[DispId(141)]
		int GetTunerSignal();

		/// <summary>
		/// SetAudioVolume
		/// </summary>
		[DispId(142)]
		int SetAudioVolume(
			int Volume);

		/// <summary>
		/// SetMasterAudioVolume
		/// </summary>
		[DispId(143)]
		int SetMasterAudioVolume(
			int LineID,
			int Volume);

		/// <summary>
		/// GetDateCode
		/// </summary>
		[DispId(144)]
		DateTime GetDateCode();

		/// <summary>
		/// GetFilterSettings
		/// </summary>
		[DispId(145)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetFilterSettings(
			int FilterID);

		/// <summary>
		/// SetFilterSettings
		/// </summary>
		[DispId(146)]
		int SetFilterSettings(
			int Filter,
			[In, MarshalAs(UnmanagedType.BStr)] string Data);

		/// <summary>
		/// GetCapFileSize
		/// </summary>
		[DispId(147)]
		double GetCapFileSize();

		/// <summary>
		/// PlayerSetRate
		/// </summary>
		[DispId(148)]
		double PlayerSetRate(
			double NewRate);

		/// <summary>
		/// ShowVideoCrossbarDlg
		/// </summary>
		[DispId(149)]
		int ShowVideoCrossbarDlg();

		/// <summary>
		/// ShowUserFilterDlg
		/// </summary>
		[DispId(150)]
		int ShowUserFilterDlg(
			int FilterIndex);

		/// <summary>
		/// PlayerStepFrames
		/// </summary>
		[DispId(151)]
		int PlayerStepFrames(
			int nFrames);

		/// <summary>
		/// GetAudioLevel
		/// </summary>
		[DispId(152)]
		int GetAudioLevel();

		/// <summary>
		/// SetVideoFormatEx
		/// </summary>
		[DispId(153)]
		int SetVideoFormatEx(
			int CapabilityIndex);

		/// <summary>
		/// SetHighPriority
		/// </summary>
		[DispId(154)]
		bool SetHighPriority(
			bool High);

		/// <summary>
		/// LoadProfileFromURL
		/// </summary>
		[DispId(155)]
		int LoadProfileFromURL(
			[In, MarshalAs(UnmanagedType.BStr)] string URL);

		/// <summary>
		/// HTTPUpload
		/// </summary>
		[DispId(156)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object HTTPUpload(
			[In, MarshalAs(UnmanagedType.BStr)] string WebServer,
			[In, MarshalAs(UnmanagedType.BStr)] string WebPage,
			[In, MarshalAs(UnmanagedType.BStr)] string Fields,
			[In, MarshalAs(UnmanagedType.BStr)] string Files);

		/// <summary>
		/// GetVRIUnknown
		/// </summary>
		[DispId(157)]
		[return: MarshalAs(UnmanagedType.IUnknown)]
		object GetVRIUnknown();

		/// <summary>
		/// ReceiveAudio
		/// </summary>
		[DispId(158)]
		int ReceiveAudio(
			[In, MarshalAs(UnmanagedType.BStr)] string ServerAddress,
			bool Play,
			ref int nChannels,
			ref int nSamplesPerSecond,
			ref int nBytesPerSample,
			[MarshalAs(UnmanagedType.Struct)] ref object PCMData);

		/// <summary>
		/// CameraControlGetRange
		/// </summary>
		[DispId(159)]
		int CameraControlGetRange(
			int Prop,
			ref int MinVal,
			ref int MaxVal,
			ref int SteppingDelta,
			ref int DefaultValue,
			ref int CapsFlags);

		/// <summary>
		/// GetVideoDeviceDesc
		/// </summary>
		[DispId(160)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetVideoDeviceDesc(
			int Index);

		/// <summary>
		/// DisplayRemote
		/// </summary>
		[DispId(161)]
		int DisplayRemote(
			[In, MarshalAs(UnmanagedType.BStr)] string RemoteAddress,
			bool Audio);

		/// <summary>
		/// ExportToDV
		/// </summary>
		[DispId(162)]
		int ExportToDV(
			[In, MarshalAs(UnmanagedType.BStr)] string filename);

		/// <summary>
		/// PlayerOpenDVD
		/// </summary>
		[DispId(163)]
		int PlayerOpenDVD(
			[In, MarshalAs(UnmanagedType.BStr)] string path);

		/// <summary>
		/// SingleFrameAddPicture
		/// </summary>
		[DispId(164)]
		int SingleFrameAddPicture(
			int BitmapHandle);

		/// <summary>
		/// SetFadeLevel
		/// </summary>
		[DispId(165)]
		int SetFadeLevel(
			int NewLevel);

		/// <summary>
		/// EnableExternalTrigger
		/// </summary>
		[DispId(166)]
		bool EnableExternalTrigger(
			bool bEnable);

		/// <summary>
		/// RecompressEx
		/// </summary>
		[DispId(167)]
		int RecompressEx(
			[In, MarshalAs(UnmanagedType.BStr)] string SrcFile1,
			[In, MarshalAs(UnmanagedType.BStr)] string SrcFile2,
			[In, MarshalAs(UnmanagedType.BStr)] string DestFile,
			double TimeStart,
			double TimeEnd);

		/// <summary>
		/// AutoTune
		/// </summary>
		[DispId(168)]
		int AutoTune(
			int nChannel);

		/// <summary>
		/// StoreAutoTune
		/// </summary>
		[DispId(169)]
		int StoreAutoTune();

		/// <summary>
		/// GetVideoCaps2
		/// </summary>
		[DispId(170)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetVideoCaps2();

		/// <summary>
		/// StartBroadcastPush
		/// </summary>
		[DispId(171)]
		int StartBroadcastPush(
			[In, MarshalAs(UnmanagedType.BStr)] string URL,
			[In, MarshalAs(UnmanagedType.BStr)] string User,
			[In, MarshalAs(UnmanagedType.BStr)] string password);

		/// <summary>
		/// PlayerOpenBroadcast
		/// </summary>
		[DispId(172)]
		int PlayerOpenBroadcast(
			[In, MarshalAs(UnmanagedType.BStr)] string filename,
			int port,
			int MaxConnections);

		/// <summary>
		/// ShowVideoDisplayDlg
		/// </summary>
		[DispId(173)]
		int ShowVideoDisplayDlg();

		/// <summary>
		/// GetAudioLevel2
		/// </summary>
		[DispId(174)]
		int GetAudioLevel2(
			ref int left, 
			ref int right);

		/// <summary>
		/// SendScriptCommand
		/// </summary>
		[DispId(175)]
		int SendScriptCommand(
			[In, MarshalAs(UnmanagedType.BStr)] string Type,
			[In, MarshalAs(UnmanagedType.BStr)] string Data);

		/// <summary>
		/// UploadFile
		/// </summary>
		[DispId(176)]
		bool UploadFile(
			[In, MarshalAs(UnmanagedType.BStr)] string server,
			[In, MarshalAs(UnmanagedType.BStr)] string username,
			[In, MarshalAs(UnmanagedType.BStr)] string password,
			[In, MarshalAs(UnmanagedType.BStr)] string path,
			[In, MarshalAs(UnmanagedType.BStr)] string server_filename,
			[In, MarshalAs(UnmanagedType.BStr)] string local_filepath,
			[Optional, DefaultParameterValue(21)]int port);

		/// <summary>
		/// SetZoom
		/// </summary>
		[DispId(177)]
		int SetZoom(
			int left,
			int top,
			int width,
			int height);

		/// <summary>
		/// SetChromaKey
		/// </summary>
		[DispId(178)]
		int SetChromaKey(
			[In, MarshalAs(UnmanagedType.BStr)] string BackImage,
			int MinTransparentColor,
			int MaxTransparentColor);

		/// <summary>
		/// PlayRemoteAudio
		/// </summary>
		[DispId(179)]
		int PlayRemoteAudio(
			[In, MarshalAs(UnmanagedType.BStr)] string RemoteAddress);

		/// <summary>
		/// SetSourceVideoSubType
		/// </summary>
		[DispId(180)]
		int SetSourceVideoSubType(
			[In, MarshalAs(UnmanagedType.BStr)] string SubType);

		/// <summary>
		/// GetRawSample
		/// </summary>
		[DispId(181)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetRawSample();

		/// <summary>
		/// GetVideoSubtypes
		/// </summary>
		[DispId(182)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetVideoSubtypes();

		/// <summary>
		/// DvdControl
		/// </summary>
		[DispId(183)]
		[return: MarshalAs(UnmanagedType.IUnknown)]
		object DvdControl();

		/// <summary>
		/// SetAlphaBitmap
		/// </summary>
		[DispId(184)]
		int SetAlphaBitmap(
			int hDC,
			float x,
			float y,
			float W,
			float H,
			float Alpha,
			int SrcKey);

		/// <summary>
		/// SetTunerMode
		/// </summary>
		[DispId(185)]
		int SetTunerMode(
			int Mode);

		/// <summary>
		/// PlayerOpenBroadcastPush
		/// </summary>
		[DispId(186)]
		int PlayerOpenBroadcastPush(
			[In, MarshalAs(UnmanagedType.BStr)] string filename,
			[In, MarshalAs(UnmanagedType.BStr)] string URL,
			[In, MarshalAs(UnmanagedType.BStr)] string username,
			[In, MarshalAs(UnmanagedType.BStr)] string password);

		/// <summary>
		/// GetDeviceID
		/// </summary>
		[DispId(187)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetDeviceID(
			int DeviceIndex);

		/// <summary>
		/// ApplyChromaKey
		/// </summary>
		[DispId(188)]
		int ApplyChromaKey(
			[In, MarshalAs(UnmanagedType.BStr)] string SrcFile,
			[In, MarshalAs(UnmanagedType.BStr)] string BackFile,
			[In, MarshalAs(UnmanagedType.BStr)] string DestFile,
			int MinTransClr,
			int MaxTransClr);

		/// <summary>
		/// AboutBox
		/// </summary>
		[DispId(-552)]
		void AboutBox();

		/// <summary>
		/// GetCapInfo
		/// </summary>
		[DispId(190)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetCapInfo(
			int ValueIndex);
	}
}
