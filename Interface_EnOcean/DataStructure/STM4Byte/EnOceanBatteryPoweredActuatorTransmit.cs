/*
 * Reads the telegram an actuator sends, with the base temperature sensor given the fixed arguments
 * 0, 40, 0, 255, plus raw-value and battery-warning accessors.
 */
using Interface_EnOcean.DataStructure.Common.EnOceanEquipmentProfiles;

namespace Interface_EnOcean.DataStructure.STM4Byte
{
    public class EnOceanBatteryPoweredActuatorTransmit : EnOceanSTM4ByteTempSensor
    {
        public EnOceanBatteryPoweredActuatorTransmit(EnOceanPacketEsp3 enOceanPacketEsp3)
            : base(enOceanPacketEsp3, 0, 40, 0, 255)
        {
        }

        public int GetCurrentValue()
        {
            // Unscaled byte, 0 to 255.
            return DataByte3;
        }
        // gibt zurück, ob die Batterie innerhalb der nächsten Tage ausgetauscht werden soll
        public bool ChangeBatteryNextDays
        {
            get
            {
                // True when bit 4 of DataByte2, as GetBit numbers it, is clear.
                bool changeBatteryLoadState = !EnOceanPacketEsp3.GetBit(DataByte2, 4);
                return changeBatteryLoadState;
            }
        }
    }
}
