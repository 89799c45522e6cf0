#pragma warning disable 1591

namespace VIDEOCAPXLib
{

    /// <summary>
    /// An int followed by a 768-byte inline array gives a 772-byte native block. The bytes are
    /// copied in place rather than passed as a pointer, and when unmarshaling the runtime creates a
    /// 768-element array.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_ATR
    {
        public int ulCAT;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=768)]
        public byte[] pbATRI;
    }
    
    /// <summary>
    /// Like every enum in this file it has no explicit base type, so it is an int and takes 4 bytes
    /// when embedded in a sequential struct such as DVD_AudioAttributes.
    /// </summary>
    public enum DVD_AUDIO_APPMODE
    {
        DVD_AudioMode_None = 0,
        DVD_AudioMode_Karaoke = 1,
        DVD_AudioMode_Surround = 2,
        DVD_AudioMode_Other = 3,
    }
    
    public enum DVD_AUDIO_FORMAT
    {
        DVD_AudioFormat_AC3 = 0,
        DVD_AudioFormat_MPEG1 = 1,
        DVD_AudioFormat_MPEG1_DRC = 2,
        DVD_AudioFormat_MPEG2 = 3,
        DVD_AudioFormat_MPEG2_DRC = 4,
        DVD_AudioFormat_LPCM = 5,
        DVD_AudioFormat_DTS = 6,
        DVD_AudioFormat_SDDS = 7,
        DVD_AudioFormat_Other = 8,
    }
    
    public enum DVD_AUDIO_LANG_EXT
    {
        DVD_AUD_EXT_NotSpecified = 0,
        DVD_AUD_EXT_Captions = 1,
        DVD_AUD_EXT_VisuallyImpaired = 2,
        DVD_AUD_EXT_DirectorComments1 = 3,
        DVD_AUD_EXT_DirectorComments2 = 4,
    }
    
    /// <summary>
    /// The layout under Pack=4 runs as follows: AppMode at offset 0, AppModeData at 4, three
    /// padding bytes, AudioFormat at 8, Language at 12, LanguageExtension at 16,
    /// fHasMultichannelInfo at 20, dwFrequency at 24, the two bytes at 28 and 29, two padding
    /// bytes, and dwReserved at 32. That makes 40 bytes in total.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_AudioAttributes
    {
        public DVD_AUDIO_APPMODE AppMode;
        public byte AppModeData;
        public DVD_AUDIO_FORMAT AudioFormat;
        public uint Language;
        public DVD_AUDIO_LANG_EXT LanguageExtension;
        /// <summary>
        /// Fields prefixed f here and in the other structs are ints, not bools, so the marshaler
        /// copies their 4 bytes unchanged and callers must test them as integers.
        /// </summary>
        public int fHasMultichannelInfo;
        public int dwFrequency;
        public byte bQuantization;
        public byte bNumberOfChannels;
        /// <summary>
        /// When unmarshaled this array always has exactly 2 elements, whatever the native side
        /// wrote into them.
        /// </summary>
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=2)]
        public int[] dwReserved;
    }
    
    /// <summary>
    /// Each member is a distinct bit, so members combine with OR: Flush | Block = 1 | 4 = 5. With
    /// no [Flags] attribute, ToString on such a combination prints "5" rather than member names.
    /// </summary>
    public enum DVD_CMD_FLAGS
    {
        /// <summary>
        /// Zero leaves any other flag unchanged when ORed in, so it is the value to pass when no
        /// option is wanted.
        /// </summary>
        DVD_CMD_FLAG_None = 0,
        DVD_CMD_FLAG_Flush = 1,
        DVD_CMD_FLAG_SendEvents = 2,
        DVD_CMD_FLAG_Block = 4,
        DVD_CMD_FLAG_StartWhenRendered = 8,
        DVD_CMD_FLAG_EndAfterRendered = 16,
    }
    
    /// <summary>
    /// Pack=8 lets the doubles sit on 8-byte boundaries: dwSize is at 0, dwAudioCaps at 4, the six
    /// doubles span 8 to 56, and the four trailing ints span 56 to 72. Marshal.SizeOf therefore
    /// reports 72.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
    public struct DVD_DECODER_CAPS
    {
        public int dwSize;
        public int dwAudioCaps;
        public double dFwdMaxRateVideo;
        public double dFwdMaxRateAudio;
        public double dFwdMaxRateSP;
        public double dBwdMaxRateVideo;
        public double dBwdMaxRateAudio;
        public double dBwdMaxRateSP;
        public int dwRes1;
        public int dwRes2;
        public int dwRes3;
        public int dwRes4;
    }
    
    /// <summary>
    /// There is no member with value 0, so default(DVD_DISC_SIDE) and a zero-initialized field hold
    /// an unnamed value.
    /// </summary>
    public enum DVD_DISC_SIDE
    {
        DVD_SIDE_A = 1,
        DVD_SIDE_B = 2,
    }
    
    /// <summary>
    /// Values start at 1, so a zeroed field of this type matches no named domain.
    /// </summary>
    public enum DVD_DOMAIN
    {
        DVD_DOMAIN_FirstPlay = 1,
        DVD_DOMAIN_VideoManagerMenu = 2,
        DVD_DOMAIN_VideoTitleSetMenu = 3,
        DVD_DOMAIN_Title = 4,
        DVD_DOMAIN_Stop = 5,
    }
    
    /// <summary>
    /// Only 1 and 3 are named. Casting any other int still compiles, but Enum.IsDefined returns
    /// false for it.
    /// </summary>
    public enum DVD_FRAMERATE
    {
        DVD_FPS_25 = 1,
        DVD_FPS_30NonDrop = 3,
    }
    
    /// <summary>
    /// Pack=1 with four byte fields gives exactly 4 bytes and no padding. The ref parameters of
    /// IDvdControl2 pass a pointer to these four bytes.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=1)]
    public struct DVD_HMSF_TIMECODE
    {
        public byte bHours;
        public byte bMinutes;
        public byte bSeconds;
        public byte bFrames;
    }
    
    /// <summary>
    /// The values run 0 to 7 consecutively, so they are single codes, not bits to combine.
    /// </summary>
    public enum DVD_KARAOKE_ASSIGNMENT
    {
        DVD_Assignment_reserved0 = 0,
        DVD_Assignment_reserved1 = 1,
        DVD_Assignment_LR = 2,
        DVD_Assignment_LRM = 3,
        DVD_Assignment_LR1 = 4,
        DVD_Assignment_LRM1 = 5,
        DVD_Assignment_LR12 = 6,
        DVD_Assignment_LRM12 = 7,
    }
    
    /// <summary>
    /// Each member is a separate bit within one byte, so members can be ORed together; all eight
    /// together give 255.
    /// </summary>
    public enum DVD_KARAOKE_CONTENTS
    {
        DVD_Karaoke_GuideVocal1 = 1,
        DVD_Karaoke_GuideVocal2 = 2,
        DVD_Karaoke_GuideMelody1 = 4,
        DVD_Karaoke_GuideMelody2 = 8,
        DVD_Karaoke_GuideMelodyA = 16,
        DVD_Karaoke_GuideMelodyB = 32,
        DVD_Karaoke_SoundEffectA = 64,
        DVD_Karaoke_SoundEffectB = 128,
    }
    
    /// <summary>
    /// The members fall into two groups, bits 0–6 (1 to 64) and bits 8–14 (256 to 16384), and bits
    /// 7 and 15 are unused. Each second-group value is its first-group counterpart times 256, so
    /// DVD_Mix_2to0 = 4 pairs with DVD_Mix_2to1 = 4 × 256 = 1024.
    /// </summary>
    public enum DVD_KARAOKE_DOWNMIX
    {
        DVD_Mix_0to0 = 1,
        DVD_Mix_1to0 = 2,
        DVD_Mix_2to0 = 4,
        DVD_Mix_3to0 = 8,
        DVD_Mix_4to0 = 16,
        DVD_Mix_Lto0 = 32,
        DVD_Mix_Rto0 = 64,
        DVD_Mix_0to1 = 256,
        DVD_Mix_1to1 = 512,
        DVD_Mix_2to1 = 1024,
        DVD_Mix_3to1 = 2048,
        DVD_Mix_4to1 = 4096,
        DVD_Mix_Lto1 = 8192,
        DVD_Mix_Rto1 = 16384,
    }
    
    /// <summary>
    /// Under Pack=4, bVersion sits at 0 followed by three padding bytes, the two ints at 4 and 8,
    /// ChannelAssignment at 12, and the eight shorts from 16 to 32, for 32 bytes in total.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_KaraokeAttributes
    {
        public byte bVersion;
        public int fMasterOfCeremoniesInGuideVocal1;
        public int fDuet;
        public DVD_KARAOKE_ASSIGNMENT ChannelAssignment;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public short[] wChannelContents;
    }
    
    /// <summary>
    /// Numbering starts at 2, so 0 and 1 are not named menus.
    /// </summary>
    public enum DVD_MENU_ID
    {
        DVD_MENU_Title = 2,
        DVD_MENU_Root = 3,
        DVD_MENU_Subpicture = 4,
        DVD_MENU_Audio = 5,
        DVD_MENU_Angle = 6,
        DVD_MENU_Chapter = 7,
    }
    
    /// <summary>
    /// Two doubles make a 16-byte struct aligned to 8, which DVD_MultichannelAudioAttributes
    /// repeats eight times.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
    public struct DVD_MUA_Coeff
    {
        public double log2_alpha;
        public double log2_beta;
    }
    
    /// <summary>
    /// Five 4-byte ints make 20 bytes with no padding.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_MUA_MixingInfo
    {
        public int fMixTo0;
        public int fMixTo1;
        public int fMix0InPhase;
        public int fMix1InPhase;
        public int dwSpeakerPosition;
    }
    
    /// <summary>
    /// Nested structs are embedded inline, not referenced by pointer, giving these offsets:
    /// fCompatibleRegion 0 to 32, VideoAttributes 32 to 84, fAudioPresent at 84, AudioAttributes 88
    /// to 128, fSubpicturePresent at 128, and SubpictureAttributes 132 to 148. Changing any nested
    /// struct shifts every offset after it.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_MenuAttributes
    {
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public int[] fCompatibleRegion;
        public DVD_VideoAttributes VideoAttributes;
        public int fAudioPresent;
        public DVD_AudioAttributes AudioAttributes;
        public int fSubpicturePresent;
        public DVD_SubpictureAttributes SubpictureAttributes;
    }
    
    /// <summary>
    /// Info occupies 8 × 20 = 160 bytes and Coeff follows at offset 160, which is already
    /// 8-aligned, with 8 × 16 = 128 bytes. The total is 288.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
    public struct DVD_MultichannelAudioAttributes
    {
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public DVD_MUA_MixingInfo[] Info;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public DVD_MUA_Coeff[] Coeff;
    }
    
    /// <summary>
    /// The values run 1 to 4 consecutively and are not bits, so SetOption takes one flag at a time
    /// with its own fState.
    /// </summary>
    public enum DVD_OPTION_FLAG
    {
        DVD_ResetOnStop = 1,
        DVD_NotifyParentalLevelChange = 2,
        DVD_HMSF_TimeCodeEvents = 3,
        DVD_AudioDuringFFwdRew = 4,
    }
    
    /// <summary>
    /// Level N has the value 1 &lt;&lt; (N + 7): level 1 is 1 &lt;&lt; 8 = 256 and level 8 is 1
    /// &lt;&lt; 15 = 32768. As distinct bits they can be ORed together, and all eight give 65280.
    /// </summary>
    public enum DVD_PARENTAL_LEVEL
    {
        DVD_PARENTAL_LEVEL_8 = 32768,
        DVD_PARENTAL_LEVEL_7 = 16384,
        DVD_PARENTAL_LEVEL_6 = 8192,
        DVD_PARENTAL_LEVEL_5 = 4096,
        DVD_PARENTAL_LEVEL_4 = 2048,
        DVD_PARENTAL_LEVEL_3 = 1024,
        DVD_PARENTAL_LEVEL_2 = 512,
        DVD_PARENTAL_LEVEL_1 = 256,
    }
    
    /// <summary>
    /// Three ints give 12 bytes. Here timecode is a plain int, while DVD_PLAYBACK_LOCATION2 embeds
    /// a DVD_HMSF_TIMECODE struct instead.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_PLAYBACK_LOCATION
    {
        public int TitleNum;
        public int ChapterNum;
        public int timecode;
    }
    
    /// <summary>
    /// The layout is TitleNum at 0, ChapterNum at 4, the 4-byte timecode struct at 8 and
    /// TimeCodeFlags at 12, for 16 bytes.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_PLAYBACK_LOCATION2
    {
        public int TitleNum;
        public int ChapterNum;
        public DVD_HMSF_TIMECODE timecode;
        /// <summary>
        /// Declared as int, so an enum value stored here needs an explicit cast.
        /// </summary>
        public int TimeCodeFlags;
    }
    
    public enum DVD_PREFERRED_DISPLAY_MODE
    {
        DISPLAY_CONTENT_DEFAULT = 0,
        DISPLAY_16x9 = 1,
        DISPLAY_4x3_PANSCAN_PREFERRED = 2,
        DISPLAY_4x3_LETTERBOX_PREFERRED = 3,
    }
    
    /// <summary>
    /// No member is 0, so default(DVD_RELATIVE_BUTTON) is unnamed.
    /// </summary>
    public enum DVD_RELATIVE_BUTTON
    {
        DVD_Relative_Upper = 1,
        DVD_Relative_Lower = 2,
        DVD_Relative_Left = 3,
        DVD_Relative_Right = 4,
    }
    
    public enum DVD_SUBPICTURE_CODING
    {
        DVD_SPCoding_RunLength = 0,
        DVD_SPCoding_Extended = 1,
        DVD_SPCoding_Other = 2,
    }
    
    /// <summary>
    /// Values 4, 8, 10, 11 and 12 are skipped. Casting them still compiles, but they match no
    /// member.
    /// </summary>
    public enum DVD_SUBPICTURE_LANG_EXT
    {
        DVD_SP_EXT_NotSpecified = 0,
        DVD_SP_EXT_Caption_Normal = 1,
        DVD_SP_EXT_Caption_Big = 2,
        DVD_SP_EXT_Caption_Children = 3,
        DVD_SP_EXT_CC_Normal = 5,
        DVD_SP_EXT_CC_Big = 6,
        DVD_SP_EXT_CC_Children = 7,
        DVD_SP_EXT_Forced = 9,
        DVD_SP_EXT_DirectorComments_Normal = 13,
        DVD_SP_EXT_DirectorComments_Big = 14,
        DVD_SP_EXT_DirectorComments_Children = 15,
    }
    
    public enum DVD_SUBPICTURE_TYPE
    {
        DVD_SPType_NotSpecified = 0,
        DVD_SPType_Language = 1,
        DVD_SPType_Other = 2,
    }
    
    /// <summary>
    /// Four 4-byte fields give 16 bytes; DVD_TitleAttributes holds 32 of them inline.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_SubpictureAttributes
    {
        public DVD_SUBPICTURE_TYPE Type;
        public DVD_SUBPICTURE_CODING CodingMode;
        public uint Language;
        public DVD_SUBPICTURE_LANG_EXT LanguageExtension;
    }
    
    /// <summary>
    /// Wraps a single int, so the struct is 4 bytes, the same size as the int it holds.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_TIMECODE
    {
        public int timecode;
    }
    
    /// <summary>
    /// Each member is a separate bit, so for example 30fps | DropFrame = 2 | 4 = 6.
    /// </summary>
    public enum DVD_TIMECODE_FLAGS
    {
        DVD_TC_FLAG_25fps = 1,
        DVD_TC_FLAG_30fps = 2,
        DVD_TC_FLAG_DropFrame = 4,
        DVD_TC_FLAG_Interpolated = 8,
    }
    
    /// <summary>
    /// Value 2 is not named, so it matches no member.
    /// </summary>
    public enum DVD_TITLE_APPMODE
    {
        DVD_AppMode_Not_Specified = 0,
        DVD_AppMode_Karaoke = 1,
        DVD_AppMode_Other = 3,
    }
    
    public enum DVD_TextCharSet
    {
        DVD_CharSet_Unicode = 0,
        DVD_CharSet_ISO646 = 1,
        DVD_CharSet_JIS_Roman_Kanji = 2,
        DVD_CharSet_ISO8859_1 = 3,
        DVD_CharSet_ShiftJIS_Kanji_Roman_Katakana = 4,
    }
    
    /// <summary>
    /// The values form ranges: 1–5, 16–18, 32, 48–49, 56–79 and 80–82. Within 56–79 the sub and
    /// orig variants sit 8 and 16 above the plain title kinds, so Title_Movie 57 + 8 gives
    /// Sub_Movie 65, and 65 + 8 gives Orig_Movie 73.
    /// </summary>
    public enum DVD_TextStringType
    {
        DVD_Struct_Volume = 1,
        DVD_Struct_Title = 2,
        DVD_Struct_ParentalID = 3,
        DVD_Struct_PartOfTitle = 4,
        DVD_Struct_Cell = 5,
        DVD_Stream_Audio = 16,
        DVD_Stream_Subpicture = 17,
        DVD_Stream_Angle = 18,
        DVD_Channel_Audio = 32,
        DVD_General_Name = 48,
        DVD_General_Comments = 49,
        DVD_Title_Series = 56,
        DVD_Title_Movie = 57,
        DVD_Title_Video = 58,
        DVD_Title_Album = 59,
        DVD_Title_Song = 60,
        DVD_Title_Other = 63,
        DVD_Title_Sub_Series = 64,
        DVD_Title_Sub_Movie = 65,
        DVD_Title_Sub_Video = 66,
        DVD_Title_Sub_Album = 67,
        DVD_Title_Sub_Song = 68,
        DVD_Title_Sub_Other = 71,
        DVD_Title_Orig_Series = 72,
        DVD_Title_Orig_Movie = 73,
        DVD_Title_Orig_Video = 74,
        DVD_Title_Orig_Album = 75,
        DVD_Title_Orig_Song = 76,
        DVD_Title_Orig_Other = 79,
        DVD_Other_Scene = 80,
        DVD_Other_Cut = 81,
        DVD_Other_Take = 82,
    }
    
    /// <summary>
    /// The three arrays always unmarshal at lengths 8, 8 and 32, whatever the count fields hold.
    /// The multichannel elements contain doubles, so under Pack=8 that array starts at 384, not at
    /// 4 + 52 + 4 + 8 × 40 = 380.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=8)]
    public struct DVD_TitleAttributes
    {
        public DVD_TITLE_APPMODE AppMode;
        public DVD_VideoAttributes VideoAttributes;
        public int ulNumberOfAudioStreams;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public DVD_AudioAttributes[] AudioAttributes;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=8)]
        public DVD_MultichannelAudioAttributes[] MultichannelAudioAttributes;
        public int ulNumberOfSubpictureStreams;
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst=32)]
        public DVD_SubpictureAttributes[] SubpictureAttributes;
    }
    
    public enum DVD_VIDEO_COMPRESSION
    {
        DVD_VideoCompression_Other = 0,
        DVD_VideoCompression_MPEG1 = 1,
        DVD_VideoCompression_MPEG2 = 2,
    }
    
    /// <summary>
    /// Thirteen 4-byte fields, the enum included, give 52 bytes with no padding under Pack=4.
    /// </summary>
    [System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack=4)]
    public struct DVD_VideoAttributes
    {
        public int fPanscanPermitted;
        public int fLetterboxPermitted;
        public int ulAspectX;
        public int ulAspectY;
        public int ulFrameRate;
        public int ulFrameHeight;
        public DVD_VIDEO_COMPRESSION Compression;
        public int fLine21Field1InGOP;
        public int fLine21Field2InGOP;
        public int ulSourceResolutionX;
        public int ulSourceResolutionY;
        public int fIsSourceLetterboxed;
        public int fIsFilmMode;
    }
    
    /// <summary>
    /// ComImport with this Guid makes the runtime obtain the interface by QueryInterface for that
    /// IID. InterfaceIsIUnknown puts WaitForStart in vtable slot 3 and WaitForEnd in slot 4, after
    /// IUnknown's three methods, so reordering these declarations would call the wrong native
    /// method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("5A4A97E4-94EE-4A55-9751-74B5643AA27D")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IDvdCmd
    {
        /// <summary>
        /// The return type is void and PreserveSig is not set, so a failing native HRESULT surfaces
        /// as an exception instead of a return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void WaitForStart();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void WaitForEnd();
    }
    
    /// <summary>
    /// The same slot rule applies here: PlayTitle is slot 3 and each later declaration takes the
    /// next slot. Failing HRESULTs from any method become exceptions.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("33BC7430-EEC0-11D2-8201-00A0C9D74842")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IDvdControl2
    {
        
        /// <summary>
        /// dwFlags is a plain int, so enum values must be cast. Because ppCmd is ref, the
        /// variable's current reference goes in, and after the call the variable holds a runtime
        /// wrapper for whatever native wrote back, or null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayTitle(int ulTitle, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayChapterInTitle(int ulTitle, int ulChapter, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// The ref passes the address of the caller's 4-byte timecode, so native writes to it are
        /// visible afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayAtTimeInTitle(int ulTitle, ref DVD_HMSF_TIMECODE pStartTime, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Stop();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReturnFromSubmenu(int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayAtTime(ref DVD_HMSF_TIMECODE pTime, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayChapter(int ulChapter, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayPrevChapter(int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReplayChapter(int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayNextChapter(int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// The speed travels as an 8-byte double by value; no range is enforced on the managed
        /// side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayForwards(double dSpeed, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayBackwards(double dSpeed, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// The typed enum parameter crosses as its 4-byte int value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShowMenu(DVD_MENU_ID MenuID, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Resume(int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectRelativeButton(DVD_RELATIVE_BUTTON buttonDir);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ActivateButton();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectButton(int ulButton);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectAndActivateButton(int ulButton);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StillOff();
        
        /// <summary>
        /// bState is an int, not a bool, so exactly the int given is passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Pause(int bState);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectAudioStream(int ulAudio, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectSubpictureStream(int ulSubPicture, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetSubpictureState(int bState, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectAngle(int ulAngle, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectParentalLevel(int ulParentalLevel);
        
        /// <summary>
        /// The byte array crosses as a pointer to its elements.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectParentalCountry([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=2)] byte[] bCountry);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectKaraokeAudioPresentationMode(int ulMode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectVideoModePreference(int ulPreferredDisplayMode);
        
        /// <summary>
        /// The string crosses as a null-terminated UTF-16 pointer that the marshaler owns only for
        /// the duration of the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetDVDDirectory([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)] string pszwPath);
        
        /// <summary>
        /// POINT is passed by value, so native changes to it never reach the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ActivateAtPosition(POINT POINT);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectAtPosition(POINT POINT);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayChaptersAutoStop(int ulTitle, int ulChapter, int ulChaptersToPlay, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AcceptParentalLevelChange(int bAccept);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetOption(DVD_OPTION_FLAG flag, int fState);
        
        /// <summary>
        /// pState is not ref, so native code cannot replace the caller's reference; only ppCmd
        /// comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetState([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IDvdState pState, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// Both timecodes go by reference as pointers to 4-byte structs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PlayPeriodInTitleAutoStop(int ulTitle, ref DVD_HMSF_TIMECODE pStartTime, ref DVD_HMSF_TIMECODE pEndTime, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// wValue is a signed 16-bit short, so values above 32767 need an unchecked cast: 0xFFFF is
        /// passed as -1.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetGPRM(int ulIndex, short wValue, int dwFlags, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref IDvdCmd ppCmd);
        
        /// <summary>
        /// Language is a uint, the same type as the Language fields in DVD_AudioAttributes and
        /// DVD_SubpictureAttributes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectDefaultMenuLanguage(uint Language);
        
        /// <summary>
        /// The extension crosses as its 4-byte int value alongside the language.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectDefaultAudioLanguage(uint Language, DVD_AUDIO_LANG_EXT audioExtension);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SelectDefaultSubpictureLanguage(uint Language, DVD_SUBPICTURE_LANG_EXT subpictureExtension);
    }
}
