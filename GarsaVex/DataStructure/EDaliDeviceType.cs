/*
 * Byte codes for DALI device kinds; 0 means deactivated and 0xff unknown.
 */
namespace GarsaVex.DataStructure
{
    public enum EDaliDeviceType : byte
    {
        Deactivated = 0x00,
        White = 0x01,
        Rgb = 0x02,
        Rgbw = 0x03,
        Ct = 0x04,
        Cct = 0x05,
        Unbekannt = 0xff
    }
}
