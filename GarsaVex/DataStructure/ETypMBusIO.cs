namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Input / Output of the MBusIO
    /// </summary>
    public enum ETypMBusIO : byte
    {
        /// <summary>
        /// Get actual meteo values
        /// </summary>
        Meteo = 0x01,

        /// <summary>
        /// Counter Value
        /// </summary>
        Meter = 0b0010,

        /// <summary>
        /// Unbekannt
        /// </summary>
        Unbekannt = 0b1111
    }
}
