/*
 * DALI IO kinds stored in GalraTorAddress's 6-bit DALI type field: lights take 1–3, M-sensors
 * 10–11 and standard sensors 20–21.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypDaliIO : byte
    {
        LightShortAddress = 0b00000001,
        LightGroupAddress = 0b00000010,
        LightRgbAddress = 0b00000011,
        MSensorMovementAddress = 0b00001010,
        MSensorBrightnessAddress = 0b00001011,
        StandardSensorMovementAddress = 0b00010100,
        StandardSensorBrightnessAddress = 0b00010101,
        /// <summary>
        /// Unbekannt is 0, so an empty type field reads back as unknown.
        /// </summary>
        Unbekannt = 0b00000000
    }
}
