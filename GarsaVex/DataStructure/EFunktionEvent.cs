namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Codes sit in decimal blocks (10, 50, 100, 120). Each Get code is its Set code plus one, for
    /// example 0x64 and 0x65.
    /// </summary>
    public enum EFunktionEvent : byte
    {
        Leer = 0x00,

        Aus = 0x0a,
        Ein = 0x0b,
        Toggle = 0x0c,

        AufHeller = 0x0d,
        AbDunkler = 0x0e,
        Stopp = 0x0f,
        HellerDunkler = 0x10,

        // Latching, ValveFinder, DirectControl, ColorIndicatorBlackAndWhite and Symbol: their codes
        // are not in the tree, so they take free codes.
        /// <summary>
        /// With all parameters 0: the controller reports the actor's state changes from then on.
        /// </summary>
        Latching = 0x11,

        Set = 0x32,
        Get = 0x33,

        OnForTimeInS = 0x3c,
        TurnOnBlinking = 0x3d,
        
        SetIstWert = 0x64,
        GetIstWert = 0x65,
        SetStellWert = 0x66,
        GetStellWert = 0x67,

        SetWindSpeed = 0x68,
        SetIlluminance = 0x69,
        SetTwilight = 0x6a,
        ValveFinder = 0x6b,

        SetColorTemp = 0x78,
        GetColorTemp = 0x79,
        SetColorHSV = 0x7d,
        GetColorHSV = 0x7e,
        DirectControl = 0x7f,
        ColorIndicatorBlackAndWhite = 0x80,
        Symbol = 0x81,

        WindAlarmUnlock = 0x96,

        SetIdentify = 0xc8,

        Unbekannt = 0xff
    }
}
