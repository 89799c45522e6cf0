using System;

namespace Interface_EnOcean.DataStructure.UTE
{
    /// <summary>
    /// Universal teach-in telegram (UTE, RORG 0xD4). Its 7 user data bytes are: flags and command,
    /// channel count, manufacturer id (low 8 bits, then high 3 bits), EEP type, EEP func, EEP RORG.
    /// </summary>
    public class EnOceanUTETelegram : EnOceanRadioTelegram
    {
        /// <summary>Bidirectional teach-in request that expects a response.</summary>
        public const byte TEACHIN_QUERY_BIDIRECTIONAL = 0x80;

        /// <summary>Teach in all channels.</summary>
        public const byte ALL_CHANNELS = 0xFF;

        /// <summary>Manufacturer id 0x7FF, the multi-user manufacturer.</summary>
        public const int MANUFACTURER_MULTI_USER = 0x7FF;

        private EnOceanUTETelegram()
        {
        }

        /// <summary>Constructor.</summary>
        /// <param name="bytes">Bytes to be used in the radio telegram.</param>
        public EnOceanUTETelegram(Byte[] bytes) : base(bytes)
        {
            if (this.Rorg != RORG_UTE)
            {
                throw new EnOceanException("Invalid UTE Radio Telegram. RORG is not " + RORG_UTE.ToString("X2") + " but " + this.Rorg.ToString("X2") + ".");
            }
        }

        /// <summary>
        /// Teach-in query for a VLD actuator of profile D2-eepFunc-eepType, sent under the given
        /// address.
        /// </summary>
        public static EnOceanUTETelegram CreateTeachIn(String address, byte eepFunc, byte eepType)
        {
            EnOceanUTETelegram t = new EnOceanUTETelegram();
            t.RawDataBytes = new byte[13];
            t.Rorg = RORG_UTE;
            t.IsTransmitRadioTelegram = true;
            t.DataBytes = new byte[]
            {
                TEACHIN_QUERY_BIDIRECTIONAL,
                ALL_CHANNELS,
                (byte)(MANUFACTURER_MULTI_USER & 0xFF),
                (byte)(MANUFACTURER_MULTI_USER >> 8),
                eepType,
                eepFunc,
                RORG_VLD
            };
            t.IdBytes = EnOceanPacketEsp3.ConvertAddress(address);
            return t;
        }
    }
}
