using Interface_EnOcean.DataStructure.PTM;

namespace Interface_EnOcean.DataStructure.Ptm
{
    /// <summary>
    /// Rocker switch (PTM, EEP F6-02-01): DataByte3 holds the first rocker action in bits 7-5, the
    /// energy bow in bit 4, the second action in bits 3-1 and its valid flag in bit 0.
    /// </summary>
    public class EnOceanSwitchModule : EnOceanPTMSensor
    {
        /// <summary>
        /// DataByte3 of the rocker actions: rocker A or B, side 0 or 1, one or two buttons.
        /// </summary>
        public enum PTMSwitch : byte
        {
            Released = 0x00,
            A1Pressed = 0x10,
            A0Pressed = 0x30,
            B1Pressed = 0x50,
            B0Pressed = 0x70,
            A1B1Pressed = 0x15,
            A1B0Pressed = 0x17,
            A0B1Pressed = 0x35,
            A0B0Pressed = 0x37
        }

        /// <summary>
        /// Status of a pressed rocker: T21 and NU set.
        /// </summary>
        public const byte STATUS_PRESSED = 0x30;

        private EnOceanSwitchModule()
        {
        }

        public EnOceanSwitchModule(byte[] bytes)
            : base(bytes)
        {
        }

        /// <summary>
        /// A press of rocker A sent under the given address: side 0 for on, side 1 for off.
        /// </summary>
        public static EnOceanSwitchModule CreateTransmitPTMSwitchTelegramPress(string address, bool isOn)
        {
            EnOceanSwitchModule t = new EnOceanSwitchModule();
            t.Rorg = RORG_RPS;
            t.IsTransmitRadioTelegram = true;
            t.IdBytes = EnOceanPacketEsp3.ConvertAddress(address);
            t.DataByte3 = (byte)(isOn ? PTMSwitch.A0Pressed : PTMSwitch.A1Pressed);
            t.Status = STATUS_PRESSED;
            return t;
        }
    }
}
