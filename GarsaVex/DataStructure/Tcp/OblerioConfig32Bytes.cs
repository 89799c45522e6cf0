/*
 * Holds a configuration telegram whose payload is an address, a 16-bit function word with a get
 * flag in its top bit, and four 64-bit values. An object built from fields by the second
 * constructor is only serialized by GetPayloadData. An object built from received bytes decodes
 * nothing until a property getter first calls EnsureParse. Parse then runs the base header check,
 * requires the exact payload size and fills each field through its setter, and GetPayloadData
 * writes the same layout back.
 */
using System;
using System.Text;

namespace GarsaVex.DataStructure.Tcp
{

    /// <summary>
    /// Like OblerioConfig but with four 64-bit data values, sent as a different telegram type.
    /// </summary>
    public class OblerioConfig32Bytes : OblerioTcpData, IGalraTorAddress
    {
        /// <summary>
        /// Guards the lazy decode: it is true from the start for built objects, and for received
        /// ones it is set to true just before Parse runs.
        /// </summary>
        bool _parsed;
        private GalraTorAddress _address;
        private bool _isSet;
        private EConfigFunction _configFunction;
        private ulong _configData1;
        private ulong _configData2;
        private ulong _configData3;
        private ulong _configData4;

        protected override int PayloadLength
        {
            get
            {
                // Address, two bytes of function word, then 4 × 8 data bytes = 34.
                return GalraTorAddress.BytesLength + 34;
            }
        }

        /// <summary>
        /// Only stores the buffer, so a wrong size or bad header shows up later, as an
        /// OblerioException from the first getter that triggers parsing.
        /// </summary>
        public OblerioConfig32Bytes(byte[] bytes) : base(bytes)
        {
        }

        public OblerioConfig32Bytes(GalraTorAddress address, bool isSet, EConfigFunction configFunction,
            ulong configData1 = 0, ulong configData2 = 0, ulong configData3 = 0, ulong configData4 = 0) :
            base(ETypTelegram.Config32ToOblerio)
        {
            // Marking the object parsed keeps getters out of Parse, which would otherwise read a
            // ParsedPayloadData that a built object never gets.
            _parsed = true;
            Address = address;
            IsSet = isSet;
            ConfigFunction = configFunction;
            ConfigData1 = configData1;
            ConfigData2 = configData2;
            ConfigData3 = configData3;
            ConfigData4 = configData4;
        }

        private void Parse()
        {
            // Runs the base class header check, which fills ParsedPayloadData with the bytes after
            // the 7-byte header.
            base.EnsureParse();

            // Because the size is checked exactly, the four eight-byte reads below stay in range.
            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("Config ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            // Reading Address back through its getter works because _parsed is already true, so
            // EnsureParse returns at once instead of recursing.
            Address = new GalraTorAddress();
            Address.Parse(ParsedPayloadData, 0);

            int bufIndex = GalraTorAddress.BytesLength;

            EConfigFunction configFunction = EConfigFunction.Unbekannt;
            // Same big-endian function word and top-bit get flag as in OblerioConfig.
            UInt16 msb = (UInt16)((UInt16)(ParsedPayloadData[bufIndex++] << 8) | ParsedPayloadData[bufIndex++]);
            UInt16 MASK_CONFIG_FUNKTION = 0x7FFF;

            // For example, a first word of 0x8102 gives a get (IsSet false) and, after masking,
            // function code 0x0102.
            IsSet = (msb & ~MASK_CONFIG_FUNKTION) == 0;
            msb = (UInt16)(msb & MASK_CONFIG_FUNKTION);

            // A code that EConfigFunction does not define leaves Unbekannt in place, and
            // GetPayloadData then writes Unbekannt's value instead of the received code.
            if (Enum.IsDefined(typeof(EConfigFunction), msb))
                configFunction = (EConfigFunction)msb;
            ConfigFunction = configFunction;

            // The data values are read in host byte order, unlike the big-endian function word.
            ConfigData1 = BitConverter.ToUInt64(ParsedPayloadData, bufIndex);
            // The values start at offsets BytesLength + 2, + 10, + 18 and + 26, so the last one
            // ends exactly at PayloadLength.
            bufIndex += sizeof(ulong);

            ConfigData2= BitConverter.ToUInt64(ParsedPayloadData, bufIndex);
            bufIndex += sizeof(ulong);
            ConfigData3 = BitConverter.ToUInt64(ParsedPayloadData, bufIndex);
            bufIndex += sizeof(ulong);
             ConfigData4 = BitConverter.ToUInt64(ParsedPayloadData, bufIndex);
        }
        /// <summary>
        /// The flag is set before Parse is called, so a Parse that throws is not run again, and
        /// later getters return whatever fields were set before the throw.
        /// </summary>
        private void EnsureParse()
        {
            if (!_parsed)
            {
                _parsed = true;
                Parse();
            }
        }
        public GalraTorAddress Address
        {
            get
            {
                EnsureParse();
                return _address;
            }
            set
            {
                _address = value;
            }
        }

        public bool IsSet
        {
            get
            {
                EnsureParse();
                return _isSet;
            }
            set
            {
                _isSet = value;
            }

        }

        public bool IsGet
        {
            get
            {
                return !IsSet;
            }

        }

        public EConfigFunction ConfigFunction
        {
            get
            {
                EnsureParse();
                return _configFunction;
            }
            set
            {
                _configFunction = value;
            }
        }

        public ulong ConfigData1
        {
            get
            {
                EnsureParse();
                return _configData1;
            }
            set
            {
                _configData1 = value;
            }
        }

        public ulong ConfigData2
        {
            get
            {
                EnsureParse();
                return _configData2;
            }
            set
            {
                _configData2 = value;
            }
        }

        public ulong ConfigData3
        {
            get
            {
                EnsureParse();
                return _configData3;
            }
            set
            {
                _configData3 = value;
            }
        }

        public ulong ConfigData4
        {
            get
            {
                EnsureParse();
                return _configData4;
            }
            set
            {
                _configData4 = value;
            }
        }

        protected override byte[] GetPayloadData()
        {
            int bufIndex = GalraTorAddress.BytesLength;
            byte[] payloadData = new byte[PayloadLength];
            // A null Address throws here, whereas ToString tolerates it through the ?. operator.
            Address.GetOblerioAddressBytes().CopyTo(payloadData, 0);
            // For a set with function code 0x0102 this writes 0x01 and then 0x02; as a get, the
            // first byte becomes 0x81.
            payloadData.SetValue((byte)((UInt16)ConfigFunction >> 8 | (IsSet ? 0 : 0x80)), bufIndex); ++bufIndex;

            payloadData.SetValue((byte)ConfigFunction, bufIndex); ++bufIndex;

            // Each value takes exactly eight bytes; the offsets must stay in step with Parse.
            BitConverter.GetBytes(ConfigData1).CopyTo(payloadData, bufIndex);
            bufIndex += sizeof(ulong);
            BitConverter.GetBytes(ConfigData2).CopyTo(payloadData, bufIndex);
            bufIndex += sizeof(ulong);
            BitConverter.GetBytes(ConfigData3).CopyTo(payloadData, bufIndex);
            bufIndex += sizeof(ulong);
            BitConverter.GetBytes(ConfigData4).CopyTo(payloadData, bufIndex);
            return payloadData;
        }

        /// <summary>
        /// Each value is shown as its eight bytes in host order through BytesToString, and reading
        /// the properties triggers parsing, so a malformed received buffer makes ToString throw.
        /// </summary>
        public override string ToString()
        {
            return (IsSet ? "Set" : "Get") + " config: "
                + Address?.ToString() + " -> " + ConfigFunction.ToString() + " "
                + BytesToString(BitConverter.GetBytes(ConfigData1))
                + " -- "
                + BytesToString(BitConverter.GetBytes(ConfigData2))
                + " -- "
                + BytesToString(BitConverter.GetBytes(ConfigData3))
                + " -- "
                + BytesToString(BitConverter.GetBytes(ConfigData4));
        }
    }
}
