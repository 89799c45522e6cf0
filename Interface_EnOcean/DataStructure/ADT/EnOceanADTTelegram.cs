using System;

namespace Interface_EnOcean.DataStructure.ADT
{
    /// <summary>Description of an EnOcean radio telegram of type ADT.</summary>
    public class EnOceanADTTelegram : EnOceanRadioTelegram
    {
        /// <summary>Constructor.</summary>
        /// <param name="bytes">Bytes to be used in the radio telegram.</param>
        public EnOceanADTTelegram(Byte[] bytes) : base(bytes)
        {
            // The base constructor has already mapped legacy RORG codes, so only the final RORG
            // value is checked here.
            if (this.Rorg != 0xA6)
            {
                throw new EnOceanException("Invalid ADT Radio Telegram. RORG is not " + (byte)0xA6 + " but " + this.Rorg.ToString("X2") + ".");
            }
        }

        /// <summary>Returns a simple string describing the ADT radio packet.</summary>
        public override String ToString()
        {
            // The leading space and the ADT tag replace the Send/Receive prefix of the base
            // string.
            String result = " ADT: " + this.IdBytesAsString + " - ";
            result += " " + this.DataBytesAsStringWithSpace;
            return result;
        }
    }
}
