/*
 * Sensor feature flags in a byte. Bit 0 is unused and features start at bit 1, so eCO2 takes the
 * top bit, 0x80.
 */
using System;

namespace GarsaVex.DataStructure
{
    [Flags]
    public enum ETypGarmefenSensor : byte
    {
        None = 0,
        Temperature =       1 <<1,
        Humidity =          1 <<2,
        Setpoint =          1 <<3,
        HasRgbLed =         1 <<4,
        ButtonMask =        1 <<5,
        VOC =               1 <<6,
        eCO2 =              1 <<7
    }
}
