using System;

namespace Interface_EnOcean.DataStructure.VLD
{
    /// <summary>
    /// Commands to electronic switches and dimmers (EEP D2-01): CMD 0x1 "Actuator Set Output" and
    /// CMD 0x2 "Actuator Set Local".
    /// </summary>
    public class EnOceanVLDSwitchDimmerTelegram : EnOceanVLDTelegram
    {
        public const byte CMD_SET_OUTPUT = 0x01;
        public const byte CMD_SET_LOCAL = 0x02;

        /// <summary>Dim value of CMD 0x1: switch at once, or dim with timer 1.</summary>
        public const byte DIM_SWITCH = 0x00;
        public const byte DIM_TIMER1 = 0x01;

        private EnOceanVLDSwitchDimmerTelegram(String address, Byte[] userData)
            : base(address, userData)
        {
        }

        /// <summary>Switches one output channel fully on (100 %) or off.</summary>
        public static EnOceanVLDSwitchDimmerTelegram CreateSwitchingTelegram(String address, Boolean isOn, int channel)
        {
            return CreateSetOutput(address, DIM_SWITCH, channel, isOn ? 100 : 0);
        }

        /// <summary>Sets channel 0 to dimValue percent, at once or dimmed with timer 1.</summary>
        public static EnOceanVLDSwitchDimmerTelegram CreateDimmingTelegram(String address, int dimValue, Boolean useTimer1)
        {
            return CreateSetOutput(address, useTimer1 ? DIM_TIMER1 : DIM_SWITCH, 0, dimValue);
        }

        /// <summary>
        /// Sets dim timer 1 of channel 0 from a speed of 0..250: 0 gives the slowest ramp (15 half
        /// seconds), 250 the fastest (1).
        /// </summary>
        public static EnOceanVLDSwitchDimmerTelegram CreateSetTimer1(String address, int speed)
        {
            int timer1 = (int)((250.0 - speed) / 250.0 * 14.0 + 1.0);
            return new EnOceanVLDSwitchDimmerTelegram(address, new byte[] { CMD_SET_LOCAL, 0x00, 0x00, (byte)(timer1 & 0x0F) });
        }

        private static EnOceanVLDSwitchDimmerTelegram CreateSetOutput(String address, byte dimValue, int channel, int outputValue)
        {
            return new EnOceanVLDSwitchDimmerTelegram(address, new byte[] { CMD_SET_OUTPUT, (byte)((dimValue << 5) | (channel & 0x1F)), (byte)(outputValue & 0x7F) });
        }
    }
}
