/*
 * Weather-station subtypes, stored in GalraTorAddress's 6-bit subtype field; Unknown 0x3f is that
 * field's largest value.
 */
namespace GarsaVex.DataStructure
{
    public enum ESubTypeWs : byte
    {
        OutsideTemp = 0x01,
        LumSouth = 0x02,
        LumWest = 0x03,
        LumEast = 0x04,
        LumTwilight = 0x05,
        Wind = 0x06,
        Rain = 0x07,
        Unknown = 0x3f
    }
}
