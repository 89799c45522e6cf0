/*
 * A Windows Forms control that stands for one switch device and links it to a house database
 * folder and a shared switch interface. Start reads the device's settings from the database and
 * shows its name, entry and path in labels. It then parses the device's IP and registers handlers,
 * so key, proximity, light, motion and I2C events for that address reach this control. Next it
 * reads the key repetition timings and current panel, initializes the controls, starts a proximity
 * timer on the device subfolder database and launches a thread running PlayAudioQueue. Any
 * exception in Start goes to the static error reporter instead of reaching the caller.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using InterfacesAndClasses;
using HouseBaseData;
using System.Runtime.InteropServices;
using Google.GData.Photos;
using Google.GData.Client;
using Google.GData.Extensions;
using Google.GData.Extensions.MediaRss;

namespace Interface_RalneTo
{
	public partial class bradeTix_4D : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Fehlerzeiger in der Klasse
		/// </summary>
		static ErrorPointer errorReporter = new ErrorPointer("Switch_4D");

		/* HBA base */
		HouseBaseAccess houseAccess;
		/// <summary>
		/// The interface object handed to Start by reference; this control registers its event
		/// handlers on it for the device address.
		/// </summary>
		ralneTo_Interface switchConnector;
		/// <summary>
		/// Parsed from the database "IP" text in Start; an empty or malformed value makes
		/// IPAddress.Parse throw, so Start stops before any events are registered.
		/// </summary>
		IPAddress	 switchAddress;

		/// <summary>
		/// The last folder name of the database path, used as the identifier when registering
		/// events; trailing separators are trimmed first, so "C:/HB/Switch1/" yields "Switch1" and
		/// not an empty string.
		/// </summary>
		private string fileName;
		/// <summary>
		/// Read from "KeyRepetitionDelayMS" in Start, default 200.
		/// </summary>
		int		   holdDelayMs;
		/// <summary>
		/// Read from "KeyRepetitionCycleMS" in Start, default 500.
		/// </summary>
		int		   pressDelayMs;
		bool	   isRunning = true;
		IPAddress  localAddress;

		/* Properties */
		public string		actPanel;
		private string		panelName = "";
		private DateTime lastSwitchTime = DateTime.Now;
		public string		FallbackPanel = "";
		public string		MainPanel;
		int				   colorMode = 11;
		bool		isLocked;
		DateTime	lastRefreshTime = DateTime.Now;
		int		   lightLevel;
		int		   proximityLevel;
		int		   motionLevel;
		int		   keyCode;
		int		   i2cValue;
		int		   sensorCount;
		ArrayList houseFolders = new ArrayList();
		ArrayList keyReleaseLog = new ArrayList();
		ArrayList fileNames = new ArrayList();
		ArrayList lightLog = new ArrayList();
		ArrayList baseFolders = new ArrayList();
		int panelIndex;
		string scriptText = "";
		ScriptRunner keyScriptRunner = new ScriptRunner();
		ScriptRunner proximityScriptRunner = new ScriptRunner();
		ScriptRunner motionScriptRunner = new ScriptRunner();
		SortedList panelMap = new SortedList();
		SortedList sceneMap = new SortedList();
		HouseBaseAccess configBase;
		bool isConnected;
		int  retryCount;
		bool isPlaying;
		int  frameIndex;
		DateTime lastScriptTime = DateTime.Now;
		bool isUploading;

		static DateTime startTime = DateTime.Now;
		static StringBuilder logBuilder = new StringBuilder();
		Bitmap previewImage;

		bool isKeyHeld;
		bool isProximityActive;
		bool isMotionActive;
		bool isLightActive;
		bool isI2CActive;
		bool isBlinking;
		bool isSyncing;
		bool isUploadEnabled;
		bool isPhotoReady;
		bool previousInput2State;

		/// <summary>
		/// C runtime memory comparison with the cdecl calling convention; it returns zero when the
		/// first p2 bytes at both pointers are equal.
		/// </summary>
		[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
		static extern int memcmp(IntPtr p0, IntPtr p1, long p2);
		
		private PicasaService photoService;
		ArrayList photoQueue = new ArrayList();
		int photoIndex;
		#region Control Stuff

		private System.ComponentModel.IContainer components;
		private InterfacesAndClasses.ModulBackground backgroundModule;
		internal System.Windows.Forms.Label listLabel;
		internal System.Windows.Forms.Label ipLabel;
		internal System.Windows.Forms.Label hardwareLabel;
		internal System.Windows.Forms.Label entryNameLabel;
		private System.Windows.Forms.PictureBox previewBox;
		private System.Windows.Forms.Button upButton;
		private System.Windows.Forms.Button downButton;
		private System.Windows.Forms.Button leftButton;
		private System.Windows.Forms.Button rightButton;
		private System.Windows.Forms.Button uploadButton;
		private System.Windows.Forms.Button refreshButton;
		internal System.Windows.Forms.Label statusLabel;
		internal InterfacesAndClasses.LED powerLed;
		internal InterfacesAndClasses.LED networkLed;
		private System.Windows.Forms.Timer keyTimer;
		private System.Windows.Forms.Timer proximityTimer;
		private System.Windows.Forms.Timer position3Timer;
		private System.Windows.Forms.Timer lightTimer;
		private System.Windows.Forms.TextBox hostTextBox;
		private System.Windows.Forms.CheckBox autoPlayCheck;
		private System.Windows.Forms.TextBox scriptTextBox;
		private System.Windows.Forms.ImageList panelImages;
		private System.Windows.Forms.ImageList iconImages;
		private System.Windows.Forms.Timer syncTimer;
		private System.Windows.Forms.Timer uploadTimer;
		private InterfacesAndClasses.LED sceneLed;
		private System.Windows.Forms.Timer slideTimer;
		private InterfacesAndClasses.LED alarmLed;
		private System.Windows.Forms.Timer pollTimer;
		private System.Windows.Forms.Timer retryTimer;
		private System.Windows.Forms.Timer clockTimer;
		private System.Windows.Forms.Timer idleTimer;
		private System.Windows.Forms.LinkLabel helpLink;
		private InterfacesAndClasses.LED keyLed;
		private InterfacesAndClasses.LED proximityLed;
		private InterfacesAndClasses.LED motionLed;
		private InterfacesAndClasses.LED lightLed;
		private InterfacesAndClasses.LED i2cLed;

		#endregion

		#region Designer Init

		/// <summary>
		/// Only builds the designer controls; database access and device events stay unset until
		/// Start is called.
		/// </summary>
		public bradeTix_4D()
		{
			this.InitializeComponent();

			// Required for Windows.Forms Class Composition Designer support
		}

		


		#endregion

		

		#region Control

		/// <summary>
		/// HBPath needs a trailing separator, because the device folder is built by appending
		/// "DEVICE/" directly: "C:/HB/Switch1" would give "C:/HB/Switch1DEVICE/".
		/// </summary>
		public void Start(string HBPath, ref ralneTo_Interface oInterface)
		{
			errorReporter.Start();

			try 
			{
				// get HAUSBase
				houseAccess = new HouseBaseAccess(HBPath);
				// The second database, for the DEVICE subfolder; in Start it is used only to start
				// the proximity timer.
				configBase = new HouseBaseAccess(HBPath+"DEVICE/");
				// link RalneTo interface
				switchConnector = oInterface;
				// set script runnner root
				this.keyScriptRunner.SetHBRoot(InterfacesAndClasses.GlobalParameters.HousBaseRoot);
				// structure init
				
				fileName = System.IO.Path.GetFileName(HBPath.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar));

				// display device name
				entryNameLabel.Text = this.houseAccess.ReadText("Name",this.houseAccess.EntryName); 
				// device IP
				this.switchAddress = IPAddress.Parse(this.houseAccess.ReadText("IP", "") );
				// display interface ID number
				hardwareLabel.Text = houseAccess.EntryName;
				// display path of database
				ipLabel.Text = houseAccess.HauseBasePath;
				// read datbase entry
				listLabel.Text = houseAccess.ListAll();

				// register event callbacks
				switchConnector.RegisterEvent_Switch(
					fileName,
					this.switchAddress, 
					new ralneTo_Interface.dKeyEventFunction(this.KeyPressedEvent),
					new ralneTo_Interface.dKeyEventFunction(this.KeyReleasedEvent),
					new ralneTo_Interface.dProximityEventFunction(this.ProximityEvent),
					new ralneTo_Interface.dLightSensorEventFunction(this.LightSensorEvent),
					null,
					new ralneTo_Interface.dMotionSensorEventFunction(this.MotionSensorEvent),
					new ralneTo_Interface.dI2CIN2SensorEventFunction(this.I2CIN2SensorEvent)
				);
				
				// timer settings
				this.pressDelayMs = houseAccess.ReadIntegerText("KeyRepetitionCycleMS",500);
				this.holdDelayMs = houseAccess.ReadIntegerText("KeyRepetitionDelayMS",200);

				// current panel
				if( houseAccess.ReadText("CurrentPanelName","").Trim() != "" )
				{
					// A non-blank CurrentPanelName sets panelIndex to -1 and actPanel to that
					// name; a blank or whitespace-only value leaves both fields as they were.
					panelIndex  = -1;
					actPanel = houseAccess.ReadText("CurrentPanelName","");	
				}

				// Called only after the key timings and the panel fields above have been set.
				InitializeControls(true);

				StartProximityTimer(configBase);

				 // PlayAudioQueue runs beside the UI thread; a Thread is a foreground thread by
				 // default, so while it runs it keeps the process alive after the form closes.
				 System.Threading.Thread th = new System.Threading.Thread(new System.Threading.ThreadStart(PlayAudioQueue));
				 th.Start();
			}
			catch( Exception ex )
			{
				// Any failure above, including a bad IP, is reported under "Start" with code 0,
				// and the remaining steps of Start are skipped.
				errorReporter.RaiseError("Start", 0, ex.ToString(), ex.Source);
			}
		}

		#endregion
	}
}
