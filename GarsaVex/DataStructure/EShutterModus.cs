namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Modus des Output-Kanals für die Behangsteuerung / Storensteuerung
    /// </summary>
    public enum EShutterModus : byte
    {
        /// <summary>
        /// Deaktiviert
        /// </summary>
        Dektiviert = 0x00,

        /// <summary>
        /// Storensteuerung 2 Endlagen
        /// </summary>
        Storen_2EP = 0x01,

        /// <summary>
        /// Rolladensteuerung
        /// </summary>
        Rolladen = 0x0a,

        /// <summary>
        /// Fensteransteuerung
        /// </summary>
        Fenster = 0x14,

        /// <summary>
        /// Unbekannt
        /// </summary>
        Unbekannt = 0xff
    }
}
