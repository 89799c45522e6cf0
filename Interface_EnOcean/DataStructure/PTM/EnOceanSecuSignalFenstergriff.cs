/*
 * Reads a PTM telegram as a window-handle contact and turns its DataByte3 into one of three
 * states, with two raw values both meaning contact 1.
 */
using Interface_EnOcean.DataStructure.PTM;
using System;

namespace Interface_EnOcean.DataStructure.Ptm
{
    public class EnOceanSecuSignalFenstergriff : EnOceanPTMSensor
    {
        public const byte DATABYTE3_CONTACT1A = 192;
        public const byte DATABYTE3_CONTACT1B = 224;
        public const byte DATABYTE3_CONTACT2 = 208;
        public const byte DATABYTE3_NO_CONTACT = 240;

        /// <summary>
        /// The base constructor has already applied the same RORG test before this body runs.
        /// </summary>
        public EnOceanSecuSignalFenstergriff(byte[] bytes)
            : base(bytes)
        {
            // RORG Byte-Ueberpruefung
            if (Rorg != EnOceanPacketType.PTM.RORG)
            {
                throw new EnOceanException("Falsche Funktion. RORG: " + ((byte)EnOceanPacketType.PTM.RORG) + " muss RORG: "
                  + Rorg.ToString() + " sein!");
            }
        }

        public override string ToString()
        {
            string ringtoneStr = "PTM-Ring(" + IdBytesAsString + ")-ring: ";

            // The checks run in this order and each value matches at most one property; for
            // example DataByte3 208 gives "gekippt", and any value outside the four constants
            // gives "false value (n)".
            if (HasContact1)
            {
                ringtoneStr += "Fenster auf";
            }
            else if (HasContact2)
            {
                ringtoneStr += "gekippt";
            }
            else if (HasNoContact)
            {
                ringtoneStr += "Fenster zu";
            }
            else
            {
                ringtoneStr = ringtoneStr + "false value (" + DataByte3.ToString() + ")";
            }

            return ringtoneStr;
        }

        public bool HasContact1
        {
            // Both CONTACT1A and CONTACT1B count as contact 1, so ToString shows "Fenster auf" for
            // either.
            get { return DataByte3 == DATABYTE3_CONTACT1A || DataByte3 == DATABYTE3_CONTACT1B; }
        }
        public bool HasContact2
        {
            get { return DataByte3 == DATABYTE3_CONTACT2; }
        }
        public bool HasNoContact
        {
            get { return DataByte3 == DATABYTE3_NO_CONTACT; }
        }
    }
}
