/*
 * Builds and reads a debug message telegram: a one-byte priority, a four-byte area, and then ASCII
 * text that fills the rest of the payload. Received bytes are decoded on the first getter read,
 * after the base header check, and priority or area codes that the enums do not define become
 * None. Telegrams built from values are marked parsed; their payload length follows the message
 * length, and GetPayloadData writes the priority, area and text in that order.
 */
using System;
using System.Text;

namespace GarsaVex.DataStructure.Tcp
{

    public class OblerioDebugMessage : OblerioTcpData
    {
        private bool _parsed;
        private ETypDebComPrio _typDebugPrio;
        private ETypDebComArea _typDebugArea;
        private string _debugMessage;

        /// <summary>
        /// Counts one byte per character, which matches ASCII encoding; for example, a 10-character
        /// message gives 15 bytes. A null message makes this getter throw.
        /// </summary>
        protected override int PayloadLength
        {
            get
            {
                return 5 + DebugMessage.Length;
            }
        }
        public OblerioDebugMessage(byte[] bytes) : base(bytes)
        {
        }

        public OblerioDebugMessage(ETypDebComPrio prio, ETypDebComArea area, string message)
        : base(ETypTelegram.DebugMessage)
        {
            _parsed = true;
            TypDebugPrio = prio;
            TypDebugArea = area;
            DebugMessage = message;
        }

        private void Parse()
        {
            base.EnsureParse();

            // A payload of 6 to 125 bytes leaves 1 to 120 bytes of text after the five fixed
            // bytes; any other length throws OblerioException.
            if (ParsedPayloadData.Length < 6)
                throw new OblerioException("DebugMessage data length should be min 6, but is " + ParsedPayloadData.Length);
            if (ParsedPayloadData.Length > 125)
                throw new OblerioException("DebugMessage data length should be max 125, but is " + ParsedPayloadData.Length);

            int bufIndex = 0;

            ETypDebComPrio typDebugPrio = ETypDebComPrio.None;
            byte raw = ParsedPayloadData[bufIndex]; ++bufIndex;
            if (Enum.IsDefined(typeof(ETypDebComPrio), raw))
                typDebugPrio = (ETypDebComPrio)raw;
            TypDebugPrio = typDebugPrio;

            ETypDebComArea typDebugArea = ETypDebComArea.None;
            // Reads the area from offset 1 in the machine's byte order, then moves bufIndex to 5,
            // where the text starts.
            UInt32 raw2 = BitConverter.ToUInt32(ParsedPayloadData, bufIndex); bufIndex += sizeof(UInt32);
            if (Enum.IsDefined(typeof(ETypDebComArea), raw2))
                typDebugArea = (ETypDebComArea)raw2;
            TypDebugArea = typDebugArea;

            // All remaining bytes become the message; for example, a 12-byte payload gives 7
            // characters.
            DebugMessage = Encoding.ASCII.GetString(ParsedPayloadData, bufIndex, ParsedPayloadData.Length - bufIndex);
        }

        /// <summary>
        /// _parsed is set first, so a Parse that throws is not retried and later reads return the
        /// fields as they stand.
        /// </summary>
        private void EnsureParse()
        {
            if (!_parsed)
            {
                _parsed = true;
                Parse();
            }
        }

        public ETypDebComPrio TypDebugPrio
        {
            get
            {
                EnsureParse();
                return _typDebugPrio
                    ;
            }
            set
            {
                _typDebugPrio = value;
            }
        }

        public ETypDebComArea TypDebugArea
        {
            get
            {
                EnsureParse();
                return _typDebugArea;
            }
            set
            {
                _typDebugArea = value;
            }
        }

        public string DebugMessage
        {
            get
            {
                EnsureParse();
                return _debugMessage;
            }
            set
            {
                _debugMessage = value;
            }
        }

        /// <summary>
        /// The array is sized from PayloadLength, so the text fills bytes 5 to the end.
        /// </summary>
        protected override byte[] GetPayloadData()
        {
            int bufIndex = 0;
            byte[] payloadData = new byte[PayloadLength];
            payloadData.SetValue(TypDebugPrio, bufIndex);
            ++bufIndex;

            BitConverter.GetBytes((uint)TypDebugArea).CopyTo(payloadData, bufIndex); bufIndex += sizeof(uint);

            Encoding.ASCII.GetBytes(DebugMessage).CopyTo(payloadData, bufIndex);

            return payloadData;
        }

        public override string ToString()
        {
            return "Debugging Prio: " + TypDebugPrio + " and Area: " + TypDebugArea + " -> " + DebugMessage;
        }
    }
}
