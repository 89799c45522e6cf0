/*
 * Card type codes, grouped by kind: digital inputs 1–4, digital outputs 11–14, analog cards 0x15
 * and 0x1f, then DALI, bus and serial cards. Every code up to 0x3e fits the 6-bit card-type field
 * of GalraTorAddress.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypKarte : byte
    {
        Di2Karte = 0x01,
        Di4Karte = 0x02,
        Di8Karte = 0x03,
        Di16Karte = 0x04,

        Do2Karte = 0x0b,
        Do4Karte = 0x0c,
        Do8Karte = 0x0d,
        Do16Karte = 0x0e,

        Ai463Karte = 0x15,
        Ao559Karte = 0x1f,

        Dali620Karte = 0x3e,
        Dali647Karte = 0x2f,

        MBusKarte = 0x31,
        SerialaltaVioWireKarte = 0x32,
        Serial652GarmefenKarte = 0x34,

        SerialWetterStation = 0x35,
        
        Unbekannt = 0xff
    }
}
