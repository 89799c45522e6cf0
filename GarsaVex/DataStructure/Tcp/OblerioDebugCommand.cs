/*
 * Builds and reads a debug command telegram whose five-byte payload holds a one-byte priority
 * followed by a four-byte area. Received bytes are decoded on the first getter read through
 * EnsureParse, which first runs the base header check. Telegrams built from values are marked
 * parsed, and GetPayloadData writes the same layout back.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    public class OblerioDebugCommand : OblerioTcpData
    {
        private bool _parsed;
        private ETypDebComPrio _typDebugPrio;
        private ETypDebComArea _typDebugArea;

        protected override int PayloadLength
        {
            get
            {
                return 5;
            }
        }
        /// <summary>
        /// Keeps the raw bytes; decoding waits for the first getter read.
        /// </summary>
        public OblerioDebugCommand(byte[] bytes) : base(bytes)
        {
        }

        public OblerioDebugCommand(ETypDebComPrio prio, ETypDebComArea area) : base(ETypTelegram.DebugCommand)
        {
            _parsed = true;
            TypDebugPrio = prio;
            TypDebugArea = area;
        }

        /// <summary>
        /// Throws OblerioException unless the payload is exactly five bytes, after the base header
        /// check has filled ParsedPayloadData.
        /// </summary>
        private void Parse()
        {
            base.EnsureParse();

            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("Debug command ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            int bufIndex = 0;

            ETypDebComPrio typDebugPrio = ETypDebComPrio.None;
            byte raw = ParsedPayloadData[bufIndex];
              ++bufIndex;
                // Unlike OblerioDebugMessage, the raw values are cast with no IsDefined check, so
                // undefined codes are kept as they are.
                typDebugPrio = (ETypDebComPrio)raw;
            TypDebugPrio = typDebugPrio;
            
            ETypDebComArea typDebugArea = ETypDebComArea.None;
            // The area is read from offset 1 in the machine's byte order, the same order
            // GetPayloadData writes it in.
            UInt32 raw2 = BitConverter.ToUInt32(ParsedPayloadData, bufIndex);
            typDebugArea = (ETypDebComArea)raw2;
            TypDebugArea = typDebugArea;
        }

        /// <summary>
        /// _parsed is set before Parse runs, so a Parse that throws is not retried on later reads.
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

        /// <summary>
        /// The priority goes to byte 0 and the area's four BitConverter bytes to bytes 1 to 4,
        /// matching what Parse reads.
        /// </summary>
        protected override byte[] GetPayloadData()
        {
            int bufIndex = 0;
            byte[] payloadData = new byte[PayloadLength];
            payloadData.SetValue((byte)TypDebugPrio, bufIndex);
             ++bufIndex;

            BitConverter.GetBytes((uint)TypDebugArea).CopyTo(payloadData, bufIndex);

            return payloadData;
        }

        /// <summary>
        /// Enum values that Parse kept without a matching name print as numbers.
        /// </summary>
        public override string ToString()
        {
            return "Debug Prio: " + TypDebugPrio + " Area: " + TypDebugArea;
        }
    }
}
