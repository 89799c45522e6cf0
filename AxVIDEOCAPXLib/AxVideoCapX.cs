/*
 * Hosts an ActiveX control, created from the class id in its attributes, inside a Windows Forms
 * AxHost and exposes the control's _DVideoCapX dispatch interface as .NET properties, methods and
 * events. When AxHost has created the COM object, AttachInterfaces casts it to _DVideoCapX and
 * stores it in ocx. Every forwarding property and method first checks that reference and throws
 * InvalidActiveXStateException while it is null. Otherwise it passes arguments straight through,
 * changing only pictures (Image to and from StdPicture) and some numeric results (cast to double).
 * CreateSink connects an event sink object to the control through a connection-point cookie, and
 * DetachSink disconnects it. The internal RaiseOn methods each fire one public event when it has
 * subscribers.
 */
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using VIDEOCAPXLib;

namespace AxVIDEOCAPXLib {

    /// <summary>
    /// The class id given here must name the same COM class as the string passed to the base
    /// constructor below, which differs only by the missing braces. DefaultEvent makes CaptureStart
    /// the event the designer wires up when the control is double-clicked, and DesignTimeVisible
    /// lets the control appear in the designer's component surface.
    /// </summary>
    [AxHost.ClsidAttribute("{912fb007-dd9a-11d3-bd8d-daafcb8d9378}")]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEvent("CaptureStart")]
    public class AxVideoCapX : AxHost {        
                
        /// <summary>
        /// Typed view of the hosted COM object. Only AttachInterfaces assigns it, so it is null
        /// until the control is created or if that cast fails. Each forwarding member tests it and
        /// throws InvalidActiveXStateException instead of a NullReferenceException, naming itself
        /// and whether it was a get, a set or a method call.
        /// </summary>
        private _DVideoCapX ocx;
        
        /// <summary>
        /// Sink object built in CreateSink with a reference back to this control. It is handed to
        /// the connection point as the receiver for the _DVideoCapXEvents interface, and this field
        /// keeps it referenced for as long as the control lives.
        /// </summary>
        private AxVideoCapXEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Holds the connection made in CreateSink so DetachSink can call Disconnect on it. If
        /// CreateSink threw before assigning it, the field stays null, the Disconnect call throws,
        /// and DetachSink's catch absorbs that exception.
        /// </summary>
        private ConnectionPointCookie cookie;

        /// <summary>
        /// The base constructor receives the class id that AxHost uses to create the COM object.
        /// </summary>
        public AxVideoCapX() : 
                base("912fb007-dd9a-11d3-bd8d-daafcb8d9378") {
            // Registers AboutBox with AxHost so its built-in about-box handling reaches the
            // control. Because AboutBox checks ocx, invoking it before the control exists throws
            // InvalidActiveXStateException.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// DispId ties this property to member 25 of the control's dispatch interface. The Hidden
        /// serialization setting stops the designer from writing the value into the form's
        /// initialization code, so it only takes effect when set at run time, once ocx exists. This
        /// and every property below follow the same pattern: getter and setter each check ocx on
        /// their own and forward one call.
        /// </summary>
        [DispId(25)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CapFilename {
            get {
                // Without this check a read before the control exists would fail with a
                // NullReferenceException. Instead it reports the property name and that a get was
                // attempted.
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapFilename", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapFilename;
            }
            set {
                // Reported as PropertySet so a failed write can be told apart from a failed read
                // of the same property.
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapFilename", ActiveXInvokeKind.PropertySet);
                }
                // The string goes to the control unchanged. The wrapper neither checks the path
                // nor keeps a copy, so a later read returns whatever the control holds.
                this.ocx.CapFilename = value;
            }
        }

        /// <summary>
        /// Forwarded as a plain bool. The wrapper couples this flag to no other property; any
        /// interaction happens inside the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual bool CaptureAudio {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CaptureAudio", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CaptureAudio;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CaptureAudio", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CaptureAudio = value;
            }
        }

        /// <summary>
        /// Forwarded as a plain bool. The wrapper does not link it to CapTimeLimit, so setting
        /// either one makes one separate call and leaves the other untouched.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapTimeLimitEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapTimeLimitEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapTimeLimitEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapTimeLimitEnabled", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapTimeLimitEnabled = value;
            }
        }

        /// <summary>
        /// The int passes through with no range check, so zero or negative values reach the control
        /// as they are.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual int CapTimeLimit {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapTimeLimit", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapTimeLimit;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CapTimeLimit", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapTimeLimit = value;
            }
        }

        /// <summary>
        /// Writable as well as readable. Nothing is cached, so each read makes a fresh call and
        /// reflects the control's state at that moment.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(27)]
        public virtual bool Connected {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Connected", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Connected;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Connected", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Connected = value;
            }
        }

        /// <summary>
        /// Each get or set is one dispatch call. Reading back right after a write returns what the
        /// control reports, which may differ from what was written.
        /// </summary>
        [DispId(28)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Preview {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Preview", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Preview;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Preview", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Preview = value;
            }
        }

        /// <summary>
        /// A double that passes through with no rounding or validation. For example, 29.97 is
        /// handed to the control exactly as given.
        /// </summary>
        [DispId(29)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double CaptureRate {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CaptureRate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CaptureRate;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("CaptureRate", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CaptureRate = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. It carries the same Hidden serialization setting, so a value
        /// chosen at design time is not kept.
        /// </summary>
        [DispId(30)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool PreviewScale {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewScale", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PreviewScale;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewScale", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PreviewScale = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetVideoDeviceCount. An index such as -1 or one equal to the
        /// count reaches the control unchanged, and the result depends on the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(31)]
        public virtual int VideoDeviceIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoDeviceIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoDeviceIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoDeviceIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoDeviceIndex = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetAudioDeviceCount. Out-of-range values go straight to the
        /// control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(32)]
        public virtual int AudioDeviceIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioDeviceIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioDeviceIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioDeviceIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioDeviceIndex = value;
            }
        }

        /// <summary>
        /// Has a setter as well as a getter. Writes go directly to this property and are not routed
        /// through StartCapture or StopCapture in the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(47)]
        public virtual bool IsCapturing {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("IsCapturing", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsCapturing;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("IsCapturing", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IsCapturing = value;
            }
        }

        /// <summary>
        /// The int passes through with no clamping, so the wrapper imposes no upper or lower limit.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCodecQuality {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoCodecQuality", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCodecQuality;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoCodecQuality", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoCodecQuality = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. The wrapper makes no check of ServerPort or ServerPassword when
        /// this is switched.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(33)]
        public virtual bool ServerMode {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServerMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServerMode = value;
            }
        }

        /// <summary>
        /// The int is not checked against the 0 to 65535 range of TCP ports. A value such as 70000
        /// reaches the control unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(34)]
        public virtual int ServerPort {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerPort", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServerPort;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerPort", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServerPort = value;
            }
        }

        /// <summary>
        /// The string is held only by the control. The wrapper stores no copy of it, and the getter
        /// returns whatever the control gives back.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual string ServerPassword {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerPassword", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServerPassword;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerPassword", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServerPassword = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetVideoCodecCount. The wrapper forwards any int.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCodecIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoCodecIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCodecIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoCodecIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoCodecIndex = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetAudioCodecCount. The wrapper forwards any int.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual int AudioCodecIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioCodecIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioCodecIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioCodecIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioCodecIndex = value;
            }
        }

        /// <summary>
        /// The int passes through. The wrapper gives none of its values any meaning.
        /// </summary>
        [DispId(5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DebugMode {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DebugMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DebugMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DebugMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DebugMode = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. The wrapper does not read this flag in UploadFile or UploadFrame;
        /// it only passes it to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool FTPPassiveMode {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("FTPPassiveMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FTPPassiveMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("FTPPassiveMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FTPPassiveMode = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetVideoInputCount. The wrapper forwards any int.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual int VideoInputIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoInputIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoInputIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoInputIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoInputIndex = value;
            }
        }

        /// <summary>
        /// The int passes through. Nothing here ties it to the Control.Cursor property that AxHost
        /// inherits.
        /// </summary>
        [DispId(38)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MousePointer {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MousePointer;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MousePointer", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Browsable(false) also hides this from the property grid, beyond the hidden serialization
        /// the others have. ComAliasName records that the COM side declares the value as
        /// System.Int32. The value is an int here, not an IntPtr.
        /// </summary>
        [DispId(-515)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.Int32")]
        [Browsable(false)]
        public virtual int hWnd {
            // Reading goes to the control's own property, not to the Handle of the hosting AxHost
            // window.
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.hWnd = value;
            }
        }

        /// <summary>
        /// The int passes through unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual int MasterStream {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MasterStream", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MasterStream;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MasterStream", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MasterStream = value;
            }
        }

        /// <summary>
        /// Width and height are separate dispatch calls, so setting both takes two round-trips.
        /// SetVideoFormat sends the pair in one call.
        /// </summary>
        [DispId(48)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoWidth {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoWidth", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoWidth;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoWidth", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoWidth = value;
            }
        }

        /// <summary>
        /// Counterpart of VideoWidth. A read returns the control's current value, whether or not
        /// VideoWidth was set in between.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(49)]
        public virtual int VideoHeight {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoHeight", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoHeight;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoHeight", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoHeight = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. Any link to HasOverlay or UseOverlay exists only inside the
        /// control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(39)]
        public virtual bool Overlay {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Overlay", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Overlay;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Overlay", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Overlay = value;
            }
        }

        /// <summary>
        /// Writable even though the name reads like a query. The wrapper forwards writes without
        /// complaint.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(50)]
        public virtual bool HasOverlay {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("HasOverlay", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HasOverlay;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("HasOverlay", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HasOverlay = value;
            }
        }

        /// <summary>
        /// An int rather than a bool, so any value, not just 0 and 1, reaches the control.
        /// </summary>
        [DispId(51)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoFlip {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoFlip", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFlip;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoFlip", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFlip = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetAudioInputCount. The wrapper forwards any int.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioInputIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioInputIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioInputIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("AudioInputIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioInputIndex = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. The wrapper does not raise or clear FullscreenLost itself when
        /// this changes.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(41)]
        public virtual bool PreviewFullScreen {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewFullScreen", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PreviewFullScreen;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewFullScreen", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PreviewFullScreen = value;
            }
        }

        /// <summary>
        /// Not bounds-checked against GetProfileCount. The same int can be used with GetProfileName
        /// and GetProfileDesc.
        /// </summary>
        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ProfileIndex {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ProfileIndex", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ProfileIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ProfileIndex", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ProfileIndex = value;
            }
        }

        /// <summary>
        /// The int passes through without clamping.
        /// </summary>
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ServerQuality {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerQuality", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServerQuality;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerQuality", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServerQuality = value;
            }
        }

        /// <summary>
        /// The string goes to and from the control unchanged. The wrapper does not parse its
        /// contents.
        /// </summary>
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ProfileData {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ProfileData", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ProfileData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ProfileData", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ProfileData = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding.
        /// </summary>
        [DispId(42)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool PreviewAudio {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewAudio", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PreviewAudio;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("PreviewAudio", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PreviewAudio = value;
            }
        }

        /// <summary>
        /// The int passes through. The wrapper attaches no meaning to it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(52)]
        public virtual int WMTVersion {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("WMTVersion", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WMTVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("WMTVersion", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WMTVersion = value;
            }
        }

        /// <summary>
        /// The int passes through. The wrapper attaches no meaning to it.
        /// </summary>
        [DispId(53)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DeviceType {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DeviceType", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("DeviceType", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceType = value;
            }
        }

        /// <summary>
        /// Typed as object: the COM object reference passes through as it is. The wrapper does no
        /// interface query and takes no part in its lifetime.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual object UserFilterIUnknown {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilterIUnknown", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UserFilterIUnknown;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilterIUnknown", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UserFilterIUnknown = value;
            }
        }

        /// <summary>
        /// The enum type comes from the interop library. Because C# enums accept any value of their
        /// underlying type, a cast such as (vcxUseVideoFilterEnum)99 also reaches the control.
        /// </summary>
        [DispId(43)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual vcxUseVideoFilterEnum UseVideoFilter {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseVideoFilter", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseVideoFilter;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseVideoFilter", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseVideoFilter = value;
            }
        }

        /// <summary>
        /// A string with no format check in the wrapper. A malformed class id is rejected, if at
        /// all, by the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual string UserFilterCLSID {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilterCLSID", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UserFilterCLSID;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilterCLSID", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UserFilterCLSID = value;
            }
        }

        /// <summary>
        /// Enum from the interop library, forwarded as given. Undefined values are not filtered
        /// out.
        /// </summary>
        [DispId(44)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual vcxUseDeinterlaceEnum UseDeinterlace {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseDeinterlace", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseDeinterlace;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseDeinterlace", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseDeinterlace = value;
            }
        }

        /// <summary>
        /// The int passes through unchanged.
        /// </summary>
        [DispId(45)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ColorFormat {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ColorFormat", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ColorFormat;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ColorFormat", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ColorFormat = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool SyncUsingStreamOffset {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("SyncUsingStreamOffset", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SyncUsingStreamOffset;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("SyncUsingStreamOffset", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SyncUsingStreamOffset = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding. It does not change what VideoWidth or VideoHeight return in the
        /// wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual bool HalfSizedVideo {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("HalfSizedVideo", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HalfSizedVideo;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("HalfSizedVideo", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HalfSizedVideo = value;
            }
        }

        /// <summary>
        /// Writable as well as readable. The wrapper forwards writes even though the name suggests
        /// a fixed value.
        /// </summary>
        [DispId(54)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Version {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Version", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Version;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Version", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Version = value;
            }
        }

        /// <summary>
        /// Enum from the interop library, forwarded as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual vcxVideoRendererEnum VideoRenderer {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoRenderer", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoRenderer;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoRenderer", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoRenderer = value;
            }
        }

        /// <summary>
        /// The int passes through unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(16)]
        public virtual int Overscan {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Overscan", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Overscan;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("Overscan", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Overscan = value;
            }
        }

        /// <summary>
        /// The string passes through. The wrapper does not parse its contents.
        /// </summary>
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string WMAttributes {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("WMAttributes", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WMAttributes;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("WMAttributes", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WMAttributes = value;
            }
        }

        /// <summary>
        /// The COM side uses an OLE picture (ComAliasName stdole.StdPicture), while this property
        /// uses System.Drawing.Image. Each access converts between the two with AxHost's picture
        /// helpers.
        /// </summary>
        [ComAliasName("stdole.StdPicture")]
        [DispId(55)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Image MouseIcon {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertyGet);
                }
                // GetPictureFromIPicture builds a managed Image from the OLE picture the control
                // returns, so each read yields a new conversion rather than a shared object.
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.MouseIcon)));
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("MouseIcon", ActiveXInvokeKind.PropertySet);
                }
                // GetIPictureFromPicture returns object, so the cast to StdPicture is needed to
                // match the interface's parameter type.
                this.ocx.MouseIcon = ((stdole.StdPicture)(GetIPictureFromPicture(value)));
            }
        }

        /// <summary>
        /// The string passes through. The wrapper does not check it as an address.
        /// </summary>
        [DispId(18)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string LocalAddress {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("LocalAddress", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LocalAddress;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("LocalAddress", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LocalAddress = value;
            }
        }

        /// <summary>
        /// Only forwarded. The wrapper raises NewFrame solely through RaiseOnNewFrame and does not
        /// consult this flag there.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        public virtual bool EnableNewFrameEvent {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("EnableNewFrameEvent", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EnableNewFrameEvent;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("EnableNewFrameEvent", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EnableNewFrameEvent = value;
            }
        }

        /// <summary>
        /// The string passes through with no URL check.
        /// </summary>
        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoSourceURL {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoSourceURL", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSourceURL;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("VideoSourceURL", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSourceURL = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(21)]
        public virtual bool UseOverlay {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseOverlay", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseOverlay;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseOverlay", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseOverlay = value;
            }
        }

        /// <summary>
        /// Same as UserFilterCLSID but for a different dispatch member. No format check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        public virtual string UserFilter2CLSID {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilter2CLSID", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UserFilter2CLSID;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilter2CLSID", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UserFilter2CLSID = value;
            }
        }

        /// <summary>
        /// Same as UserFilterCLSID but for a different dispatch member. No format check.
        /// </summary>
        [DispId(23)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string UserFilter3CLSID {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilter3CLSID", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UserFilter3CLSID;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UserFilter3CLSID", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UserFilter3CLSID = value;
            }
        }

        /// <summary>
        /// Plain bool forwarding.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual bool UseClosedCaption {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseClosedCaption", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseClosedCaption;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("UseClosedCaption", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseClosedCaption = value;
            }
        }

        /// <summary>
        /// The int passes through. The wrapper neither checks it nor converts its units.
        /// </summary>
        [DispId(46)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ServerTimeout {
            get {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerTimeout", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServerTimeout;
            }
            set {
                if ((this.ocx == null)) {
                    throw new InvalidActiveXStateException("ServerTimeout", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServerTimeout = value;
            }
        }

        /// <summary>
        /// Field-like event that stays null until a handler is added. RaiseOnCaptureStart fires it
        /// with the sender and arguments it is given.
        /// </summary>
        public event System.EventHandler CaptureStart;

        /// <summary>
        /// Fired by RaiseOnCaptureEnd. Null while it has no subscribers.
        /// </summary>
        public event System.EventHandler CaptureEnd;

        /// <summary>
        /// Named ClickEvent so it does not clash with the Click event that AxHost inherits from
        /// Control. RaiseOnClickEvent fires it.
        /// </summary>
        public event System.EventHandler ClickEvent;

        /// <summary>
        /// Fired by RaiseOnDblClick, with plain EventArgs.
        /// </summary>
        public event System.EventHandler DblClick;

        /// <summary>
        /// Uses a delegate type from the interop library, so handlers receive a
        /// _DVideoCapXEvents_ConnectionRequestEvent argument object, passed through by
        /// RaiseOnConnectionRequest.
        /// </summary>
        public event _DVideoCapXEvents_ConnectionRequestEventHandler ConnectionRequest;

        public event System.EventHandler PlayerEnd;

        /// <summary>
        /// Handlers receive a _DVideoCapXEvents_PlayerChangeStateEvent object passed on unchanged.
        /// </summary>
        public event _DVideoCapXEvents_PlayerChangeStateEventHandler PlayerChangeState;

        public event System.EventHandler RecompressCompleted;

        /// <summary>
        /// Named with an Event suffix so it does not clash with the MouseDown event inherited from
        /// Control. The same holds for MouseMoveEvent, MouseUpEvent and the three key events below.
        /// </summary>
        public event _DVideoCapXEvents_MouseDownEventHandler MouseDownEvent;

        public event _DVideoCapXEvents_MouseMoveEventHandler MouseMoveEvent;

        public event _DVideoCapXEvents_MouseUpEventHandler MouseUpEvent;

        public event _DVideoCapXEvents_KeyDownEventHandler KeyDownEvent;

        public event _DVideoCapXEvents_KeyPressEventHandler KeyPressEvent;

        public event _DVideoCapXEvents_KeyUpEventHandler KeyUpEvent;

        public event System.EventHandler FullscreenLost;

        /// <summary>
        /// Handlers receive a _DVideoCapXEvents_RecompressProgressEvent object, passed through by
        /// RaiseOnRecompressProgress.
        /// </summary>
        public event _DVideoCapXEvents_RecompressProgressEventHandler RecompressProgress;

        public event System.EventHandler CaptureReady;

        public event System.EventHandler DeviceLost;

        /// <summary>
        /// Plain EventArgs. Fired only through RaiseOnNewFrame.
        /// </summary>
        public event System.EventHandler NewFrame;

        /// <summary>
        /// Handlers receive a _DVideoCapXEvents_OnStatusEvent object. The raiser is named
        /// RaiseOnOnStatus because the event name itself starts with On.
        /// </summary>
        public event _DVideoCapXEvents_OnStatusEventHandler OnStatus;

        public event _DVideoCapXEvents_HTTPUploadProgressEventHandler HTTPUploadProgress;

        /// <summary>
        /// Handlers receive a _DVideoCapXEvents_ConnectionClosedEvent object passed on unchanged.
        /// </summary>
        public event _DVideoCapXEvents_ConnectionClosedEventHandler ConnectionClosed;

        /// <summary>
        /// The channel number goes to the control unchanged, and the int it returns comes back
        /// uninterpreted. This and every method below check ocx first and report MethodInvoke as
        /// the access kind.
        /// </summary>
        public virtual int AutoTune(int nChannel) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("AutoTune", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AutoTune(nChannel);
        }

        /// <summary>
        /// Takes no arguments and returns the control's int result unchanged.
        /// </summary>
        public virtual int StoreAutoTune() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StoreAutoTune", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StoreAutoTune();
        }

        /// <summary>
        /// Returns the control's string as is. The wrapper does not parse it.
        /// </summary>
        public virtual string GetVideoCaps2() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoCaps2", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCaps2();
        }

        /// <summary>
        /// The URL and credentials pass straight to the control. The wrapper keeps none of them.
        /// </summary>
        public virtual int StartBroadcastPush(string uRL, string user, string password) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StartBroadcastPush", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartBroadcastPush(uRL, user, password);
        }

        /// <summary>
        /// Arguments go through unchanged. maxConnections is not checked for zero or negative
        /// values.
        /// </summary>
        public virtual int PlayerOpenBroadcast(string filename, int port, int maxConnections) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerOpenBroadcast", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerOpenBroadcast(filename, port, maxConnections);
        }

        /// <summary>
        /// Returns the control's int result. Whatever dialog the control shows is entirely the
        /// control's doing.
        /// </summary>
        public virtual int ShowVideoDisplayDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowVideoDisplayDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowVideoDisplayDlg();
        }

        /// <summary>
        /// Because left and right are ref, the caller's current values are sent in, and whatever
        /// the control writes back replaces them in the caller's variables.
        /// </summary>
        public virtual int GetAudioLevel2(ref int left, ref int right) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioLevel2", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioLevel2(ref left, ref right);
        }

        /// <summary>
        /// Both strings go to the control unchanged.
        /// </summary>
        public virtual int SendScriptCommand(string type, string data) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SendScriptCommand", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SendScriptCommand(type, data);
        }

        /// <summary>
        /// Same as the seven-argument overload except that the port is fixed at 21. That lets
        /// callers leave the port out while both overloads reach the same dispatch method.
        /// </summary>
        public virtual bool UploadFile(string server, string username, string password, string path, string server_filename, string local_filepath) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("UploadFile", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UploadFile(server, username, password, path, server_filename, local_filepath, 21);
        }

        /// <summary>
        /// Passes the caller's port along, so any int, including 0 or a negative, reaches the
        /// control.
        /// </summary>
        public virtual bool UploadFile(string server, string username, string password, string path, string server_filename, string local_filepath, int port) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("UploadFile", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UploadFile(server, username, password, path, server_filename, local_filepath, port);
        }

        /// <summary>
        /// The rectangle values go through unchecked. A width or height of 0 reaches the control as
        /// is.
        /// </summary>
        public virtual int SetZoom(int left, int top, int width, int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetZoom", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetZoom(left, top, width, height);
        }

        /// <summary>
        /// Both color bounds are plain ints, and the wrapper does not check that the minimum is at
        /// or below the maximum.
        /// </summary>
        public virtual int SetChromaKey(string backImage, int minTransparentColor, int maxTransparentColor) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetChromaKey", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetChromaKey(backImage, minTransparentColor, maxTransparentColor);
        }

        /// <summary>
        /// The address string passes through unchanged.
        /// </summary>
        public virtual int PlayRemoteAudio(string remoteAddress) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayRemoteAudio", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayRemoteAudio(remoteAddress);
        }

        /// <summary>
        /// The subtype string passes through unchanged.
        /// </summary>
        public virtual int SetSourceVideoSubType(string subType) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetSourceVideoSubType", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetSourceVideoSubType(subType);
        }

        /// <summary>
        /// Returns whatever object the control produces, with no conversion to a managed array or
        /// image.
        /// </summary>
        public virtual object GetRawSample() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetRawSample", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRawSample();
        }

        /// <summary>
        /// Returns the control's object as is. Callers must cast it themselves.
        /// </summary>
        public virtual object GetVideoSubtypes() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoSubtypes", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSubtypes();
        }

        /// <summary>
        /// Returns the control's object as is, without wrapping it.
        /// </summary>
        public virtual object DvdControl() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("DvdControl", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DvdControl();
        }

        /// <summary>
        /// The device-context handle is passed as an int, and the float geometry and alpha values
        /// go through unchanged with no range check on alpha.
        /// </summary>
        public virtual int SetAlphaBitmap(int hDC, float x, float y, float w, float h, float alpha, int srcKey) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetAlphaBitmap", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetAlphaBitmap(hDC, x, y, w, h, alpha, srcKey);
        }

        /// <summary>
        /// The mode int passes through. The wrapper attaches no meaning to it.
        /// </summary>
        public virtual int SetTunerMode(int mode) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTunerMode", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTunerMode(mode);
        }

        /// <summary>
        /// This method and set_VideoProcAmp below stand in for one indexed COM property, because C#
        /// has no named indexed properties. The same valueIndex picks the item in both.
        /// </summary>
        public virtual int get_VideoProcAmp(int valueIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("get_VideoProcAmp", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_VideoProcAmp(valueIndex);
        }

        /// <summary>
        /// param0 is the value to store at valueIndex. There is no return value, so failures show
        /// only as exceptions from the interop call.
        /// </summary>
        public virtual void set_VideoProcAmp(int valueIndex, int param0) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("set_VideoProcAmp", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_VideoProcAmp(valueIndex, param0);
        }

        /// <summary>
        /// Arguments pass through unchanged.
        /// </summary>
        public virtual int PlayerOpenBroadcastPush(string filename, string uRL, string username, string password) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerOpenBroadcastPush", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerOpenBroadcastPush(filename, uRL, username, password);
        }

        /// <summary>
        /// No bounds check on deviceIndex.
        /// </summary>
        public virtual string GetDeviceID(int deviceIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetDeviceID", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDeviceID(deviceIndex);
        }

        /// <summary>
        /// File paths and color bounds go to the control unchanged. The wrapper does not check that
        /// the files exist.
        /// </summary>
        public virtual int ApplyChromaKey(string srcFile, string backFile, string destFile, int minTransClr, int maxTransClr) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ApplyChromaKey", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ApplyChromaKey(srcFile, backFile, destFile, minTransClr, maxTransClr);
        }

        /// <summary>
        /// Also the target of the about-box delegate registered in the constructor, so both routes
        /// share this ocx check.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's string for the given index with no bounds check.
        /// </summary>
        public virtual string GetCapInfo(int valueIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetCapInfo", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCapInfo(valueIndex);
        }

        /// <summary>
        /// Uses the same index space as ProfileIndex and GetProfileName. Not bounds-checked.
        /// </summary>
        public virtual string GetProfileDesc(int profileIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetProfileDesc", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetProfileDesc(profileIndex);
        }

        /// <summary>
        /// The code int passes through.
        /// </summary>
        public virtual int SetTunerCountryCode(int code) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTunerCountryCode", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTunerCountryCode(code);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowTunerDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowTunerDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowTunerDlg();
        }

        /// <summary>
        /// The interop result is converted to double before it is returned. If it is already a
        /// double, the cast changes nothing.
        /// </summary>
        public virtual double GetActualFrameRate() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetActualFrameRate", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.GetActualFrameRate()));
        }

        /// <summary>
        /// The level goes through unchecked.
        /// </summary>
        public virtual int SetAudioInputLevel(int level) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetAudioInputLevel", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetAudioInputLevel(level);
        }

        /// <summary>
        /// Returns the control's int result uninterpreted.
        /// </summary>
        public virtual int GetTunerSignal() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetTunerSignal", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTunerSignal();
        }

        /// <summary>
        /// The volume int goes through unchecked.
        /// </summary>
        public virtual int SetAudioVolume(int volume) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetAudioVolume", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetAudioVolume(volume);
        }

        /// <summary>
        /// Both ints go through unchecked.
        /// </summary>
        public virtual int SetMasterAudioVolume(int lineID, int volume) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetMasterAudioVolume", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetMasterAudioVolume(lineID, volume);
        }

        /// <summary>
        /// The interop layer already presents the COM date as System.DateTime, so it is returned
        /// without conversion here.
        /// </summary>
        public virtual System.DateTime GetDateCode() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetDateCode", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDateCode();
        }

        /// <summary>
        /// Returns the control's string for filterID unchanged.
        /// </summary>
        public virtual string GetFilterSettings(int filterID) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetFilterSettings", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFilterSettings(filterID);
        }

        /// <summary>
        /// The data string goes to the control unparsed.
        /// </summary>
        public virtual int SetFilterSettings(int filter, string data) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetFilterSettings", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetFilterSettings(filter, data);
        }

        /// <summary>
        /// Result converted to double before returning, so callers always see a double whatever
        /// numeric type the interop returns.
        /// </summary>
        public virtual double GetCapFileSize() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetCapFileSize", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.GetCapFileSize()));
        }

        /// <summary>
        /// Both the rate passed in and the value returned are doubles. The return is cast to
        /// double.
        /// </summary>
        public virtual double PlayerSetRate(double newRate) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetRate", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.PlayerSetRate(newRate)));
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowVideoCrossbarDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowVideoCrossbarDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowVideoCrossbarDlg();
        }

        /// <summary>
        /// No bounds check on filterIndex.
        /// </summary>
        public virtual int ShowUserFilterDlg(int filterIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowUserFilterDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowUserFilterDlg(filterIndex);
        }

        /// <summary>
        /// nFrames goes through as is, including 0 or negative counts.
        /// </summary>
        public virtual int PlayerStepFrames(int nFrames) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerStepFrames", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerStepFrames(nFrames);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int GetAudioLevel() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioLevel", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioLevel();
        }

        /// <summary>
        /// capabilityIndex is not checked against anything GetVideoCaps or GetVideoCaps2 return.
        /// </summary>
        public virtual int SetVideoFormatEx(int capabilityIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetVideoFormatEx", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetVideoFormatEx(capabilityIndex);
        }

        /// <summary>
        /// The flag goes through and the control's bool comes back.
        /// </summary>
        public virtual bool SetHighPriority(bool high) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetHighPriority", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetHighPriority(high);
        }

        /// <summary>
        /// The URL string passes through unchecked.
        /// </summary>
        public virtual int LoadProfileFromURL(string uRL) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("LoadProfileFromURL", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.LoadProfileFromURL(uRL);
        }

        /// <summary>
        /// Returns whatever object the control yields, without conversion.
        /// </summary>
        public virtual object HTTPUpload(string webServer, string webPage, string fields, string files) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("HTTPUpload", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HTTPUpload(webServer, webPage, fields, files);
        }

        /// <summary>
        /// Returns the control's object reference as is.
        /// </summary>
        public virtual object GetVRIUnknown() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVRIUnknown", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVRIUnknown();
        }

        /// <summary>
        /// Four ref parameters: the caller's values go in and the control's values come back.
        /// pCMData is a ref object, so the control may replace the caller's object reference with a
        /// new one.
        /// </summary>
        public virtual int ReceiveAudio(string serverAddress, bool play, ref int nChannels, ref int nSamplesPerSecond, ref int nBytesPerSample, ref object pCMData) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ReceiveAudio", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReceiveAudio(serverAddress, play, ref nChannels, ref nSamplesPerSecond, ref nBytesPerSample, ref pCMData);
        }

        /// <summary>
        /// All five outputs are ref, so the caller must initialise them before the call, and the
        /// control's values overwrite them when it returns.
        /// </summary>
        public virtual int CameraControlGetRange(int prop, ref int minVal, ref int maxVal, ref int steppingDelta, ref int defaultValue, ref int capsFlags) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CameraControlGetRange", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CameraControlGetRange(prop, ref minVal, ref maxVal, ref steppingDelta, ref defaultValue, ref capsFlags);
        }

        /// <summary>
        /// No bounds check on index.
        /// </summary>
        public virtual string GetVideoDeviceDesc(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoDeviceDesc", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDeviceDesc(index);
        }

        /// <summary>
        /// Both arguments pass through unchanged.
        /// </summary>
        public virtual int DisplayRemote(string remoteAddress, bool audio) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("DisplayRemote", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DisplayRemote(remoteAddress, audio);
        }

        /// <summary>
        /// The filename passes through unchecked.
        /// </summary>
        public virtual int ExportToDV(string filename) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ExportToDV", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExportToDV(filename);
        }

        /// <summary>
        /// The path passes through unchecked.
        /// </summary>
        public virtual int PlayerOpenDVD(string path) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerOpenDVD", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerOpenDVD(path);
        }

        /// <summary>
        /// The bitmap handle is an int. The wrapper neither creates nor frees it.
        /// </summary>
        public virtual int SingleFrameAddPicture(int bitmapHandle) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SingleFrameAddPicture", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SingleFrameAddPicture(bitmapHandle);
        }

        /// <summary>
        /// The level int passes through unchecked.
        /// </summary>
        public virtual int SetFadeLevel(int newLevel) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetFadeLevel", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetFadeLevel(newLevel);
        }

        /// <summary>
        /// The flag goes through and the control's bool comes back.
        /// </summary>
        public virtual bool EnableExternalTrigger(bool bEnable) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("EnableExternalTrigger", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EnableExternalTrigger(bEnable);
        }

        /// <summary>
        /// The time range is passed as two doubles. The wrapper does not check that timeStart is at
        /// or before timeEnd.
        /// </summary>
        public virtual int RecompressEx(string srcFile1, string srcFile2, string destFile, double timeStart, double timeEnd) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("RecompressEx", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RecompressEx(srcFile1, srcFile2, destFile, timeStart, timeEnd);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ResumeCapture() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ResumeCapture", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResumeCapture();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PlayerStepOneFrame() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerStepOneFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerStepOneFrame();
        }

        /// <summary>
        /// Result cast to double before returning.
        /// </summary>
        public virtual double PlayerGetFrameCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerGetFrameCount", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.PlayerGetFrameCount()));
        }

        /// <summary>
        /// The frame number is passed as a double, and the result is cast to double.
        /// </summary>
        public virtual double PlayerSetFrame(double nFrame) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.PlayerSetFrame(nFrame)));
        }

        /// <summary>
        /// Result cast to double before returning.
        /// </summary>
        public virtual double PlayerGetFrame() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerGetFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return ((double)(this.ocx.PlayerGetFrame()));
        }

        /// <summary>
        /// The mode int passes through.
        /// </summary>
        public virtual int VCRSetMode(int mode) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("VCRSetMode", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.VCRSetMode(mode);
        }

        /// <summary>
        /// The channel int passes through unchecked.
        /// </summary>
        public virtual int SetTunerChannel(int nChannel) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTunerChannel", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTunerChannel(nChannel);
        }

        /// <summary>
        /// Returns the control's object unconverted. Callers cast it themselves.
        /// </summary>
        public virtual object GetVideoCaps() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoCaps", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCaps();
        }

        /// <summary>
        /// The format int passes through.
        /// </summary>
        public virtual int SetTVFormat(int newFormat) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTVFormat", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTVFormat(newFormat);
        }

        /// <summary>
        /// The fps int passes through, including 0.
        /// </summary>
        public virtual int SingleFrameOpen(int fps) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SingleFrameOpen", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SingleFrameOpen(fps);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int SingleFrameClose() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SingleFrameClose", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SingleFrameClose();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int SingleFrameAdd() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SingleFrameAdd", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SingleFrameAdd();
        }

        /// <summary>
        /// The delay in milliseconds goes through unchecked, including negative values.
        /// </summary>
        public virtual int SetAudioDelay(int delayMS) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetAudioDelay", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetAudioDelay(delayMS);
        }

        /// <summary>
        /// Both managed images are converted to OLE pictures before the control is called.
        /// </summary>
        public virtual int CompareImages(System.Drawing.Image picture1, System.Drawing.Image picture2, int sensitivity) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CompareImages", ActiveXInvokeKind.MethodInvoke);
            }
            // If a conversion throws, the control is never called, and nothing is released because
            // the wrapper allocates nothing of its own.
            stdole.StdPicture tempPicture1 = ((stdole.StdPicture)(GetIPictureFromPicture(picture1)));
            stdole.StdPicture tempPicture2 = ((stdole.StdPicture)(GetIPictureFromPicture(picture2)));
            // The sensitivity passes through unchanged, and the control's int result is returned
            // as is.
            int returnObj = this.ocx.CompareImages(tempPicture1, tempPicture2, sensitivity);
            return returnObj;
        }

        /// <summary>
        /// The handle and the position, color and alpha values pass through. The wrapper checks
        /// none of them.
        /// </summary>
        public virtual int SetBitmapOverlay(int bitmapHandle, int x, int y, int transColor, int alpha) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetBitmapOverlay", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetBitmapOverlay(bitmapHandle, x, y, transColor, alpha);
        }

        /// <summary>
        /// The prop int passes through.
        /// </summary>
        public virtual int CameraControlGet(int prop) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CameraControlGet", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CameraControlGet(prop);
        }

        /// <summary>
        /// Both ints pass through. The value is not checked against the range from
        /// CameraControlGetRange.
        /// </summary>
        public virtual int CameraControlSet(int prop, int val) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CameraControlSet", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CameraControlSet(prop, val);
        }

        /// <summary>
        /// No bounds check against GetVideoCodecCount.
        /// </summary>
        public virtual string GetVideoCodecName(int nIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoCodecName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCodecName(nIndex);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int GetTimecode() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetTimecode", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTimecode();
        }

        /// <summary>
        /// The input type int passes through.
        /// </summary>
        public virtual int SetTunerInputType(int inputType) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTunerInputType", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTunerInputType(inputType);
        }

        /// <summary>
        /// No bounds check against GetAudioCodecCount.
        /// </summary>
        public virtual string GetAudioCodecName(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioCodecName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioCodecName(index);
        }

        /// <summary>
        /// Returns an int, whereas StartCapture returns a bool. The two call different dispatch
        /// members.
        /// </summary>
        public virtual int StartCapture2() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StartCapture2", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartCapture2();
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetAudioInputCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioInputCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputCount();
        }

        /// <summary>
        /// No bounds check against GetAudioInputCount.
        /// </summary>
        public virtual string GetAudioInputName(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioInputName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputName(index);
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetVideoDeviceCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoDeviceCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDeviceCount();
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetVideoCodecCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoCodecCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCodecCount();
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetAudioCodecCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioCodecCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioCodecCount();
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetAudioDeviceCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioDeviceCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioDeviceCount();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int StopBroadcast() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StopBroadcast", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StopBroadcast();
        }

        /// <summary>
        /// port and maxConnections go through unchecked.
        /// </summary>
        public virtual int StartBroadcast(int port, int maxConnections) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StartBroadcast", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartBroadcast(port, maxConnections);
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetProfileCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetProfileCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetProfileCount();
        }

        /// <summary>
        /// No bounds check on profileIndex.
        /// </summary>
        public virtual string GetProfileName(int profileIndex) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetProfileName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetProfileName(profileIndex);
        }

        /// <summary>
        /// Both paths pass through unchecked.
        /// </summary>
        public virtual int Recompress(string srcFile, string destFile) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("Recompress", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Recompress(srcFile, destFile);
        }

        /// <summary>
        /// Returns the control's object unconverted.
        /// </summary>
        public virtual object GetRGB() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetRGB", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRGB();
        }

        /// <summary>
        /// All eight values pass through. The colors are plain ints and the wrapper gives them no
        /// meaning.
        /// </summary>
        public virtual int SetTextOverlay(int index, string caption, int x, int y, string fontName, int fontSize, int fColor, int bColor) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetTextOverlay", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTextOverlay(index, caption, x, y, fontName, fontSize, fColor, bColor);
        }

        /// <summary>
        /// The control returns an OLE picture, and GetPictureFromIPicture turns it into a managed
        /// Image before it is returned.
        /// </summary>
        public virtual System.Drawing.Image Acquire() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("Acquire", ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture returnObj = this.ocx.Acquire();
            return ((System.Drawing.Image)(GetPictureFromIPicture(returnObj)));
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int SelectSource() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SelectSource", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SelectSource();
        }

        /// <summary>
        /// The crop rectangle goes through unchecked.
        /// </summary>
        public virtual int SetCrop(int x, int y, int w, int h) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetCrop", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetCrop(x, y, w, h);
        }

        /// <summary>
        /// width and height are ref: the caller's values go in and the control's reported size
        /// comes back in the same variables.
        /// </summary>
        public virtual int GetVideoFormat(ref int width, ref int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoFormat", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoFormat(ref width, ref height);
        }

        /// <summary>
        /// The managed image is converted to an OLE picture first. The filename and quality go
        /// through unchecked, so a quality outside any expected range still reaches the control.
        /// </summary>
        public virtual int SavePictureJPG(System.Drawing.Image picture, string filename, int quality) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SavePictureJPG", ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture tempPicture = ((stdole.StdPicture)(GetIPictureFromPicture(picture)));
            int returnObj = this.ocx.SavePictureJPG(tempPicture, filename, quality);
            return returnObj;
        }

        /// <summary>
        /// The returned OLE picture is converted to a managed Image.
        /// </summary>
        public virtual System.Drawing.Image ReceiveFrame(string serverName) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ReceiveFrame", ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture returnObj = this.ocx.ReceiveFrame(serverName);
            return ((System.Drawing.Image)(GetPictureFromIPicture(returnObj)));
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowVideoSourceDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowVideoSourceDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowVideoSourceDlg();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowVideoFormatDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowVideoFormatDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowVideoFormatDlg();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowVideoCodecDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowVideoCodecDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowVideoCodecDlg();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowAudioCodecDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowAudioCodecDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowAudioCodecDlg();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowAudioSourceDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowAudioSourceDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowAudioSourceDlg();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int ShowAudioFormatDlg() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("ShowAudioFormatDlg", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ShowAudioFormatDlg();
        }

        /// <summary>
        /// The filename passes through unchecked.
        /// </summary>
        public virtual int PlayerOpen(string filename) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerOpen", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerOpen(filename);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PlayerClose() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerClose", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerClose();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PlayerStart() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerStart", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerStart();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PlayerStop() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerStop", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerStop();
        }

        /// <summary>
        /// ref width and height receive the control's values, replacing what the caller passed in.
        /// </summary>
        public virtual int PlayerGetVideoSize(ref int width, ref int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerGetVideoSize", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerGetVideoSize(ref width, ref height);
        }

        /// <summary>
        /// An int rather than a bool, so any value reaches the control.
        /// </summary>
        public virtual int PlayerSetMute(int mute) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetMute", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerSetMute(mute);
        }

        /// <summary>
        /// Returns an int, while PlayerSetPos takes a double.
        /// </summary>
        public virtual int PlayerGetPos() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerGetPos", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerGetPos();
        }

        /// <summary>
        /// posMS is a double, while PlayerGetPos returns an int. The wrapper converts neither.
        /// </summary>
        public virtual int PlayerSetPos(double posMS) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetPos", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerSetPos(posMS);
        }

        /// <summary>
        /// An int rather than a bool, forwarded unchanged.
        /// </summary>
        public virtual int PlayerSetFullScreen(int full) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetFullScreen", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerSetFullScreen(full);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PlayerGetLenMS() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerGetLenMS", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerGetLenMS();
        }

        /// <summary>
        /// Returns the bitmap handle as a plain int. The wrapper neither wraps nor frees it.
        /// </summary>
        public virtual int GetFrameAsHBITMAP() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetFrameAsHBITMAP", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFrameAsHBITMAP();
        }

        /// <summary>
        /// Both ints pass through unchecked.
        /// </summary>
        public virtual int PlayerSetSize(int width, int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PlayerSetSize", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PlayerSetSize(width, height);
        }

        /// <summary>
        /// The @ prefix lets the C# keyword default serve as a parameter name. All four outputs are
        /// ref and are overwritten by the control.
        /// </summary>
        public virtual int GetVideoProcAmpValueRange(int valueIndex, ref int min, ref int max, ref int steppingDelta, ref int @default) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoProcAmpValueRange", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoProcAmpValueRange(valueIndex, ref min, ref max, ref steppingDelta, ref @default);
        }

        /// <summary>
        /// All five ints pass through unchecked.
        /// </summary>
        public virtual int SetMotionMask(int index, int left, int top, int width, int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetMotionMask", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetMotionMask(index, left, top, width, height);
        }

        /// <summary>
        /// No bounds check against GetVideoInputCount.
        /// </summary>
        public virtual string GetVideoInputName(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoInputName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoInputName(index);
        }

        /// <summary>
        /// Returns the control's count.
        /// </summary>
        public virtual int GetVideoInputCount() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoInputCount", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoInputCount();
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int PauseCapture() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("PauseCapture", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PauseCapture();
        }

        /// <summary>
        /// Returns the control's bool result.
        /// </summary>
        public virtual bool CopyFrame() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CopyFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CopyFrame();
        }

        /// <summary>
        /// The filename passes through unchecked.
        /// </summary>
        public virtual bool SaveFrame(string filename) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SaveFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SaveFrame(filename);
        }

        /// <summary>
        /// Returns a bool, whereas StartCapture2 returns an int. They call separate dispatch
        /// members.
        /// </summary>
        public virtual bool StartCapture() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StartCapture", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartCapture();
        }

        /// <summary>
        /// Returns the control's bool result.
        /// </summary>
        public virtual bool StopCapture() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("StopCapture", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StopCapture();
        }

        /// <summary>
        /// Sends width and height in a single call, unlike setting VideoWidth and VideoHeight one
        /// at a time.
        /// </summary>
        public virtual bool SetVideoFormat(int width, int height) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetVideoFormat", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetVideoFormat(width, height);
        }

        /// <summary>
        /// All six are out parameters, so the caller's variables need no prior value and none is
        /// sent. Each is assigned by the interop call on return.
        /// </summary>
        public virtual int GetCapStatus(out int imageWidth, out int imageHeight, out int currentVideoFrame, out int currentVideoFramesDropped, out int currentTimeElapsedMS, out int fCapturingNow) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetCapStatus", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCapStatus(out imageWidth, out imageHeight, out currentVideoFrame, out currentVideoFramesDropped, out currentTimeElapsedMS, out fCapturingNow);
        }

        /// <summary>
        /// The returned OLE picture is converted to a managed Image.
        /// </summary>
        public virtual System.Drawing.Image GrabFrame() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GrabFrame", ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture returnObj = this.ocx.GrabFrame();
            return ((System.Drawing.Image)(GetPictureFromIPicture(returnObj)));
        }

        /// <summary>
        /// The quality int goes through unchecked.
        /// </summary>
        public virtual bool SaveFrameJPG(string filename, int quality) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SaveFrameJPG", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SaveFrameJPG(filename, quality);
        }

        /// <summary>
        /// Unlike UploadFile, this method has no overload with a default port, so callers always
        /// supply one.
        /// </summary>
        public virtual bool UploadFrame(string server, string username, string password, string path, string filename, int port, int quality) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("UploadFrame", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UploadFrame(server, username, password, path, filename, port, quality);
        }

        /// <summary>
        /// Six ref ints: the caller's values go in and the control's audio format values replace
        /// them.
        /// </summary>
        public virtual bool GetAudioFormat(ref int fmtTag, ref int nChannels, ref int nSamplesPerSec, ref int nAvgBytesPerSec, ref int nBlockAlign, ref int wBitsPerSample) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioFormat", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioFormat(ref fmtTag, ref nChannels, ref nSamplesPerSec, ref nAvgBytesPerSec, ref nBlockAlign, ref wBitsPerSample);
        }

        /// <summary>
        /// Each field goes through unchanged. The wrapper does not check that the fields agree with
        /// one another, for example that the average byte rate equals the sample rate times the
        /// block alignment (44100 × 4 = 176400).
        /// </summary>
        public virtual bool SetAudioFormat(int fmtTag, int nChannels, int nSamplesPerSec, int nAvgBytesPerSec, int nBlockAlign, int nBitsPerSample) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("SetAudioFormat", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetAudioFormat(fmtTag, nChannels, nSamplesPerSec, nAvgBytesPerSec, nBlockAlign, nBitsPerSample);
        }

        /// <summary>
        /// Returns the control's int result.
        /// </summary>
        public virtual int DetectMotion() {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("DetectMotion", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DetectMotion();
        }

        /// <summary>
        /// No bounds check against GetVideoDeviceCount.
        /// </summary>
        public virtual string GetVideoDeviceName(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetVideoDeviceName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDeviceName(index);
        }

        /// <summary>
        /// No bounds check against GetAudioDeviceCount.
        /// </summary>
        public virtual string GetAudioDeviceName(int index) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("GetAudioDeviceName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioDeviceName(index);
        }

        /// <summary>
        /// The size goes through unchecked, including 0 or negative values.
        /// </summary>
        public virtual int AllocCapFile(int fileSizeMb) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("AllocCapFile", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AllocCapFile(fileSizeMb);
        }

        /// <summary>
        /// The @ prefix lets the keyword new serve as a parameter name. The path passes through
        /// unchecked.
        /// </summary>
        public virtual int CopyCaptureFile(string @new) {
            if ((this.ocx == null)) {
                throw new InvalidActiveXStateException("CopyCaptureFile", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CopyCaptureFile(@new);
        }

        /// <summary>
        /// AxHost override that hooks up the control's events. It reads ocx, so it depends on
        /// AttachInterfaces having already run. Any exception is caught and dropped, which leaves
        /// the public events silent but the control otherwise usable.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The sink is created before the cookie because the cookie constructor needs it as
                // the object to advise.
                this.eventMulticaster = new AxVideoCapXEventMulticaster(this);
                // The cookie asks ocx for its connection point for _DVideoCapXEvents and registers
                // the sink with it. If ocx is null or the interface is not offered, the
                // constructor throws and cookie stays unassigned.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DVideoCapXEvents));
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// AxHost override that undoes CreateSink. Exceptions from Disconnect, including the one
        /// thrown when cookie was never set, are caught and dropped.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// AxHost override that stores the typed interface. GetOcx returns the underlying COM
        /// object, and the cast performs an interface query. If the query fails, the exception is
        /// swallowed, ocx stays null, and every forwarding member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((_DVideoCapX)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can fire the event. The null check is needed
        /// because a field-like event with no handlers is null, and invoking it would throw. Each
        /// RaiseOn method below follows this pattern for its own event.
        /// </summary>
        internal void RaiseOnCaptureStart(object sender, System.EventArgs e) {
            if ((this.CaptureStart != null)) {
                this.CaptureStart(sender, e);
            }
        }

        /// <summary>
        /// Fires CaptureEnd with the sender and arguments unchanged.
        /// </summary>
        internal void RaiseOnCaptureEnd(object sender, System.EventArgs e) {
            if ((this.CaptureEnd != null)) {
                this.CaptureEnd(sender, e);
            }
        }

        /// <summary>
        /// Fires ClickEvent when it has subscribers.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e) {
            if ((this.ClickEvent != null)) {
                this.ClickEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires DblClick when it has subscribers.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e) {
            if ((this.DblClick != null)) {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// Passes the interop argument object through untouched, so changes a handler makes to it
        /// are visible to the caller of this method.
        /// </summary>
        internal void RaiseOnConnectionRequest(object sender, _DVideoCapXEvents_ConnectionRequestEvent e) {
            if ((this.ConnectionRequest != null)) {
                this.ConnectionRequest(sender, e);
            }
        }

        /// <summary>
        /// Fires PlayerEnd when it has subscribers.
        /// </summary>
        internal void RaiseOnPlayerEnd(object sender, System.EventArgs e) {
            if ((this.PlayerEnd != null)) {
                this.PlayerEnd(sender, e);
            }
        }

        /// <summary>
        /// Passes the interop argument object through untouched.
        /// </summary>
        internal void RaiseOnPlayerChangeState(object sender, _DVideoCapXEvents_PlayerChangeStateEvent e) {
            if ((this.PlayerChangeState != null)) {
                this.PlayerChangeState(sender, e);
            }
        }

        /// <summary>
        /// Fires RecompressCompleted when it has subscribers.
        /// </summary>
        internal void RaiseOnRecompressCompleted(object sender, System.EventArgs e) {
            if ((this.RecompressCompleted != null)) {
                this.RecompressCompleted(sender, e);
            }
        }

        /// <summary>
        /// Fires MouseDownEvent, not the MouseDown event inherited from Control.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _DVideoCapXEvents_MouseDownEvent e) {
            if ((this.MouseDownEvent != null)) {
                this.MouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires MouseMoveEvent, not the inherited MouseMove.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _DVideoCapXEvents_MouseMoveEvent e) {
            if ((this.MouseMoveEvent != null)) {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires MouseUpEvent, not the inherited MouseUp.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DVideoCapXEvents_MouseUpEvent e) {
            if ((this.MouseUpEvent != null)) {
                this.MouseUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires KeyDownEvent, not the inherited KeyDown.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, _DVideoCapXEvents_KeyDownEvent e) {
            if ((this.KeyDownEvent != null)) {
                this.KeyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires KeyPressEvent, not the inherited KeyPress.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, _DVideoCapXEvents_KeyPressEvent e) {
            if ((this.KeyPressEvent != null)) {
                this.KeyPressEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires KeyUpEvent, not the inherited KeyUp.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _DVideoCapXEvents_KeyUpEvent e) {
            if ((this.KeyUpEvent != null)) {
                this.KeyUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires FullscreenLost when it has subscribers.
        /// </summary>
        internal void RaiseOnFullscreenLost(object sender, System.EventArgs e) {
            if ((this.FullscreenLost != null)) {
                this.FullscreenLost(sender, e);
            }
        }

        /// <summary>
        /// Passes the progress argument object through untouched.
        /// </summary>
        internal void RaiseOnRecompressProgress(object sender, _DVideoCapXEvents_RecompressProgressEvent e) {
            if ((this.RecompressProgress != null)) {
                this.RecompressProgress(sender, e);
            }
        }

        /// <summary>
        /// Fires CaptureReady when it has subscribers.
        /// </summary>
        internal void RaiseOnCaptureReady(object sender, System.EventArgs e) {
            if ((this.CaptureReady != null)) {
                this.CaptureReady(sender, e);
            }
        }

        /// <summary>
        /// Fires DeviceLost when it has subscribers.
        /// </summary>
        internal void RaiseOnDeviceLost(object sender, System.EventArgs e) {
            if ((this.DeviceLost != null)) {
                this.DeviceLost(sender, e);
            }
        }

        /// <summary>
        /// Fires NewFrame when it has subscribers. It does not check EnableNewFrameEvent.
        /// </summary>
        internal void RaiseOnNewFrame(object sender, System.EventArgs e) {
            if ((this.NewFrame != null)) {
                this.NewFrame(sender, e);
            }
        }

        /// <summary>
        /// The doubled On in the name comes from the On prefix added to an event already called
        /// OnStatus.
        /// </summary>
        internal void RaiseOnOnStatus(object sender, _DVideoCapXEvents_OnStatusEvent e) {
            if ((this.OnStatus != null)) {
                this.OnStatus(sender, e);
            }
        }

        /// <summary>
        /// Passes the upload progress argument object through untouched.
        /// </summary>
        internal void RaiseOnHTTPUploadProgress(object sender, _DVideoCapXEvents_HTTPUploadProgressEvent e) {
            if ((this.HTTPUploadProgress != null)) {
                this.HTTPUploadProgress(sender, e);
            }
        }

        /// <summary>
        /// Passes the interop argument object through untouched.
        /// </summary>
        internal void RaiseOnConnectionClosed(object sender, _DVideoCapXEvents_ConnectionClosedEvent e) {
            if ((this.ConnectionClosed != null)) {
                this.ConnectionClosed(sender, e);
            }
        }
    }
}
