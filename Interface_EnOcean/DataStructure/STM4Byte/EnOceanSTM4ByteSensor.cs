/*
 * Represents a 4BS radio telegram with four data bytes, both received and built for transmission.
 * The receive constructor lets the base parse raw bytes and then rejects any other RORG. The
 * transmit constructor starts from a blank buffer with RORG and sender ID set, and the static
 * factories then fill DataByte3 to DataByte0. Read-only properties decode the teach-in flags and
 * the EEP function, type and manufacturer packed into those bytes. The scale, range, value and
 * text properties are separate virtual storage with no link to the data bytes.
 */
using System;
using Interface_EnOcean.DataStructure;

namespace Interface_EnOcean.DataStructure.STM4Byte
{
    public class EnOceanSTM4ByteSensor : EnOceanRadioTelegram
    {
        #region constants

         
        /// <summary>
        /// Equals the literal 0x02 that the dimming factories write into DataByte3.
        /// </summary>
        public const byte CMD_DIMMING = 0x02;        

        #endregion //constants
        #region private variables

        /// <summary>
        /// Backing fields for the virtual properties at the end of the class; nothing in this class
        /// fills them from the data bytes.
        /// </summary>
        float _scaleMin;
        float _scaleMax;
        float _rangeMin;
        float _rangeMax;
        float _value;
        string _prefix;
        string _unit;
        string _valueDescription;
        #endregion //private variables

        #region constructor
        public EnOceanSTM4ByteSensor(byte[] bytes)
            : base(bytes)
        {
            // The check runs after the base constructor has parsed the bytes, and a mismatch
            // throws EnOceanException.
            if (Rorg != RORG_4BS)
			    {
                    throw new EnOceanException("Invalid telegram! Disiered RORG is 0x" + ((byte) RORG_4BS).ToString("X2") + ", but receied RORG is " + Rorg.ToString("X2") + ".");
			    }
        }

        public EnOceanSTM4ByteSensor(byte[] idBytes, bool isTransmit)
        {
            // A new 10-byte buffer starts all zero, so any data byte a factory does not set stays
            // 0.
            RawDataBytes = new byte[10];
            Rorg = RORG_4BS;
            IsTransmitRadioTelegram = isTransmit;
            IdBytes = idBytes;
        }
        #endregion //constructor

        #region public methods

        public override string ToString()
        {
	        string s = "RADIO - ";
	        s += " ID: " + IdBytesAsString + " -";

            // EEP details are printed only for teach-in telegrams whose HasEEP bit is set; data
            // bytes are printed in every case.
            if( IsTeachInTelegram )
            {
                s += " Data: " + DataBytesAsStringWithSpace;
                if( HasEEP )
                {
                    s += " EEP Func: " + EEPFunc.ToString("X2");
                    s += " Type: " + EEPType.ToString("X2");
                    s += " Manufacturer : " + Manufacturer;
                }
            }
	        else
            {
                s += " Data: " + DataBytesAsStringWithSpace;
            }
	        return s;
        }
        #endregion //public methods
        #region public properties
        public bool IsDataTelegram
        {
	        get
	        {
                // Bit 3 of DataByte0, as read by EnOceanPacketEsp3.GetBit, set means a data
                // telegram; IsTeachInTelegram is its inverse.
                return EnOceanPacketEsp3.GetBit(DataByte0, 3);
	        }
        }
        public bool IsTeachInTelegram
        {
            get
            {
                return !IsDataTelegram;
            }
        }

        public bool HasEEP
        {
	        get
	        {
                // Bit 7 of DataByte0 flags that the teach-in carries the function, type and
                // manufacturer fields decoded below.
                return EnOceanPacketEsp3.GetBit(DataByte0, 7);
	        }
        }
        public byte EEPFunc
        {
	        get
	        {
		        // Bit 7 - 2
                return (byte)((DataByte3 >> 2));
	        }
        }
        public byte EEPType
        {
	        get
	        {
		        // Bit 1 und 0 als erste  [2-4] Bit als letzte
                return (byte)(((((DataByte3 & 0x3) << 5) | (DataByte2 >> 3))));
	        }
        }
        public int Manufacturer
        {
	        get
	        {
                // Eleven-bit value: DataByte2 0x0A contributes 0x02<<8 = 0x200, and DataByte1 0x1F
                // makes 0x21F.
                return ((((DataByte2 & 0x07) << 8) | (DataByte1 )));
	        }
        }


        #endregion //public properties

        #region static methods

        public static EnOceanSTM4ByteSensor CreateTransmitDimmingTelegram(string address, int dimValue, int rampingTime)
        {
            EnOceanSTM4ByteSensor t = new EnOceanSTM4ByteSensor(EnOceanPacketEsp3.ConvertAddress(address), true);
            t.DataByte3 = 0x02;
            // Both values are truncated to a byte, so dimValue 256 is sent as 0; the ramp of 128
            // that CreateTelegramDimming yields at speed 0 still fits.
            t.DataByte2 = (byte)(dimValue);
            t.DataByte1 = (byte)rampingTime;
            t.DataByte0 = 0xB;

            return t;
        }
        public static EnOceanSTM4ByteSensor CreateTransmitDimmerLearnTelegram(string address)
        {
            EnOceanSTM4ByteSensor t = new EnOceanSTM4ByteSensor(EnOceanPacketEsp3.ConvertAddress(address), true);
            t.DataByte3 = 0x02;
            // DataByte2 and DataByte1 keep the zero from the fresh buffer.
            t.DataByte0 = 0x03;
            return t;
        }
        public static EnOceanSTM4ByteSensor CreateTeachinTelegramVariation1(string address)
        {
            EnOceanSTM4ByteSensor t = new EnOceanSTM4ByteSensor(EnOceanPacketEsp3.ConvertAddress(address), true);
            t.DataByte3 = 0x00;
            t.DataByte2 = 0x00;
            t.DataByte1 = 0x00;
            t.DataByte0 = 0x00;
            return t;
        }
        /// <summary>
        /// Modifies and returns the received object itself rather than a copy. It marks it for
        /// transmission, swaps in the given sender ID and sets DataByte0 to 0xF0, leaving DataByte3
        /// to DataByte1 as received.
        /// </summary>
        public static EnOceanSTM4ByteSensor CreateTeachInResponse(string address, EnOceanSTM4ByteSensor receivedTelegram)
        {
            receivedTelegram.IsTransmitRadioTelegram = true;
            receivedTelegram.IdBytes = EnOceanPacketEsp3.ConvertAddress(address);
            receivedTelegram.DataByte0 = 0xF0;
            return receivedTelegram;
        }

        #endregion //static methods
        
        /// <summary>
        /// These virtual properties only store and return what is assigned.
        /// </summary>
        public virtual float ScaleMin 
        {
            get { return _scaleMin; }
            set { _scaleMin = value; }
        }
        public virtual float ScaleMax 
        {
            get { return _scaleMax ; } 
            set { _scaleMax = value ; } 
        }
        public virtual float RangeMin 
        {
            get { return _rangeMin; } 
            set { _rangeMin = value ; } 
        }
        public virtual float RangeMax 
        {
            get { return _rangeMax; }
            set { _rangeMax = value ; }
        }
        public virtual float Value 
        {
            get { return _value; } 
            set { _value = value ; } 
        }
        public virtual string Prefix 
        {
            get { return _prefix; }
            set { _prefix = value; } 
        }
        public virtual string Unit 
        {
            get { return _unit; } 
            set { _unit = value; } 
        }
        public virtual string ValueDescription 
        {
            get { return _valueDescription; } 
            set { _valueDescription = value; } 
        }
    }
}
