namespace Interface_EnOcean.DataStructure.STM4Byte
{
    public class EnOceanBatteryPoweredActuatorReceive : EnOceanSTM4ByteSensor
    {
        public EnOceanBatteryPoweredActuatorReceive(EnOceanPacketEsp3 enOceanPacketEsp3)
            : base(enOceanPacketEsp3)
        {
        }

        public EnOceanBatteryPoweredActuatorReceive(byte[] bytes)
            : base(bytes)
        {
        }

        public EnOceanBatteryPoweredActuatorReceive(byte[] idBytes, bool isTransmit)
            : base(idBytes, isTransmit)
        {
        }

        public static EnOceanBatteryPoweredActuatorReceive CreateDataTelegram(string address)
        {
            EnOceanBatteryPoweredActuatorReceive enOceanBatteryPoweredActuatorReceive = new EnOceanBatteryPoweredActuatorReceive(EnOceanPacketEsp3.ConvertAddress(address), true);
            // DataByte0 = 8 marks this as a data telegram rather than a teach-in telegram.
            enOceanBatteryPoweredActuatorReceive.DataByte0 = 8; // Datatelegramm
            return enOceanBatteryPoweredActuatorReceive;
        }

        // Der Temperatur-Sollwert wird aktiv von extern gesetzt. Wird im Normalfall von der Heizkörpersteuerung bzw. der RCU gesetzt.
        public float TemperatureSetPoint
        {
            set
            {
                // This is set on every assignment, even when the value is out of range and
                // DataByte3 is left unchanged.
                DataByte1 = 4; // Akku-Ladezustand normal, Status der Batterie ausgeblendet

                if (value >= 0f && value <= 40f) {
                    // This maps 0..40 °C linearly onto 0..255, and the cast truncates: 20 °C gives
                    // 127.5, stored as 127. Out-of-range values leave the previous set-point in
                    // place.
                    DataByte3 = (byte)((value / 40f) * 255);
                }
            }
        }

        // Manuelle Temperaturänderung am Heizkörper, von der RCU von der Nachbarzelle zu diesem Heizkörper weitergeleitet.
        public float TemperatureFromRCU
        {
            set
            {
                if (value >= 0f && value <= 40f) {
                    // This uses an inverted scale where 0 °C gives 255 and 40 °C gives 0; 10 °C
                    // gives 255 - 63.75 = 191.25, stored as 191. Out-of-range values are ignored.
                    DataByte2 = (byte)(255 - (value / 40 * 255));
                }
            }
        }
    }
}
