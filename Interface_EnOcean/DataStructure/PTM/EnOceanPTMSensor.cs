/*
 * Wraps a PTM radio telegram and classifies its DataByte3 as a rocker-switch state or as a
 * window-handle value from EnOceanSecuSignalFenstergriff. The byte constructor lets the base parse
 * first, then throws EnOceanException for any other RORG.
 */
using Interface_EnOcean.DataStructure.Ptm;
using static Interface_EnOcean.DataStructure.Ptm.EnOceanSwitchModule;
using System;

namespace Interface_EnOcean.DataStructure.PTM
{
    public class EnOceanPTMSensor : EnOceanRadioTelegram
    {
        /// <summary>
        /// Skips parsing and the RORG check; only derived types can build an empty seven-byte
        /// telegram this way.
        /// </summary>
        protected EnOceanPTMSensor()
        {
            RawDataBytes = new byte[7];
        }

        public EnOceanPTMSensor(byte[] bytes)
            : base(bytes)
        {
            // RORG Byte-Ueberpruefung
            if (Rorg != EnOceanPacketType.PTM.RORG)
            {
                throw new EnOceanException("Falsche Funktion. RORG: " + Rorg.ToString() + " muss RORG: " + ((byte)EnOceanPacketType.PTM.RORG).ToString() + " sein!");
            }
        }

        public override string ToString()
        {
            return "Ptm-Device(" + IdBytesAsString + ")-Button: " + DataByte3.ToString();
        }

        public bool IsPtmSwitch
        {
            get
            {
                // Enum.ToObject accepts any byte, even one with no PTMSwitch member, so it is the
                // comparison below that returns false for unknown values.
                PTMSwitch sensorStatus = (PTMSwitch)Enum.ToObject(typeof(PTMSwitch), DataByte3);
                return sensorStatus == PTMSwitch.A0B0Pressed || sensorStatus == PTMSwitch.A0B1Pressed || sensorStatus == PTMSwitch.A0Pressed || sensorStatus == PTMSwitch.A1B0Pressed
                    || sensorStatus == PTMSwitch.A1B1Pressed || sensorStatus == PTMSwitch.A1Pressed || sensorStatus == PTMSwitch.B0Pressed || sensorStatus == PTMSwitch.B1Pressed || sensorStatus == PTMSwitch.Released;
            }
        }

        public bool IsSecuSignalFenstergriff
        {
            get
            {
                // Uses the subclass constants, so a plain PTM telegram can be recognised as a
                // window-handle message before it is wrapped in that subclass.
                bool result = (DataByte3 == EnOceanSecuSignalFenstergriff.DATABYTE3_CONTACT1A || DataByte3 == EnOceanSecuSignalFenstergriff.DATABYTE3_CONTACT1B || DataByte3 == EnOceanSecuSignalFenstergriff.DATABYTE3_CONTACT2 || DataByte3 == EnOceanSecuSignalFenstergriff.DATABYTE3_NO_CONTACT);
                return result;
            }
        }
    }
}
