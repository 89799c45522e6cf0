namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Paired directions mostly sit on adjacent codes, for example ConfigToOblerio 0x96 and
    /// ConfigFromOblerio 0x97. The 32 variants follow at 0x98 and 0x99. Unbekannt takes 0xff.
    /// </summary>
    public enum ETypTelegram : byte
    {
        Command = 0x01,
        KartenInfoFromOblerio = 0x02,
        ControllerInfoFromOblerio = 0x03,
        
        DebugCommand = 0x08,
        DebugMessage = 0x09,

        GarmefenInfoFromOblerio = 0x0A,

        DaliInfoToOblerio = 0x14,
        DaliControlGearComToOblerio = 0x15,
        DaliControlGearComFromOblerio = 0x16,
        DaliMacroComToOblerio = 0x17,
        DaliMacroComFromOblerio = 0x18,

        AktorenEventFromOblerio = 0x32,
        AktorenEventToOblerio = 0x33,

        DiEventFromOblerio = 0x64,
        DiStateFromToOblerio = 0x65,

        DoEventFromOblerio = 0x69,
        DoEventToOblerio = 0x6a,

        AiEventFromOblerio = 0x6e,
        AoEventFromOblerio = 0x73,
        AoEventToOblerio = 0x74,

        ConfigToOblerio = 0x96,
        ConfigFromOblerio = 0x97,
        Config32ToOblerio = 0x98,
        Config32FromOblerio = 0x99,

        SensorAssignmentToOblerio = 0xc8,
        GatewaysAssignmentToOblerio = 0xc9,
        Unbekannt = 0xff
    }
}
