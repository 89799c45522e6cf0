/*
 * Declares managed views of two COM interfaces, two native geometry structs and a bit-flag enum so
 * managed code can query DVD playback state through IUnknown-based vtables. A caller holding an
 * IDvdInfo2 reference calls its getters, which fill their ref parameters in place. GetState hands
 * back an IDvdState object whose own getters read a disc ID and a parental level. Each method is a
 * void COM call, so a failing HRESULT surfaces as an exception rather than as a return code.
 */
namespace VIDEOCAPXLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Member order fixes each method's vtable slot after the three IUnknown slots, so inserting,
    /// removing or reordering members sends calls to the wrong native function. The Guid must match
    /// the native interface ID, or casting a COM object to this interface fails.
    /// </summary>
    [ComImport, Guid("34151510-EEC0-11D2-8201-00A0C9D74842"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IDvdInfo2
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentDomain(ref DVD_DOMAIN pDomain);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentLocation(ref DVD_PLAYBACK_LOCATION2 pLocation);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetTotalTitleTime(ref DVD_HMSF_TIMECODE pTotalTime, ref int ulTimeCodeFlags);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentButton(ref int pulButtonsAvailable, ref int pulCurrentButton);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentAngle(ref int pulAnglesAvailable, ref int pulCurrentAngle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentAudio(ref int pulStreamsAvailable, ref int pulCurrentStream);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentSubpicture(ref int pulStreamsAvailable, ref int pulCurrentStream, ref int pbIsDisabled);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentUOPS(ref int pulUOPs);
        
        /// <summary>
        /// SizeConst declares 0x18, that is 24, shorts for the register array. It is passed by ref
        /// so the marshaler can hand back a filled managed array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetAllSPRMs([MarshalAs(UnmanagedType.LPArray, SizeConst=0x18, SizeParamIndex=0)] ref short[] pRegisterArray);
        
        /// <summary>
        /// Same pattern as GetAllSPRMs, but SizeConst declares 0x10, that is 16, shorts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetAllGPRMs([MarshalAs(UnmanagedType.LPArray, SizeConst=0x10, SizeParamIndex=0)] ref short[] pRegisterArray);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetAudioLanguage(int ulStream, ref uint pLanguage);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetSubpictureLanguage(int ulStream, ref uint pLanguage);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetTitleAttributes(int ulTitle, ref DVD_MenuAttributes pMenu, ref DVD_TitleAttributes pTitle);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetVMGAttributes(ref DVD_MenuAttributes pATR);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCurrentVideoAttributes(ref DVD_VideoAttributes pATR);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetAudioAttributes(int ulStream, ref DVD_AudioAttributes pATR);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetKaraokeAttributes(int ulStream, ref DVD_KaraokeAttributes pAttributes);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetSubpictureAttributes(int ulStream, ref DVD_SubpictureAttributes pATR);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDVolumeInfo(ref int pulNumOfVolumes, ref int pulVolume, ref DVD_DISC_SIDE pSide, ref int pulNumOfTitles);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDTextNumberOfLanguages(ref int pulNumOfLangs);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDTextLanguageInfo(int ulLangIndex, ref int pulNumOfStrings, ref uint pLangCode, ref DVD_TextCharSet pbCharacterSet);
        
        /// <summary>
        /// pbBuffer is marshaled as the address of a single byte, and ulMaxBufferSize tells the
        /// native side how far it may write from there. The storage behind that address must
        /// therefore hold at least ulMaxBufferSize bytes. pulActualSize reports the size of the
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDTextStringAsNative(int ulLangIndex, int ulStringIndex, ref byte pbBuffer, int ulMaxBufferSize, ref int pulActualSize, ref DVD_TextStringType pType);
        
        /// <summary>
        /// Same buffer contract as GetDVDTextStringAsNative, but with ushort elements behind
        /// pchwBuffer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDTextStringAsUnicode(int ulLangIndex, int ulStringIndex, ref ushort pchwBuffer, int ulMaxBufferSize, ref int pulActualSize, ref DVD_TextStringType pType);
        
        /// <summary>
        /// The country code array is passed by value. As a blittable byte array it is pinned, so
        /// native writes land in the caller's array, which should hold at least the two bytes
        /// SizeConst declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetPlayerParentalLevel(ref int pulParentalLevel, [MarshalAs(UnmanagedType.LPArray, SizeConst=2, SizeParamIndex=0)] byte[] pbCountryCode);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetNumberOfChapters(int ulTitle, ref int pulNumOfChapters);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetTitleParentalLevels(int ulTitle, ref int pulParentalLevels);
        
        /// <summary>
        /// The native side writes the path into pszwPath, whose capacity must be at least
        /// ulMaxSize characters; pulActualSize reports the length it needed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDVDDirectory([MarshalAs(UnmanagedType.LPWStr)] System.Text.StringBuilder pszwPath, int ulMaxSize, ref int pulActualSize);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsAudioStreamEnabled(int ulStreamNum, ref int pbEnabled);
        
        /// <summary>
        /// The managed string is copied into a null-terminated UTF-16 buffer for the call, and the
        /// resulting identifier comes back as a 64-bit value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDiscID([MarshalAs(UnmanagedType.LPWStr)] string pszwPath, ref long pullDiscID);
        
        /// <summary>
        /// On return, pStateData holds a reference to a separate IDvdState object, whose GetDiscID
        /// and GetParentalLevel read from that object rather than from this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetState([MarshalAs(UnmanagedType.Interface)] ref IDvdState pStateData);
        
        /// <summary>
        /// Works like the text buffers: pLanguages is the address of the first uint slot,
        /// ulMaxLanguages caps how many the native side writes, and pulActualLanguages reports the
        /// count.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetMenuLanguages(ref uint pLanguages, int ulMaxLanguages, ref int pulActualLanguages);
        
        /// <summary>
        /// The POINT is copied by value into the call, so its field layout must match the native
        /// struct exactly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetButtonAtPosition(POINT POINT, ref int pulButtonIndex);
        
        /// <summary>
        /// lParam1 is passed by value; pCmdObj receives an interface reference the caller then
        /// holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetCmdFromEvent(int lParam1, [MarshalAs(UnmanagedType.Interface)] ref IDvdCmd pCmdObj);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDefaultMenuLanguage(ref uint pLanguage);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDefaultAudioLanguage(ref uint pLanguage, ref DVD_AUDIO_LANG_EXT pAudioExtension);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDefaultSubpictureLanguage(ref uint pLanguage, ref DVD_SUBPICTURE_LANG_EXT pSubpictureExtension);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDecoderCaps(ref DVD_DECODER_CAPS pCaps);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetButtonRect(int ulButton, ref RECT pRect);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsSubpictureStreamEnabled(int ulStreamNum, ref int pbEnabled);
    }

    /// <summary>
    /// Its two methods occupy the vtable slots right after IUnknown, in the order declared.
    /// </summary>
    [ComImport, Guid("86303D6D-1C4A-4087-AB42-F711167048EF"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IDvdState
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetDiscID(ref long pullUniqueID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetParentalLevel(ref int pulParentalLevel);
    }

    /// <summary>
    /// Sequential layout with two 32-bit ints gives an 8-byte struct whose field order x then y
    /// must match the native struct.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct POINT
    {
        public int x;
        public int y;
    }

    /// <summary>
    /// Four sequential 32-bit ints make a 16-byte struct. Swapping any field order would misread
    /// the button bounds filled by GetButtonRect.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct RECT
    {
        public int left;
        public int top;
        public int right;
        public int bottom;
    }

    /// <summary>
    /// Each of the 25 members is a distinct single bit from 1 up to 0x1000000, so a mask can
    /// combine any of them and be tested member by member with bitwise AND. For example, 0x80 |
    /// 0x40 gives 0xC0, which sets both PlayNext_Chapter and PlayPrev_Or_Replay_Chapter. The enum
    /// has no Flags attribute, so ToString on a combined value prints a number rather than member
    /// names.
    /// </summary>
    public enum VALID_UOP_FLAG
    {
        UOP_FLAG_Play_Chapter = 2,
        UOP_FLAG_Play_Chapter_Or_AtTime = 0x20,
        UOP_FLAG_Play_Forwards = 0x100,
        UOP_FLAG_Play_Title = 4,
        UOP_FLAG_Play_Title_Or_AtTime = 1,
        UOP_FLAG_PlayNext_Chapter = 0x80,
        UOP_FLAG_PlayPrev_Or_Replay_Chapter = 0x40,
        UOP_FLAG_Play_Backwards = 0x200,
        UOP_FLAG_Pause_On = 0x80000,
        UOP_FLAG_Resume = 0x10000,
        UOP_FLAG_ShowMenu_Angle = 0x4000,
        UOP_FLAG_ShowMenu_Audio = 0x2000,
        UOP_FLAG_ShowMenu_Chapter = 0x8000,
        UOP_FLAG_ShowMenu_Root = 0x800,
        UOP_FLAG_ShowMenu_SubPic = 0x1000,
        UOP_FLAG_ShowMenu_Title = 0x400,
        UOP_FLAG_Still_Off = 0x40000,
        UOP_FLAG_Stop = 8,
        UOP_FLAG_Select_Angle = 0x400000,
        UOP_FLAG_Select_Audio_Stream = 0x100000,
        UOP_FLAG_Select_Karaoke_Audio_Presentation_Mode = 0x800000,
        UOP_FLAG_Select_SubPic_Stream = 0x200000,
        UOP_FLAG_Select_Video_Mode_Preference = 0x1000000,
        UOP_FLAG_Select_Or_Activate_Button = 0x20000,
        UOP_FLAG_ReturnFromSubMenu = 0x10
    }
}
