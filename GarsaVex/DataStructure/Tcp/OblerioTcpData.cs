/*
 * Frames every telegram with a seven-byte header: two sync bytes, the telegram type, a 16-bit
 * packet length and a 16-bit telegram number, followed by the payload. A telegram built from
 * received bytes is checked and split on the first property read, and subclasses call EnsureParse
 * to get ParsedPayloadData. For sending, ToByteArray reads Header, which draws a fresh number from
 * a counter shared by all instances, and then appends the subclass's GetPayloadData. Subclasses
 * supply PayloadLength and GetPayloadData; the base versions throw NotSupportedException.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    public class OblerioTcpData : OblerioData
    {
        /// <summary>
        /// The counter wraps at this value, so issued numbers fit in 16 bits.
        /// </summary>
        private const int MaxTelegramNumber = 0xFFFF;

        public const byte SYNC_BYTE0 = 0xFE;
        public const byte SYNC_BYTE1 = 0xFF;


        private byte[] rawData;
        protected byte[] ParsedPayloadData;

        private int _telegramNumber = 0;
        private int _packetLength = 0;
        private ETypTelegram _telegramType;


        /// <summary>
        /// Starts at a random value from 0 to 0xFFFE. Because it is static, telegrams of every type
        /// share one sequence.
        /// </summary>
        private static int _telegramCounter = new Random().Next(0, MaxTelegramNumber);


        /// <summary>
        /// Guards the shared counter so that the increment, the assignment and the wrap run as one
        /// step across threads.
        /// </summary>
        private static object _telegramCounterLock = new object();

        private bool _parsed = false;
        /// <summary>
        /// The header size, used by Parse both as the payload offset and as the amount taken off
        /// the packet length.
        /// </summary>
        public int HeaderLength = 7;

        protected virtual int PayloadLength
        {
            get
            {
                throw new NotSupportedException();
            }
        }
        /// <summary>
        /// Stores the buffer without checks; Parse runs on the first property read.
        /// </summary>
        public OblerioTcpData(byte[] bytes)
        {
            rawData = bytes;
        }
        /// <summary>
        /// Marks the telegram as parsed, so rawData stays null and PacketLength is computed from
        /// the payload.
        /// </summary>
        public OblerioTcpData(ETypTelegram telegramType)
        {
            TelegramType = telegramType;
            _parsed = true;
        }

        /// <summary>
        /// Checks the sync bytes 0xFE 0xFF first, then checks that the length field at offsets 3
        /// and 4 equals the buffer length, and throws OblerioException if either check fails. A
        /// buffer too short for the seven header bytes fails inside the indexing or BitConverter
        /// calls instead.
        /// </summary>
        private void Parse()
        {
            if (rawData == null)
                throw new OblerioException("[OblerioTcpData] Parse() rawData == null");

            if (rawData[0] != SYNC_BYTE0 || rawData[1] != SYNC_BYTE1)
                throw new OblerioException("[OblerioTcpData] Parse() Incorrect sync bytes, should be 0x"
                    + SYNC_BYTE0.ToString("X2") + " 0x" + SYNC_BYTE1.ToString("X2") + ", but received 0x"
                    + rawData[0].ToString("X2") + " 0x" + rawData[1].ToString("X2"));

            PacketLength = BitConverter.ToUInt16(rawData, 3);
            // Reading PacketLength re-enters EnsureParse, which returns at once, and the getter
            // returns the stored value because rawData is set.
            if (PacketLength != rawData.Length)
                throw new OblerioException("[OblerioTcpData] Parse()  length should be " + PacketLength + ", but is " + rawData.Length);

            // A type byte that ETypTelegram does not define leaves Unbekannt.
            TelegramType = ETypTelegram.Unbekannt;
            if (Enum.IsDefined(typeof(ETypTelegram), rawData[2]))
                TelegramType = (ETypTelegram)rawData[2];

            TelegramNumber = BitConverter.ToUInt16(rawData, 5);

            // For example, a 12-byte packet leaves a 5-byte payload copied from offset 7.
            ParsedPayloadData = new byte[PacketLength - HeaderLength];
            Array.Copy(rawData, HeaderLength, ParsedPayloadData, 0, ParsedPayloadData.Length);
        }
        /// <summary>
        /// Sets _parsed before Parse so the property reads inside Parse do not recurse; as a
        /// result, a Parse that throws is not retried.
        /// </summary>
        protected void EnsureParse()
        {
            if (!_parsed)
            {
                _parsed = true;
                Parse();
            }
        }

        public ETypTelegram TelegramType
        {
            get
            {
                EnsureParse();
            return _telegramType;
            }
            set
            {
                _telegramType = value;
            }
        }

        protected virtual byte[] GetPayloadData()
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// Every read issues a new telegram number, so a telegram serialised twice goes out with
        /// two different numbers. The length and the number are written low byte first.
        /// </summary>
        public byte[] Header
        {
            get
            {
                GenerateNewTelegramNumber();

                return new byte[]
                {
                    SYNC_BYTE0, SYNC_BYTE1, (byte)TelegramType,  (byte)PacketLength, (byte)(PacketLength >>8), (byte)TelegramNumber, (byte)(TelegramNumber >>8),
                };
            }
        }

        public int PacketLength
        {
            get
            {
                EnsureParse();
                // Taken from the received buffer when parsed; otherwise computed from the current
                // payload on every read, so a payload whose size changes gets its new length.
                if (_packetLength <= 0 || rawData == null)
                {
                    // For example, a debug command gives 7 + 5 = 12. A PayloadLength that is not
                    // positive falls back to measuring GetPayloadData.
                    _packetLength = HeaderLength + (PayloadLength > 0 ? PayloadLength : GetPayloadData().Length);
                }
                return _packetLength;
            }
            set
            {
                _packetLength = value;
            }
        }
        public int TelegramNumber
        {
            get
            {
                EnsureParse();
                return _telegramNumber;
            }
            set
            {
                _telegramNumber = value;
            }
        }

        /// <summary>
        /// Increments first, then assigns, and resets to 0 after issuing 0xFFFF, so issued numbers
        /// run from 1 to 0xFFFF and the number after 0xFFFF is 1.
        /// </summary>
        protected void GenerateNewTelegramNumber()
        {
            lock (_telegramCounterLock)
            {
                ++_telegramCounter;
                TelegramNumber = _telegramCounter;
                if (_telegramCounter >= MaxTelegramNumber)
                    _telegramCounter = 0;
            }
        }

        /// <summary>
        /// Header is read first, which assigns the new telegram number before the header and
        /// payload are copied together.
        /// </summary>
        public override byte[] ToByteArray()
        {
            byte[] header = Header;
            byte[] payloadData = GetPayloadData();
            byte[] array = new byte[header.Length + payloadData.Length];

            // Copy the header into the new array
            Array.Copy(header, 0, array, 0, header.Length);
            // Copy the payloadData into the new array
            Array.Copy(payloadData, 0, array, header.Length, payloadData.Length);
            return array;
        }

        /// <summary>
        /// Returns hyphen-separated hex pairs. Like ToByteArray, it uses up a new telegram number.
        /// </summary>
        public string ToBytesString()
        {
            return BitConverter.ToString(ToByteArray());
        }

        /// <summary>
        /// Reading TelegramType may parse a received telegram here and throw on a bad buffer;
        /// telegrams built from values have no raw bytes to show.
        /// </summary>
        public override string ToString()
        {
        if (rawData!=null){
            return string.Format("TCP data: type = {0}   raw({1})",
                TelegramType,  BytesToString(rawData));
        }
        else
        {
            return string.Format("TCP data: type = {0}",
                TelegramType);
        }

     }

    
    }
}
