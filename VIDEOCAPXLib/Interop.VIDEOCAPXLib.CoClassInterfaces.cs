using System.Runtime.InteropServices;

namespace VIDEOCAPXLib
{
	// Interfaces of the VIDEOCAPXLib type library, as far as VideoCapXClass,
	// _DVideoCapXEvents_EventProvider and AxVIDEOCAPXLib (195) use them: the CoClass interface, the
	// managed events of the connection point, and the properties of _DVideoCapX (types and
	// DispIds as the AxVideoCapX wrapper states them).

	/// <summary>
	/// CoClass interface of the capture control: its dispatch interface and its events.
	/// </summary>
	[ComImport]
	[Guid("912FB005-DD9A-11D3-BD8D-DAAFCB8D9378")]
	[CoClass(typeof(VideoCapXClass))]
	public interface VideoCapX : _DVideoCapX, _DVideoCapXEvents_Event
	{
	}

	/// <summary>
	/// Managed events of the _DVideoCapXEvents connection point.
	/// </summary>
	[ComVisible(false)]
	[ComEventInterface(typeof(_DVideoCapXEvents), typeof(_DVideoCapXEvents_EventProvider))]
	public interface _DVideoCapXEvents_Event
	{
		event _DVideoCapXEvents_CaptureStartEventHandler CaptureStart;
		event _DVideoCapXEvents_CaptureEndEventHandler CaptureEnd;
		event _DVideoCapXEvents_ClickEventHandler Click;
		event _DVideoCapXEvents_DblClickEventHandler DblClick;
		event _DVideoCapXEvents_ConnectionRequestEventHandler ConnectionRequest;
		event _DVideoCapXEvents_PlayerEndEventHandler PlayerEnd;
		event _DVideoCapXEvents_PlayerChangeStateEventHandler PlayerChangeState;
		event _DVideoCapXEvents_RecompressCompletedEventHandler RecompressCompleted;
		event _DVideoCapXEvents_MouseDownEventHandler MouseDown;
		event _DVideoCapXEvents_MouseMoveEventHandler MouseMove;
		event _DVideoCapXEvents_MouseUpEventHandler MouseUp;
		event _DVideoCapXEvents_KeyDownEventHandler KeyDown;
		event _DVideoCapXEvents_KeyPressEventHandler KeyPress;
		event _DVideoCapXEvents_KeyUpEventHandler KeyUp;
		event _DVideoCapXEvents_FullscreenLostEventHandler FullscreenLost;
		event _DVideoCapXEvents_RecompressProgressEventHandler RecompressProgress;
		event _DVideoCapXEvents_CaptureReadyEventHandler CaptureReady;
		event _DVideoCapXEvents_DeviceLostEventHandler DeviceLost;
		event _DVideoCapXEvents_NewFrameEventHandler NewFrame;
		event _DVideoCapXEvents_OnStatusEventHandler OnStatus;
		event _DVideoCapXEvents_HTTPUploadProgressEventHandler HTTPUploadProgress;
		event _DVideoCapXEvents_ConnectionClosedEventHandler ConnectionClosed;
	}

	public partial interface _DVideoCapX
	{
		[DispId(25)]
		string CapFilename { get; set; }

		[DispId(26)]
		bool CaptureAudio { get; set; }

		[DispId(1)]
		bool CapTimeLimitEnabled { get; set; }

		[DispId(2)]
		int CapTimeLimit { get; set; }

		[DispId(27)]
		bool Connected { get; set; }

		[DispId(28)]
		bool Preview { get; set; }

		[DispId(29)]
		double CaptureRate { get; set; }

		[DispId(30)]
		bool PreviewScale { get; set; }

		[DispId(31)]
		int VideoDeviceIndex { get; set; }

		[DispId(32)]
		int AudioDeviceIndex { get; set; }

		[DispId(47)]
		bool IsCapturing { get; set; }

		[DispId(3)]
		int VideoCodecQuality { get; set; }

		[DispId(33)]
		bool ServerMode { get; set; }

		[DispId(34)]
		int ServerPort { get; set; }

		[DispId(4)]
		string ServerPassword { get; set; }

		[DispId(35)]
		int VideoCodecIndex { get; set; }

		[DispId(36)]
		int AudioCodecIndex { get; set; }

		[DispId(5)]
		int DebugMode { get; set; }

		[DispId(6)]
		bool FTPPassiveMode { get; set; }

		[DispId(37)]
		int VideoInputIndex { get; set; }

		[DispId(38)]
		int MousePointer { get; set; }

		[DispId(-515)]
		int hWnd { get; set; }

		[DispId(7)]
		int MasterStream { get; set; }

		[DispId(48)]
		int VideoWidth { get; set; }

		[DispId(49)]
		int VideoHeight { get; set; }

		[DispId(39)]
		bool Overlay { get; set; }

		[DispId(50)]
		bool HasOverlay { get; set; }

		[DispId(51)]
		int VideoFlip { get; set; }

		[DispId(40)]
		int AudioInputIndex { get; set; }

		[DispId(41)]
		bool PreviewFullScreen { get; set; }

		[DispId(8)]
		int ProfileIndex { get; set; }

		[DispId(9)]
		int ServerQuality { get; set; }

		[DispId(10)]
		string ProfileData { get; set; }

		[DispId(42)]
		bool PreviewAudio { get; set; }

		[DispId(52)]
		int WMTVersion { get; set; }

		[DispId(53)]
		int DeviceType { get; set; }

		[DispId(11)]
		object UserFilterIUnknown { get; set; }

		[DispId(43)]
		vcxUseVideoFilterEnum UseVideoFilter { get; set; }

		[DispId(12)]
		string UserFilterCLSID { get; set; }

		[DispId(44)]
		vcxUseDeinterlaceEnum UseDeinterlace { get; set; }

		[DispId(45)]
		int ColorFormat { get; set; }

		[DispId(13)]
		bool SyncUsingStreamOffset { get; set; }

		[DispId(14)]
		bool HalfSizedVideo { get; set; }

		[DispId(54)]
		string Version { get; set; }

		[DispId(15)]
		vcxVideoRendererEnum VideoRenderer { get; set; }

		[DispId(16)]
		int Overscan { get; set; }

		[DispId(17)]
		string WMAttributes { get; set; }

		[DispId(55)]
		stdole.StdPicture MouseIcon { get; set; }

		[DispId(18)]
		string LocalAddress { get; set; }

		[DispId(19)]
		bool EnableNewFrameEvent { get; set; }

		[DispId(20)]
		string VideoSourceURL { get; set; }

		[DispId(21)]
		bool UseOverlay { get; set; }

		[DispId(22)]
		string UserFilter2CLSID { get; set; }

		[DispId(23)]
		string UserFilter3CLSID { get; set; }

		[DispId(24)]
		bool UseClosedCaption { get; set; }

		[DispId(46)]
		int ServerTimeout { get; set; }

		/// <summary>
		/// The indexed VideoProcAmp property, by its accessors.
		/// </summary>
		int get_VideoProcAmp(int ValueIndex);

		void set_VideoProcAmp(int ValueIndex, int pVal);
	}
}
