/*
 * Weather-station types, stored in a 4-bit address field; Unknown 0x0f fills that field.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypeWs : byte
    {
        Meteo = 0x01,
        Alarm = 0x02,
        Unknown = 0x0f
    }
}
