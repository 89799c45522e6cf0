/*
 * Builds and reads a config telegram that carries a GalraTorAddress, a set-or-get flag, a config
 * function code and four event bytes. A telegram built from received bytes is decoded lazily: the
 * first getter read calls EnsureParse, which runs the base header check to fill ParsedPayloadData
 * and then splits that payload into the fields. A telegram built from values marks itself parsed,
 * so its getters return the stored values, and GetPayloadData packs them back into the same layout
 * after the header. The int, uint and float constructors store BitConverter's four bytes, and
 * EventDataAsInt and EventDataAsFloat read them back.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    public class OblerioConfig : OblerioTcpData, IGalraTorAddress
    {
        /// <summary>
        /// False only for a telegram built from received bytes, until its first getter read; every
        /// value constructor sets it true so nothing is decoded.
        /// </summary>
        bool _parsed;
        private GalraTorAddress _address;
        private bool _isSet;
        private EConfigFunction _configFunction;
        private byte _eventData1;
        private byte _eventData2;
        private byte _eventData3;
        private byte _eventData4;
       /// <summary>
       /// The payload size is fixed at the address bytes plus 6: two bytes for the flag and
       /// function, then four event bytes. Because it is positive, the base PacketLength uses it
       /// directly instead of building the payload to measure it.
       /// </summary>
       protected override int PayloadLength
        {
            get
            {
                return GalraTorAddress.BytesLength + 6;
            }
        }

        /// <summary>
        /// Only stores the raw bytes; nothing is checked until a getter is read.
        /// </summary>
        public OblerioConfig(byte[] bytes) : base(bytes)
        {
        }

        public OblerioConfig(GalraTorAddress address, bool isSet, EConfigFunction configFunction, int configData)
            : base(ETypTelegram.ConfigToOblerio)
        {
            _parsed = true;
            Address = address;
            IsSet = isSet;
            // BitConverter gives four bytes in the machine's byte order, so configData 1 on a
            // little-endian machine becomes 01 00 00 00 in EventData1 to EventData4;
            // EventDataAsInt reverses this with the same order.
            ConfigFunction = configFunction; EventData = BitConverter.GetBytes(configData);
        }

        public OblerioConfig(GalraTorAddress address, bool isSet, EConfigFunction configFunction, uint configData)
            : base(ETypTelegram.ConfigToOblerio)
        {
            _parsed = true;
            Address = address;
            IsSet = isSet;
            ConfigFunction = configFunction; EventData = BitConverter.GetBytes(configData);
        }
        public OblerioConfig(GalraTorAddress address, bool isSet, EConfigFunction configFunction, float configData)
            : base(ETypTelegram.ConfigToOblerio)
        {
            _parsed = true;
            Address = address;
            IsSet = isSet;
            ConfigFunction = configFunction; EventData = BitConverter.GetBytes(configData);
        }


        /// <summary>
        /// Event bytes that are left out default to 0.
        /// </summary>
        public OblerioConfig(GalraTorAddress address, bool isSet, EConfigFunction configFunction,
            byte eventData1 = 0, byte eventData2 = 0, byte eventData3 = 0, byte eventData4 = 0)
            : base(ETypTelegram.ConfigToOblerio)
        {
            _parsed = true;
            Address = address;
            IsSet = isSet;
            ConfigFunction = configFunction;
            EventData1 = eventData1;
            EventData2 = eventData2;
            EventData3 = eventData3;
            EventData4 = eventData4;
        }

        private void Parse()
        {
            // Fills ParsedPayloadData from the raw bytes and throws on a bad header before any
            // field here is decoded.
            base.EnsureParse();

            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("Config ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            Address = new GalraTorAddress();
            // Reading Address here calls EnsureParse again, which returns at once because _parsed
            // was set before Parse ran.
            Address.Parse(ParsedPayloadData, 0);

            int bufIndex = GalraTorAddress.BytesLength;

            EConfigFunction configFunction = EConfigFunction.Unbekannt;
            // C# evaluates the operands left to right, so the first byte after the address is the
            // high byte: bytes 0x81 0x05 give 0x8105.
            UInt16 msb = (UInt16)((UInt16)(ParsedPayloadData[bufIndex++] << 8) | ParsedPayloadData[bufIndex++]);
            UInt16 MASK_CONFIG_FUNKTION = 0x7FFF;

            // The top bit marks a get: 0x8105 has it set, so IsSet is false, and masking leaves
            // function 0x0105.
            IsSet = (msb & ~MASK_CONFIG_FUNKTION) == 0;
            msb = (UInt16)(msb & MASK_CONFIG_FUNKTION);

            // A code that EConfigFunction does not define stays Unbekannt instead of being cast.
            if (Enum.IsDefined(typeof(EConfigFunction), msb))
                configFunction = (EConfigFunction)msb;
            ConfigFunction = configFunction;

            // The four event bytes follow in order and end at the last payload byte.
            EventData1 = ParsedPayloadData[bufIndex]; ++bufIndex;
            EventData2 = ParsedPayloadData[bufIndex]; ++bufIndex;
            EventData3 = ParsedPayloadData[bufIndex]; ++bufIndex;
            EventData4 = ParsedPayloadData[bufIndex];
        }

        /// <summary>
        /// Setting _parsed before Parse stops re-entry from the getters that Parse itself reads,
        /// and means a Parse that throws is not run again on later reads.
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

        /// <summary>
        /// Reads IsSet, so it also triggers decoding of a received telegram.
        /// </summary>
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

        public byte EventData1
        {
            get
            {
                EnsureParse();
                return _eventData1;
            }
            set
            {
                _eventData1 = value;
            }
        }

        public byte EventData2
        {
            get
            {
                EnsureParse();
                return _eventData2;
            }
            set
            {
                _eventData2 = value;
            }
        }

        public byte EventData3
        {
            get
            {
                EnsureParse();
                return _eventData3;
            }
            set
            {
                _eventData3 = value;
            }
        }

        public byte EventData4
        {
            get
            {
                EnsureParse();
                return _eventData4;
            }
            set
            {
                _eventData4 = value;
            }
        }

        /// <summary>
        /// The getter returns a new array on every read, so changing that array does not change the
        /// telegram. The setter reads indexes 0 to 3, so a shorter array throws and any extra bytes
        /// are ignored.
        /// </summary>
        public byte[] EventData
        {
            get
            {
                return new byte[] { EventData1, EventData2, EventData3, EventData4 };
            }
            set
            {
                EventData1 = value[0];
                EventData2 = value[1];
                EventData3 = value[2];
                EventData4 = value[3];
            }
        }

        /// <summary>
        /// Reads the four event bytes in the machine's byte order, the same order the int
        /// constructor stored them in.
        /// </summary>
        public int EventDataAsInt
        {
            get
            {
                var data = EventData;
                return BitConverter.ToInt32(data, 0);
            }
        }

        public float EventDataAsFloat
        {
            get
            {
                var data = EventData;
                return BitConverter.ToSingle(data, 0);
            }
        }

        /// <summary>
        /// Writes the address, then the function's high byte with 0x80 added for a get, then its
        /// low byte, then the four event bytes. For example, a set of function 0x0105 gives 0x01
        /// 0x05, and a get gives 0x81 0x05.
        /// </summary>
        protected override byte[] GetPayloadData()
        {
            int bufIndex = GalraTorAddress.BytesLength;
            byte[] payloadData = new byte[PayloadLength];
            Address.GetOblerioAddressBytes().CopyTo(payloadData, 0);
            payloadData.SetValue((byte)((UInt16)ConfigFunction >> 8 | (IsSet ? 0 : 0x80)), bufIndex); ++bufIndex;
            payloadData.SetValue((byte)ConfigFunction, bufIndex); ++bufIndex;
            payloadData.SetValue(EventData1, bufIndex); ++bufIndex;
            payloadData.SetValue(EventData2, bufIndex); ++bufIndex;
            payloadData.SetValue(EventData3, bufIndex); ++bufIndex;
            payloadData.SetValue(EventData4, bufIndex); ++bufIndex;
            return payloadData;
        }

        /// <summary>
        /// A null Address prints as an empty string because of the null-conditional call.
        /// </summary>
        public override string ToString()
        {
            return (IsSet ? "Set" : "Get") + " config: "
                + Address?.ToString() + " -> " + ConfigFunction.ToString() + " "
                + EventData1 + " " + EventData2 + " " + EventData3 + " " + EventData4 + " ";
        }
    }
}
