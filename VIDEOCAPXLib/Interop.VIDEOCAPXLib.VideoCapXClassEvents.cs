using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VIDEOCAPXLib
{
	/// <summary>
	/// The properties and events of the coclass; the runtime supplies them, like its extern
	/// methods.
	/// </summary>
	public partial class VideoCapXClass
	{
		[DispId(25)]
		public virtual extern string CapFilename { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(26)]
		public virtual extern bool CaptureAudio { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(1)]
		public virtual extern bool CapTimeLimitEnabled { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(2)]
		public virtual extern int CapTimeLimit { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(27)]
		public virtual extern bool Connected { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(28)]
		public virtual extern bool Preview { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(29)]
		public virtual extern double CaptureRate { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(30)]
		public virtual extern bool PreviewScale { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(31)]
		public virtual extern int VideoDeviceIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(32)]
		public virtual extern int AudioDeviceIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(47)]
		public virtual extern bool IsCapturing { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(3)]
		public virtual extern int VideoCodecQuality { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(33)]
		public virtual extern bool ServerMode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(34)]
		public virtual extern int ServerPort { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(4)]
		public virtual extern string ServerPassword { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(35)]
		public virtual extern int VideoCodecIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(36)]
		public virtual extern int AudioCodecIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(5)]
		public virtual extern int DebugMode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(6)]
		public virtual extern bool FTPPassiveMode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(37)]
		public virtual extern int VideoInputIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(38)]
		public virtual extern int MousePointer { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(-515)]
		public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(7)]
		public virtual extern int MasterStream { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(48)]
		public virtual extern int VideoWidth { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(49)]
		public virtual extern int VideoHeight { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(39)]
		public virtual extern bool Overlay { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(50)]
		public virtual extern bool HasOverlay { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(51)]
		public virtual extern int VideoFlip { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(40)]
		public virtual extern int AudioInputIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(41)]
		public virtual extern bool PreviewFullScreen { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(8)]
		public virtual extern int ProfileIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(9)]
		public virtual extern int ServerQuality { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(10)]
		public virtual extern string ProfileData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(42)]
		public virtual extern bool PreviewAudio { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(52)]
		public virtual extern int WMTVersion { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(53)]
		public virtual extern int DeviceType { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(11)]
		public virtual extern object UserFilterIUnknown { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(43)]
		public virtual extern vcxUseVideoFilterEnum UseVideoFilter { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(12)]
		public virtual extern string UserFilterCLSID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(44)]
		public virtual extern vcxUseDeinterlaceEnum UseDeinterlace { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(45)]
		public virtual extern int ColorFormat { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(13)]
		public virtual extern bool SyncUsingStreamOffset { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(14)]
		public virtual extern bool HalfSizedVideo { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(54)]
		public virtual extern string Version { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(15)]
		public virtual extern vcxVideoRendererEnum VideoRenderer { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(16)]
		public virtual extern int Overscan { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(17)]
		public virtual extern string WMAttributes { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(55)]
		public virtual extern stdole.StdPicture MouseIcon { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(18)]
		public virtual extern string LocalAddress { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(19)]
		public virtual extern bool EnableNewFrameEvent { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(20)]
		public virtual extern string VideoSourceURL { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(21)]
		public virtual extern bool UseOverlay { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(22)]
		public virtual extern string UserFilter2CLSID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(23)]
		public virtual extern string UserFilter3CLSID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(24)]
		public virtual extern bool UseClosedCaption { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[DispId(46)]
		public virtual extern int ServerTimeout { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)] set; }

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int get_VideoProcAmp(int ValueIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_VideoProcAmp(int ValueIndex, int pVal);

		public virtual extern event _DVideoCapXEvents_CaptureStartEventHandler CaptureStart;
		public virtual extern event _DVideoCapXEvents_CaptureEndEventHandler CaptureEnd;
		public virtual extern event _DVideoCapXEvents_ClickEventHandler Click;
		public virtual extern event _DVideoCapXEvents_DblClickEventHandler DblClick;
		public virtual extern event _DVideoCapXEvents_ConnectionRequestEventHandler ConnectionRequest;
		public virtual extern event _DVideoCapXEvents_PlayerEndEventHandler PlayerEnd;
		public virtual extern event _DVideoCapXEvents_PlayerChangeStateEventHandler PlayerChangeState;
		public virtual extern event _DVideoCapXEvents_RecompressCompletedEventHandler RecompressCompleted;
		public virtual extern event _DVideoCapXEvents_MouseDownEventHandler MouseDown;
		public virtual extern event _DVideoCapXEvents_MouseMoveEventHandler MouseMove;
		public virtual extern event _DVideoCapXEvents_MouseUpEventHandler MouseUp;
		public virtual extern event _DVideoCapXEvents_KeyDownEventHandler KeyDown;
		public virtual extern event _DVideoCapXEvents_KeyPressEventHandler KeyPress;
		public virtual extern event _DVideoCapXEvents_KeyUpEventHandler KeyUp;
		public virtual extern event _DVideoCapXEvents_FullscreenLostEventHandler FullscreenLost;
		public virtual extern event _DVideoCapXEvents_RecompressProgressEventHandler RecompressProgress;
		public virtual extern event _DVideoCapXEvents_CaptureReadyEventHandler CaptureReady;
		public virtual extern event _DVideoCapXEvents_DeviceLostEventHandler DeviceLost;
		public virtual extern event _DVideoCapXEvents_NewFrameEventHandler NewFrame;
		public virtual extern event _DVideoCapXEvents_OnStatusEventHandler OnStatus;
		public virtual extern event _DVideoCapXEvents_HTTPUploadProgressEventHandler HTTPUploadProgress;
		public virtual extern event _DVideoCapXEvents_ConnectionClosedEventHandler ConnectionClosed;
	}

	/// <summary>
	/// The interface events of the provider, over its add_/remove_ methods.
	/// </summary>
	internal sealed partial class _DVideoCapXEvents_EventProvider
	{
		event _DVideoCapXEvents_CaptureStartEventHandler _DVideoCapXEvents_Event.CaptureStart
		{
			add { add_CaptureStart(value); }
			remove { remove_CaptureStart(value); }
		}

		event _DVideoCapXEvents_CaptureEndEventHandler _DVideoCapXEvents_Event.CaptureEnd
		{
			add { add_CaptureEnd(value); }
			remove { remove_CaptureEnd(value); }
		}

		event _DVideoCapXEvents_ClickEventHandler _DVideoCapXEvents_Event.Click
		{
			add { add_Click(value); }
			remove { remove_Click(value); }
		}

		event _DVideoCapXEvents_DblClickEventHandler _DVideoCapXEvents_Event.DblClick
		{
			add { add_DblClick(value); }
			remove { remove_DblClick(value); }
		}

		event _DVideoCapXEvents_ConnectionRequestEventHandler _DVideoCapXEvents_Event.ConnectionRequest
		{
			add { add_ConnectionRequest(value); }
			remove { remove_ConnectionRequest(value); }
		}

		event _DVideoCapXEvents_PlayerEndEventHandler _DVideoCapXEvents_Event.PlayerEnd
		{
			add { add_PlayerEnd(value); }
			remove { remove_PlayerEnd(value); }
		}

		event _DVideoCapXEvents_PlayerChangeStateEventHandler _DVideoCapXEvents_Event.PlayerChangeState
		{
			add { add_PlayerChangeState(value); }
			remove { remove_PlayerChangeState(value); }
		}

		event _DVideoCapXEvents_RecompressCompletedEventHandler _DVideoCapXEvents_Event.RecompressCompleted
		{
			add { add_RecompressCompleted(value); }
			remove { remove_RecompressCompleted(value); }
		}

		event _DVideoCapXEvents_MouseDownEventHandler _DVideoCapXEvents_Event.MouseDown
		{
			add { add_MouseDown(value); }
			remove { remove_MouseDown(value); }
		}

		event _DVideoCapXEvents_MouseMoveEventHandler _DVideoCapXEvents_Event.MouseMove
		{
			add { add_MouseMove(value); }
			remove { remove_MouseMove(value); }
		}

		event _DVideoCapXEvents_MouseUpEventHandler _DVideoCapXEvents_Event.MouseUp
		{
			add { add_MouseUp(value); }
			remove { remove_MouseUp(value); }
		}

		event _DVideoCapXEvents_KeyDownEventHandler _DVideoCapXEvents_Event.KeyDown
		{
			add { add_KeyDown(value); }
			remove { remove_KeyDown(value); }
		}

		event _DVideoCapXEvents_KeyPressEventHandler _DVideoCapXEvents_Event.KeyPress
		{
			add { add_KeyPress(value); }
			remove { remove_KeyPress(value); }
		}

		event _DVideoCapXEvents_KeyUpEventHandler _DVideoCapXEvents_Event.KeyUp
		{
			add { add_KeyUp(value); }
			remove { remove_KeyUp(value); }
		}

		event _DVideoCapXEvents_FullscreenLostEventHandler _DVideoCapXEvents_Event.FullscreenLost
		{
			add { add_FullscreenLost(value); }
			remove { remove_FullscreenLost(value); }
		}

		event _DVideoCapXEvents_RecompressProgressEventHandler _DVideoCapXEvents_Event.RecompressProgress
		{
			add { add_RecompressProgress(value); }
			remove { remove_RecompressProgress(value); }
		}

		event _DVideoCapXEvents_CaptureReadyEventHandler _DVideoCapXEvents_Event.CaptureReady
		{
			add { add_CaptureReady(value); }
			remove { remove_CaptureReady(value); }
		}

		event _DVideoCapXEvents_DeviceLostEventHandler _DVideoCapXEvents_Event.DeviceLost
		{
			add { add_DeviceLost(value); }
			remove { remove_DeviceLost(value); }
		}

		event _DVideoCapXEvents_NewFrameEventHandler _DVideoCapXEvents_Event.NewFrame
		{
			add { add_NewFrame(value); }
			remove { remove_NewFrame(value); }
		}

		event _DVideoCapXEvents_OnStatusEventHandler _DVideoCapXEvents_Event.OnStatus
		{
			add { add_OnStatus(value); }
			remove { remove_OnStatus(value); }
		}

		event _DVideoCapXEvents_HTTPUploadProgressEventHandler _DVideoCapXEvents_Event.HTTPUploadProgress
		{
			add { add_HTTPUploadProgress(value); }
			remove { remove_HTTPUploadProgress(value); }
		}

		event _DVideoCapXEvents_ConnectionClosedEventHandler _DVideoCapXEvents_Event.ConnectionClosed
		{
			add { add_ConnectionClosed(value); }
			remove { remove_ConnectionClosed(value); }
		}
	}
}
