using Interface_EnOcean.DataStructure.STM4Byte;

namespace Interface_EnOcean.DataStructure.Common.EnOceanEquipmentProfiles
{
    /// <summary>
    /// 4-byte telegram carrying a temperature in DataByte1: the raw range rangeMin..rangeMax maps
    /// linearly onto scaleMin..scaleMax °C (a falling range, e.g. 255..0, is read inverted).
    /// </summary>
    public class EnOceanSTM4ByteTempSensor : EnOceanSTM4ByteSensor
    {
        public EnOceanSTM4ByteTempSensor(byte[] bytes, float scaleMin, float scaleMax, float rangeMin, float rangeMax)
            : base(bytes)
        {
            ScaleMin = scaleMin;
            ScaleMax = scaleMax;
            RangeMin = rangeMin;
            RangeMax = rangeMax;
            Unit = "°C";
            // E.g. 0..255 onto 0..40 °C: a DataByte1 of 51 gives 8 °C.
            Value = scaleMin + (DataByte1 - rangeMin) * (scaleMax - scaleMin) / (rangeMax - rangeMin);
        }
    }
}
