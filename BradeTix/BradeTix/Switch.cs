using System;
using System.Runtime.InteropServices;

namespace BradeTix
{
	/// <summary>
	/// Dynamic Frame Descriptor
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=2)]    
	public struct Descriptor
	{
		/// <summary>
		/// Every field is a ushort, so Pack=2 leaves no padding and the descriptor is 16 bytes.
		/// </summary>
		public ushort FrameID;
		public ushort FrameLength;
		public ushort FrameVersion;

		public ushort PackageID;
		public ushort ProjectID;
		public ushort FirmwareVersion;

		// required since CM0689
		public ushort SwitchID;

		// required since CM0700
		public ushort DesignID;
	}

	/// <summary>
	/// Display state information
	/// </summary>
	[Flags]
	public enum ID_STATE_StateFlags : uint
	{
		/// <summary>
		/// Light sensor state
		/// </summary>
		LightSensor = 1u << 0,	
		/// <summary>
		/// Proximity sensor state
		/// </summary>
		ProximitySensor = 1u << 1,
		/// <summary>
		/// Display active
		/// </summary>
		DisplayActive = 1u << 2,
		/// <summary>
		/// System indicated that audio is active
		/// </summary>
		AudioActive = 1u << 3,
		/// <summary>
		/// Intro active
		/// </summary>
		IntroActive = 1u << 4,
		/// <summary>
		/// Time update required
		/// </summary>
		TimeRequest = 1u << 5,
		/// <summary>
		/// Init update required
		/// </summary>
		InitRequest = 1u << 6,
		/// <summary>
		/// A serious problem occoured on that display
		/// </summary>
		InternalError = 1u << 7,
		Reserved1 = 1u << 8,
		Reserved2 = 1u << 9,
		Reserved3 = 1u << 10,
		/// <summary>
		/// Motion Sensor
		/// </summary>
		I2CMotionSensor = 1u << 11,
		Reserved5 = 1u << 12,
		Reserved6 = 1u << 13,
		Reserved7 = 1u << 14,
		Reserved8 = 1u << 15,
		Reserved9 = 1u << 16,
		Reserved10 = 1u << 17,
		Reserved11 = 1u << 18,
		Reserved12 = 1u << 19,
		Reserved13 = 1u << 20,
		Reserved14 = 1u << 21,
		Reserved15 = 1u << 22,
		Reserved16 = 1u << 23,
		/// <summary>
		/// Bits 24 to 27 and bit 11 sit at the same positions as the matching change-request bits
		/// in ID_CONTROL_ControlFlags, as do bits 0 to 3.
		/// </summary>
		I2CTemperatureValid = 1u << 24,
		I2CHumidityValid = 1u << 25,
		I2CCO2Valid = 1u << 26,
		I2CIN2Valid = 1u << 27,
		Reserved19 = 1u << 28,
		Reserved20 = 1u << 29,
		Reserved21 = 1u << 30,
		Reserved22 = 1u << 31,
	};

	/// <summary>
	/// Identification: State    (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_STATE 
    {
        /// <summary>
        /// With Pack=1 and a uint-based enum the message is 8 bytes: length, ID, actor, then four
        /// flag bytes; field order is wire order.
        /// </summary>
        public byte MessageLength;
        public byte MessageID;
        public ushort ActorID;
		public ID_STATE_StateFlags StateFlags;
	};

	/// <summary>
	/// Identification: Control  (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_CONTROL_ControlFlags : uint
	{
		/// <summary>
		/// Light sensor change request
		/// </summary>
		LightSensorChangeRequest = 1u << 0,
		/// <summary>
		/// Proximity sensor change request
		/// </summary>
		ProximitySensorChangeRequest = 1u << 1,
		/// <summary>
		/// Display active change request
		/// </summary>
		DisplayActiveChangeRequest = 1u << 2,
		/// <summary>
		/// Audio active change request
		/// </summary>
		AudioActiveChangeRequest = 1u << 3,
		/// <summary>
		/// Switches to a particular page
		/// </summary>
		PageChangeRequest = 1u << 4,
		/// <summary>
		/// Adjusts the audio volume on demand
		/// </summary>
		VolumeChangeRequest = 1u << 5,
		Reserved1 = 1u << 6,		
		Reserved2 = 1u << 7,		
		/// <summary>
		/// FrameACK is used inside of a mirror, when the mirror source sends multiple frames it has to wait for the mirror destination to acknowledge the recpetion of a frame. Then the next frame can be sent. Transmitting a next frame before the last frame is acknowldeged might cause desynchronisation inside the display 
		/// </summary>
		FrameACK = 1u << 8,
		/// <summary>
		/// ChangeFilter is used on switches and checks the filterstate. If filterstate is FilterUnfiltered and the framebuffer on switch contains unfiltered bitmaps, a filter request is transmitted
		/// </summary>
		ChangeFilter = 1u << 9,
		/// <summary>
		/// Send a KeepAlive message
		/// </summary>
		KeepAlive = 1u << 10,
		/// <summary>
		/// Motion sensor change request
		/// </summary>
		I2CMotionChangeRequest = 1u << 11,
		/// <summary>
		/// actve mode 
		/// </summary>
		Sperrmodus0 = 1u << 12,
		/// <summary>
		/// Sperrmodus0 and Sperrmodus1 together form a two-bit field in bits 12 and 13.
		/// </summary>
		Sperrmodus1 = 1u << 13,
		/// <summary>
		/// LCD Brigntness Modie (0) 
		/// </summary>
		LcdBacklight0 = 1u << 14,
		/// <summary>
		/// LCD Brigntness Modie (1) 
		/// </summary>
		LcdBacklight1 = 1u << 15,
		Reserved4 = 1u << 16,
		Reserved5 = 1u << 17,
		Reserved6 = 1u << 18,
		Reserved7 = 1u << 19,		
		Reserved8 = 1u << 20,
		Reserved9 = 1u << 21,
		Reserved10 = 1u << 22,
		Reserved11 = 1u << 23,
		/// <summary>
		/// Temperature value changed
		/// </summary>
		I2CTemperatureChangeRequest = 1u << 24,
		/// <summary>
		/// Humidity value changed
		/// </summary>
		I2CHumidityChangeRequest = 1u << 25,
		/// <summary>
		/// CO2 value changed
		/// </summary>
		I2CCO2ChangeRequest = 1u << 26,
		/// <summary>
		/// Input2 value changed
		/// </summary>
		I2CIN2ChangeRequest = 1u << 27,
		Reserved14 = 1u << 28,
		Reserved15 = 1u << 29,
		Reserved16 = 1u << 30,
		/// <summary>
		/// Plug And Play
		/// </summary>
		I2CPlugAndPlay = 1u << 31,
	};

	/// <summary>
	/// KeepAlive Structure
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_CONTROL 
    {
        /// <summary>
        /// Same 8-byte header-plus-flags layout as ID_STATE.
        /// </summary>
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public ID_CONTROL_ControlFlags ControlFlags;
    };

	/// <summary>
	/// Identification: LED    (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_LED_COLOR_BLINKMODE : byte
	{
		/// <summary>
		/// The low three bits hold the colour, 0 to 7.
		/// </summary>
		Off = 0,
		Red = 1,
		Green = 2,
		Yellow = 3,
		Blue = 4,
		Magenta = 5,
		Cyan = 6,
		White = 7,
		Reserved = 8,
		// Syntax Enhancement in CM0497 (may still be written as Off, Red, Green...)
		ConstantOn = Off,
		/// <summary>
		/// Blink modes are ID_LED_BLINKMODE values shifted left by four, in bits 4 to 6; Green
		/// blinking at 2 Hz is 2 | 32 = 34.
		/// </summary>
		Blink_slow_1Hz = 2<<3,
		Blink_medium_2Hz = 4<<3,
		Blink_fast_4Hz = 6<<3,
		Asym_05_025 = 8<<3,
		Asym_05_4 = 10<<3,
		Aysm_05_16 = 12<<3,
		Asym_05_32 = 14<<3,
		/// <summary>
		/// The names the ralneTo panel (222, another version of this protocol) uses: the three
		/// blink speeds, and three breathing modes this version lacks, written as the blink speeds
		/// with the reserved bit 3 set.
		/// </summary>
		SlowBlink = Blink_slow_1Hz,
		MediumBlink = Blink_medium_2Hz,
		FastBlink = Blink_fast_4Hz,
		BreathSlow = Reserved | Blink_slow_1Hz,
		BreathMedium = Reserved | Blink_medium_2Hz,
		BreathFast = Reserved | Blink_fast_4Hz,
		/// <summary>
		/// Bit 7 can be combined with any colour and blink mode in the same byte.
		/// </summary>
		Override = 1<<7, //reset colors and blinkmode in LaSA-variable list
	}

	/// <summary>
	/// Identification: LED    (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_LED_BLINKMODE : byte
	{
		/// <summary>
		/// These values are the blink field of ID_LED_COLOR_BLINKMODE before the shift by four;
		/// Asym_05_32 = 7 becomes 112.
		/// </summary>
		ConstantOn = 0,
		Blink_slow_1Hz = 1,
		Blink_medium_2Hz = 2,
		Blink_fast_4Hz = 3,
		Asym_05_025 = 4,
		Asym_05_4 = 5,
		Aysm_05_16 = 6,
		Asym_05_32 = 7,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_LED 
    {
        /// <summary>
        /// 8 bytes: header plus one colour-and-blink byte for each of four keys.
        /// </summary>
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public ID_LED_COLOR_BLINKMODE LedColorKey1;
		public ID_LED_COLOR_BLINKMODE LedColorKey2;
		public ID_LED_COLOR_BLINKMODE LedColorKey3;
		public ID_LED_COLOR_BLINKMODE LedColorKey4;
    };

	/// <summary>
	/// Identification: KeyEvent (Display --> Switch)
	/// </summary>
	[Flags]
	public enum ID_KEYEVENT_KeyState : byte
	{
		/// <summary>
		/// Zero means no bit is set.
		/// </summary>
		KeyReleased = 0,
		KeyPressed  = 1<<0,
		Key2		= 1<<1,
		Key3		= 1<<2,
		Key4		= 1<<3,
		Reserved1	= 1<<4,
		Reserved2	= 1<<5,
		Reserved3	= 1<<6,
		Reserved4	= 1<<7,
	}
	/// <summary>
	/// KeyEvent data structure
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_KEYEVENT 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public ID_KEYEVENT_KeyState KeyState;
		/// <summary>
		/// Pads the message to 6 bytes, an even length.
		/// </summary>
		public byte Reserved;
    };

	/// <summary>
	/// Identification: PageIndex (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_PAGEINDEX 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public byte PageIndex;
		/// <summary>
		/// Pads the message to 6 bytes, an even length.
		/// </summary>
		public byte Reserved;
    };

	/// <summary>
	/// Identification: DateTime (Switch --> Display)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_DATETIME 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public byte Second;
		public byte Minute;
		public byte Hour;
		public byte DayOfWeek;
		public byte Day;
		public byte Month;
		/// <summary>
		/// Year is a full ushort rather than a two-digit byte; the message is 12 bytes.
		/// </summary>
		public ushort Year;
	};

	/// <summary>
	/// Identification: Init     (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_INIT_InitFlags : ushort
	{
		Reserved1 = 1<<0,
		Reserved2 = 1<<1,
		Reserved3 = 1<<2,
		Reserved4 = 1<<3,
		Reserved5 = 1<<4,
		/// <summary>
		/// Bits 5 and 6 match TimeRequest and InitRequest in ID_STATE_StateFlags.
		/// </summary>
		SetTimeRequest = 1<<5,
		SetInitRequest = 1<<6,
		Reserved6 = 1<<7,
		Reserved7 = 1<<8,
		Reserved8 = 1<<9,
		Reserved9 = 1<<10,
		Reserved10 = 1<<11,
		/// <summary>
		/// Bits 12 to 15 are the four restart flags.
		/// </summary>
		Restart1 = 1<<12,
		Restart2 = 1<<13,
		Restart3 = 1<<14,
		Restart4 = 1<<15,
	};

	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_INIT 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public ID_INIT_InitFlags InitFlags;
		/// <summary>
		/// 8 bytes in total.
		/// </summary>
		public ushort InitCode;
    };
	/// <summary>
	/// Identification: IDLLIST  (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_IDLIST 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		/// <summary>
		/// 8 bytes in total, with one ActorIDList slot.
		/// </summary>
		public ushort ActorIDCount;
		public ushort ActorIDList;
	};

	/// <summary>
	/// Identification: Temperature (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_I2CTEMPERATURE 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public ushort Temperature;
		/// <summary>
		/// Each sensor message is 8 bytes: header, a 16-bit value, a Valid byte and a padding byte.
		/// </summary>
		public byte Valid;
		public byte Reserved;
	};

	/// <summary>
	/// Identification: Humidity (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_I2CHUMIDITY 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public ushort Humidity;
		public byte Valid;
		public byte Reserved;
	};

	/// <summary>
	/// Identification: CO2 (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_I2CCO2 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public ushort CO2;
		public byte Valid;
		public byte Reserved;
	};

	/// <summary>
	/// Identification: Input2 (Display --> Switch)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_I2CIN2 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public ushort InputState;
		public byte Valid;
		public byte Reserved;
	};

	/// <summary>
	/// Identification: Audio    (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_AUDIO_RECORD_RecordFlags : ushort
	{
		Reserved1 = 1<<0,
		Reserved2 = 1<<1,
		Reserved3 = 1<<2,
		Reserved4 = 1<<3,
		Reserved5 = 1<<4,
		Reserved6 = 1<<5,
		/// <summary>
		/// microphone gain (high sensitivity)
		/// </summary>
		MicrophoneHighSensitivity = 1<<6,
		/// <summary>
		/// Warning: record data is filtered by this way. The filter reduces the quality!
		/// </summary>
		RecordFilter = 1<<7,
		Reserved7 = 1<<8,
		Reserved8 = 1<<9,
		Reserved9 = 1<<10,
		Reserved10 = 1<<11,
		Reserved11 = 1<<12,
		Reserved12 = 1<<13,
		Reserved13 = 1<<14,
		Reserved14 = 1<<15,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_AUDIO_RECORD 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		/// <summary>
		/// 32 bytes in total; the Reserved fields keep every uint at an offset divisible by four.
		/// </summary>
		public ID_AUDIO_RECORD_RecordFlags RecordFlags;
		public ushort SequenceId;
		public ushort BytesPerFrame;
		public ushort Reserved1;
		public uint DelayBetweenFrames;
		public uint MicrophoneSecurityID;
		public uint IPAddress;
		public uint AmsNetID;
		public ushort AmsNetIDsuffix;
		public ushort Reserved2;
	};
		
	/// <summary>
	/// Identification: Audio    (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_AUDIO_PLAY_LOCAL_PlayFlags : byte
	{
		Alarm = 1<<0,
		Reserved1 = 1<<1,
		Reserved2 = 1<<2,
		NoAudioPage = 1<<3,
		DontChangeVolume = 1<<4,
		IncrementVolume = 1<<5,
		Reserved3 = 1<<6,
		Reserved4 = 1<<7,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_AUDIO_PLAY_LOCAL 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public byte Volume;
		public byte Equalizer;
		/// <summary>
		/// The Reserved byte after the flags keeps the following ushorts at even offsets; the
		/// message is 16 bytes.
		/// </summary>
		public ID_AUDIO_PLAY_LOCAL_PlayFlags PlayFlags;
		public byte Reserved;
		public ushort IncVolumeTime;
		public ushort Repeats;
		public ushort DelayBeforeRepeat;
		public ushort SoundIndex;
	};
	/// <summary>
	/// Identification: AudioRemote    (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_AUDIO_PLAY_REMOTE_PlayFlags : ushort
	{
		/// <summary>
		/// Alarm, NoAudioPage, DontChangeVolume and IncrementVolume use the same bits as in
		/// ID_AUDIO_PLAY_LOCAL_PlayFlags, but this field is 16 bits wide.
		/// </summary>
		Alarm = 1<<0,
		IgnoreAmsNetId = 1<<1,
		Reserved1 = 1<<2,
		NoAudioPage = 1<<3,
		DontChangeVolume = 1<<4,
		IncrementVolume = 1<<5,
		Reserved2 = 1<<6,
		Reserved3 = 1<<7,
		Reserved4 = 1<<8,
		Reserved5 = 1<<9,
		Reserved6 = 1<<10,
		Reserved7 = 1<<11,
		Reserved8 = 1<<12,
		Reserved9 = 1<<13,
		Reserved10 = 1<<14,
		Reserved11 = 1<<15,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_AUDIO_PLAY_REMOTE 
	{
		/// <summary>
		/// 32 bytes in total.
		/// </summary>
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		public byte Volume;
		public byte Equalizer;
		public ID_AUDIO_PLAY_REMOTE_PlayFlags PlayFlags;
		public ushort IncVolumeTime;
		public ushort SequenceId;
		public ushort BytesPerFrame;
		public ushort Reserved1;
		public uint DelayBetweenFrames;
		public uint IPAddress;
		public uint AmsNetID;
		public ushort AmsNetIDsuffix;
		public ushort Reserved2;
	};

	/// <summary>
	/// Identification: AudioStop       (Switch --> Display)
	/// </summary>
	[Flags]
	public enum ID_AUDIO_STOP_StopFlags : byte
	{
		StopNormal = 1<<0,
		StopAlarm = 1<<1,
		Reserved1 = 1<<2,
		Reserved2 = 1<<3,
		Reserved3 = 1<<4,
		Reserved4 = 1<<5,
		Reserved5 = 1<<6,
		Reserved6 = 1<<7,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_AUDIO_STOP 
	{
		public byte MessageLength;
		public byte MessageID;
		public ushort ActorID;
		/// <summary>
		/// 6 bytes in total.
		/// </summary>
		public ID_AUDIO_STOP_StopFlags StopFlags;
		public byte Reserved;
	};

	/// <summary>
	/// Identification: VideoState    (Display --> Switch)
	/// </summary>
	[Flags]
	public enum ID_VIDEOSTATE_VideoStateFlags : byte
	{
		VideoActive = 1<<0,
		VideoPossible = 1<<1,
		Reserved1 = 1<<2,
		Reserved2 = 1<<3,
		Reserved3 = 1<<4,
		Reserved4 = 1<<5,
		Reserved5 = 1<<6,
		Reserved6 = 1<<7,
	}

	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_VIDEOSTATE 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		public ID_VIDEOSTATE_VideoStateFlags VideoStateFlags;
		/// <summary>
		/// The three unused bytes put the bounds at offset 8; the message is 16 bytes.
		/// </summary>
		public byte VideoStateFlagsNotUsed1;
		public byte VideoStateFlagsNotUsed2;
		public byte VideoStateFlagsNotUsed3;
		public ushort Bounds_Left;
		public ushort Bounds_Top;
		public ushort Bounds_Right;
		public ushort Bounds_Bottom;
    };

	/// <summary>
	/// Identification: VideoStart    (Switch --> Display)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_VIDEOSTART 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		/// <summary>
		/// 12 bytes in total.
		/// </summary>
		public uint VideoStartFlags; // must be 0
		public uint SequenceId;
    };

	/// <summary>
	/// Identification: VideoStop     (Switch --> Display)
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct ID_VIDEOSTOP 
    {
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
		/// <summary>
		/// 12 bytes in total.
		/// </summary>
		public uint VideoStopFlags; // must be 0
		public uint SequenceId;
    };

	/// <summary>
	/// Request Frame-Structure
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct REQUEST 
    {
        /// <summary>
        /// This 4-byte header opens every ID_ message above.
        /// </summary>
        public byte MessageLength;
        public byte MessageID;
		public ushort ActorID;
    };

	[StructLayout(LayoutKind.Sequential, Pack=1)]
    public struct XX_AUDIOSTREAM 
	{
		/// <summary>
		/// 22 bytes in total, with no padding under Pack=1.
		/// </summary>
		public ushort TotalLength;
		public uint AmsNetID;
		public ushort AmsNetIDsuffix;
		public ushort SendCounter;
		public ushort Reserved1;
		public ushort Reserved2;
		public ushort SequenceId;
		public ushort Reserved3;
		public ushort DataLength;
		public ushort Reserved4;
	};

	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_AUDIOSTREAM 
	{
		/// <summary>
		/// 8 bytes in total.
		/// </summary>
		public uint SequenceId;
		public ushort Reserved;
		public ushort WordLength;
	};
	
	[StructLayout(LayoutKind.Sequential, Pack=1)]
	public struct ID_VIDEOSTREAM 
	{
		/// <summary>
		/// 12 bytes in total.
		/// </summary>
		public uint StreamFlags;
		public uint SequenceId;
		public ushort StartLine;
		public ushort LineCount;
	};

	/// <summary>
	/// CM0689
	/// light sensor status
	/// </summary>
	public enum eDisplayLight : uint
	{
		/// <summary>
		/// The values are the LcdBacklight0 and LcdBacklight1 bits of ID_CONTROL_ControlFlags, so
		/// they can be OR-ed straight into ControlFlags.
		/// </summary>
		AutomaticDay	= 0,
		AutomaticNight	= 1<<14, // see bitmask ID_CONTROL_ControlFlags
		AlwaysOn		= 1<<15,
		AlwaysOff		= (1<<15)+(1<<14)
	};

	/// <summary>
	/// CM0689
	/// light sensor status
	/// </summary>
	public enum eBrightness
	{
		Dunkel	  		   	= 0,
		Hell 				= 1,
	};

	/// <summary>
	/// CM0689
	/// proximity sensor status
	/// </summary>
	public enum eProximityStatus
	{
		OutOfRange			= 0,
		InRange 			= 1,
	};

	/// <summary>
	/// CM0689
	/// display status
	/// </summary>
	public enum eDisplayStatus
	{
		DisplayNotActive	= 0,
		DisplayActive 		= 1,
	};
	
	/// <summary>
	/// CM0900
	/// key state
	/// </summary>
	[Flags]
	public enum eKeyState : byte
	{
		KeyReleased	  	  	= 0,
		KeyPressed 			= 1,
	};
	
	/// <summary>
	/// CM0900
	/// motion status
	/// </summary>
	public enum eMotionStatus
	{
		NoMotionDeteced		= 0,
		MotionDetected 		= 1,
	};
	
	/// <summary>
	/// CM0913
	/// IDs for dual-edge inputs
	/// </summary>
	public enum eInputId : ushort
	{
		Input1			  		= 1,
		Input2			  		= 2,
	};
	
	/// <summary>
	/// CM1015
	/// ID for Input position
	/// </summary>
	public enum ePositionId : ushort
	{
		UpperLeft				= 1,
		UpperRight				= 2,
		LowerLeft				= 3,
		LowerRight				= 4,
	};
	
	/// <summary>
	/// CM1126
	/// State for dual-edge inputs
	/// </summary>
	public enum eInputState : ushort
	{
		/// <summary>
		/// A bitmask of inputs: bit 0 is Input1 and bit 1 is Input2, so both pressed is 1 | 2 = 3.
		/// </summary>
		NoInputPressed			= 0,
		Input1Pressed			= 1,
		Input2Pressed			= 2,
		Input1And2Pressed		= 3,
	};

}
