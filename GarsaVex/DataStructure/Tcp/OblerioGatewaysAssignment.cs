using System;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Beschreibt Telegramm über die Zuordnung der Gateways (Nummer-IP).
    /// </summary>
    public class OblerioGatewaysAssignment : OblerioTcpData
    {
        /// <summary>
        /// Interne Variable, die angibt, ob das Telegramm schon geparsed wurde
        /// </summary>
        private bool _parsed = false;

        private byte _number;
        private byte _ip1;
        private byte _ip2;
        private byte _ip3;
        private byte _ip4;

        /// <summary>
        /// Payload: gateway number, then the four IP octets in the order they appear in text.
        /// </summary>
        protected override int PayloadLength => 5;

        public OblerioGatewaysAssignment(byte[] bytes)
            : base(bytes)
        {
        }
        /// <summary>
        /// Built for sending, so _parsed is set first and the getters never try to parse missing
        /// bytes.
        /// </summary>
        public OblerioGatewaysAssignment(byte number, byte ip1, byte ip2, byte ip3, byte ip4)
            : base(ETypTelegram.GatewaysAssignmentToOblerio)
        {
            _parsed = true;
            Number = number;
            Ip1 = ip1;
            Ip2 = ip2;
            Ip3 = ip3;
            Ip4 = ip4;
        }
        public OblerioGatewaysAssignment(byte number, string ip)
    : base(ETypTelegram.GatewaysAssignmentToOblerio)
        {
            _parsed = true;
            Number = number;
            // Sets the octets through the Ip setter.
            this.Ip = ip;
        }

        /// <summary>
        /// Ausführen der Parse-Methoden
        /// </summary>
        private void Parse()
        {
            base.EnsureParse();
            // A payload of the wrong length throws OblerioException.
            if (ParsedPayloadData.Length != this.PayloadLength) { throw new OblerioException("OblerioGatewaysAssignment ParsedPayloadData length should be " + (this.PayloadLength) + ", but is " + ParsedPayloadData.Length); }

            var pos = 0;

            Number = ParsedPayloadData[pos];
            pos++;
            Ip1 = ParsedPayloadData[pos];
            pos++;
            Ip2 = ParsedPayloadData[pos];
            pos++;
            Ip3 = ParsedPayloadData[pos];
            pos++;
            Ip4 = ParsedPayloadData[pos];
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
        /// Gibt die GatewayNummer des Telegramms zurück
        /// </summary>
        public byte Number { get { EnsureParse(); return _number; } set { _number = value; } }
        /// <summary>
        /// Ersten Teil der IP
        /// </summary>
        public byte Ip1 { get { EnsureParse(); return _ip1; } set { _ip1 = value; } }
        /// <summary>
        /// Zweiten Teil der IP
        /// </summary>
        public byte Ip2 { get { EnsureParse(); return _ip2; } set { _ip2 = value; } }
        /// <summary>
        /// Dritten Teil der IP
        /// </summary>
        public byte Ip3 { get { EnsureParse(); return _ip3; } set { _ip3 = value; } }
        /// <summary>
        /// Vierten Teil der IP
        /// </summary>
        public byte Ip4 { get { EnsureParse(); return _ip4; } set { _ip4 = value; } }

        public string Ip
        {
            get
            { return String.Format("{0}.{1}.{2}.{3}", Ip1, Ip2, Ip3, Ip4); }
            set
            {
              // Expects at least four dot-separated parts. Any part that does not parse as a byte
              // becomes 0, because TryParse zeroes its out value. This writes the backing fields
              // directly, without triggering parsing.
              var ipParts =  value.Split('.');
                Byte.TryParse(ipParts[0], out _ip1);
                Byte.TryParse(ipParts[1], out _ip2);
                Byte.TryParse(ipParts[2], out _ip3);
                Byte.TryParse(ipParts[3], out _ip4);
            }
        }

        protected override byte[] GetPayloadData()
        {
            var pos = 0;
            var data = new byte[PayloadLength];
            // The gateway number goes first, then the octets in text order.
            data.SetValue(this.Number, pos);
            pos++;
            data.SetValue(Ip1, pos);
            pos++;
            data.SetValue(Ip2, pos);
            pos++;
            data.SetValue(Ip3, pos);
            pos++;
            data.SetValue(Ip4, pos);
            return data;
        }

        public override string ToString()
        {
            return "Number: " + Number.ToString() + " IP: " + Ip;
        }
    }
}
