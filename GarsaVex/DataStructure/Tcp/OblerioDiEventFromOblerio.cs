/*
 * Carries a digital-input event telegram made of a gateway address followed by one action byte. A
 * received buffer is decoded lazily on the first getter call, through the base header check and
 * then the exact-size check in Parse. An object built from an address and an action is already
 * marked parsed and is only serialized through GetPayloadData.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Digital-input event reported by the gateway: address plus one action byte.
    /// </summary>
    public class OblerioDiEventFromOblerio : OblerioTcpData, IGalraTorAddress
    {
        private bool _parsed;
        private GalraTorAddress _address;
        private EAktionDi _aktion;

        protected override int PayloadLength
        {
                        get
            {
                return GalraTorAddress.BytesLength + 1;
            }
        }

        /// <summary>
        /// Keeps the raw bytes, and decoding waits until Address or Aktion is first read.
        /// </summary>
        public OblerioDiEventFromOblerio(byte[] bytes)
        : base(bytes)
        {
        }

        public OblerioDiEventFromOblerio(GalraTorAddress address, EAktionDi aktion)
            : base(ETypTelegram.DiEventFromOblerio)
        {
            // Keeps getters from reaching Parse, where ParsedPayloadData would be null.
            _parsed = true;
            Address = address;
            Aktion = aktion;
        }

        private void Parse()
        {
            base.EnsureParse();

            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("DiEventFromOblerio ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            Address = new GalraTorAddress();
            // The Address getter used here returns the new object without reparsing, because
            // _parsed is already set.
            Address.Parse(ParsedPayloadData, 0);

            int bufIndex = GalraTorAddress.BytesLength;

            // An unknown action byte is read as Unbekannt rather than failing.
            EAktionDi aktion = EAktionDi.Unbekannt;
            byte raw = ParsedPayloadData[bufIndex];
            if (Enum.IsDefined(typeof(EAktionDi), raw))
                aktion = (EAktionDi)raw;
            Aktion = aktion;
        }

        private void EnsureParse()
        {
            if (!_parsed)
            {
                // The flag is set before Parse, so the getters called inside Parse do not recurse
                // into it.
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

        public EAktionDi Aktion
        {
            get
            {
                EnsureParse();
                return _aktion;
            }
            set
            {
                _aktion = value;
            }
        }

        protected override byte[] GetPayloadData()
        {
            int bufIndex = GalraTorAddress.BytesLength;
            byte[] payloadData = new byte[PayloadLength];
            Address.GetOblerioAddressBytes().CopyTo(payloadData, 0);
            // The enum value is narrowed to one byte, and an action that was read as Unbekannt is
            // sent as Unbekannt, not as the received byte.
            payloadData.SetValue((byte)Aktion, bufIndex);
            return payloadData;
        }

        public override string ToString()
        {
            return "DI event: " + Address?.ToString() + " -> " + Aktion.ToString();
        }
    }
}
