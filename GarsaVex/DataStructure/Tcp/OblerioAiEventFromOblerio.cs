using System;
using System.Collections.Generic;


namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Event von Oblerio wegen geändertem AnalogIn-Wert
    /// </summary>
    public class OblerioAiEventFromOblerio : OblerioTcpData, IGalraTorAddress
    {
        /// <summary>
        /// Interne Variable, die angibt, ob das Telegramm schon geparsed wurde
        /// </summary>
        private bool _parsed = false;

        private GalraTorAddress _address;
        private byte _eventData1;
        private byte _eventData2;
        private byte _eventData3;
        private byte _eventData4;

        /// <summary>
        /// Payload layout: address bytes, then four float bytes, with no function byte unlike
        /// OblerioActorEvent.
        /// </summary>
        protected override int PayloadLength => GalraTorAddress.BytesLength + 4;

        public OblerioAiEventFromOblerio(byte[] bytes)
            : base(bytes)
        {
        }
        /// <summary>
        /// Built for sending, so _parsed is set first and the getters never try to parse missing
        /// bytes.
        /// </summary>
        public OblerioAiEventFromOblerio(GalraTorAddress address, float eventData)
            : base(ETypTelegram.AiEventFromOblerio)
        {
            _parsed = true;
            Address = address;
            EventData = BitConverter.GetBytes(eventData);
        }

        /// <summary>
        /// Ausführen der Parse-Methoden
        /// </summary>
        private void Parse()
        {
            base.EnsureParse();
            // A payload of the wrong length throws OblerioException.
            if (ParsedPayloadData.Length != this.PayloadLength) { throw new OblerioException("AiEvent ParsedPayloadData length should be " + (this.PayloadLength) + ", but is " + ParsedPayloadData.Length); }
            // This does not recurse, because _parsed is already true when Parse runs.
            Address = new GalraTorAddress();
            Address.Parse(ParsedPayloadData, 0);
            var pos = GalraTorAddress.BytesLength;

            EventData1 = ParsedPayloadData[pos];
            pos++;
            EventData2 = ParsedPayloadData[pos];
            pos++;
            EventData3 = ParsedPayloadData[pos];
            pos++;
            EventData4 = ParsedPayloadData[pos];
        }

        /// <summary>
        /// Stellt sicher, das vor Benutzung des Objekts die Daten geparsed wurden
        /// </summary>
        private void EnsureParse()
        {
            // Parsing is lazy and runs at most once, even if it throws.
            if (!_parsed) { _parsed = true; Parse(); }
        }

        /* *********** NUTZDATEN  ************ */

        /// <summary>
        /// DataHighByte + DataLowByte + Unit = DBD-Adresse
        /// </summary>
        public GalraTorAddress Address { get { EnsureParse(); return _address; } set { _address = value; } }
        /// <summary>
        /// Parameter Byte 0.
        /// </summary>
        public byte EventData1 { get { EnsureParse(); return _eventData1; } set { _eventData1 = value; } }
        /// <summary>
        /// Parameter Byte 1.
        /// </summary>
        public byte EventData2 { get { EnsureParse(); return _eventData2; } set { _eventData2 = value; } }
        /// <summary>
        /// Parameter Byte 2.
        /// </summary>
        public byte EventData3 { get { EnsureParse(); return _eventData3; } set { _eventData3 = value; } }
        /// <summary>
        /// Parameter Byte 3.
        /// </summary>
        public byte EventData4 { get { EnsureParse(); return _eventData4; } set { _eventData4 = value; } }

        /// <summary>
        /// The setter needs at least four elements.
        /// </summary>
        public byte[] EventData { get { return new[] { EventData1, EventData2, EventData3, EventData4 }; } set { EventData1 = value[0]; EventData2 = value[1]; EventData3 = value[2]; EventData4 = value[3]; } }

        public float Value
        {
            get {
                var newValue = this.EventData;
                // Rounded to two decimals using the default to-even midpoint rule: 21.456 gives
                // 21.46. The raw bytes keep the full value, but ToString shows the rounded one.
                var v = (float)Math.Round(BitConverter.ToSingle(newValue, 0),2);
                return v;
            }
        }
        protected override byte[] GetPayloadData()
        {
            var pos = GalraTorAddress.BytesLength;
            var data = new byte[PayloadLength];
            Address.GetOblerioAddressBytes().CopyTo(data, 0);
            data.SetValue(EventData1, pos);
            pos++;
            data.SetValue(EventData2, pos);
            pos++;
            data.SetValue(EventData3, pos);
            pos++;
            data.SetValue(EventData4, pos);
            return data;
        }

        public override string ToString()
        {
            return "AI event: " + Address?.ToString() + " -> "  + Value.ToString();
        }
    }
}
