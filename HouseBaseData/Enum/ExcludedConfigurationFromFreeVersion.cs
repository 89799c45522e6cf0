/*
 * Assigns fixed integer codes to configuration features; the codes have gaps, and 0, the enum's
 * default, names no member.
 */
namespace HouseBaseData.Enum
{

    public enum ExcludedConfigurationFromFreeVersion
    {
        Script = 2,
        Interfaces = 3,
        /// <summary>
        /// Codes 4, 6 and 7 have no member.
        /// </summary>
        Documentation = 5,
        Process = 8,
        Processor = 9,
        ControlLoop = 10,
        Messaging = 11,
        Functions = 13,
        DeviceControl = 14,
        MediaMixers = 15,
        BusAddresses = 16,
        Lists = 17,
        ImportExport = 18,
        Telephone = 19,
        ProcessControl = 20,
        Cloud = 22,
        Browser = 23,
    }

}
