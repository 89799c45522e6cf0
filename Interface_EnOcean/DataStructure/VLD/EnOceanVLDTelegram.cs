using System;

namespace Interface_EnOcean.DataStructure.VLD
{
    /// <summary>Radio telegram of type VLD (RORG 0xD2): user data of variable length.</summary>
    public class EnOceanVLDTelegram : EnOceanRadioTelegram
    {
        /// <summary>Builds a VLD telegram to send under the given address.</summary>
        protected EnOceanVLDTelegram(String address, Byte[] userData)
        {
            this.RawDataBytes = new byte[userData.Length + 6];
            this.Rorg = RORG_VLD;
            this.IsTransmitRadioTelegram = true;
            this.DataBytes = userData;
            this.IdBytes = EnOceanPacketEsp3.ConvertAddress(address);
        }

        /// <summary>Constructor.</summary>
        /// <param name="bytes">Bytes to be used in the radio telegram.</param>
        public EnOceanVLDTelegram(Byte[] bytes) : base(bytes)
        {
            if (this.Rorg != RORG_VLD)
            {
                throw new EnOceanException("Invalid VLD Radio Telegram. RORG is not " + RORG_VLD.ToString("X2") + " but " + this.Rorg.ToString("X2") + ".");
            }
        }
    }
}
