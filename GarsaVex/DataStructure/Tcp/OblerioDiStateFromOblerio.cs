/*
 * Carries a digital-input state telegram of one gateway address and one state byte, sent with the
 * DiStateFromToOblerio type. Received bytes are decoded lazily: the first getter runs the base
 * header check, requires a payload of exactly the address length plus one, and then sets Address
 * and State. Built objects skip decoding and are only serialized.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Digital-input state reported by the gateway: address plus one state byte.
    /// </summary>
    public class OblerioDiStateFromOblerio : OblerioTcpData, IGalraTorAddress
    {
        private bool _parsed;
        private GalraTorAddress _address;
        private bool _state;

        protected override int PayloadLength
        {
            get
            {
                return GalraTorAddress.BytesLength + 1;
            }
        }

        /// <summary>
        /// Nothing is validated here, so a malformed buffer throws on the first property read.
        /// </summary>
        public OblerioDiStateFromOblerio(byte[] bytes) : base(bytes)
        {
        }

        public OblerioDiStateFromOblerio(GalraTorAddress address, bool state)
            : base(ETypTelegram.DiStateFromToOblerio)
        {
            // Built objects have no ParsedPayloadData, so this flag keeps getters from trying to
            // decode.
            _parsed = true;
            Address = address;
            State = state;
        }

        private void Parse()
        {
            base.EnsureParse();

            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("DiStateFromOblerio ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            Address = new GalraTorAddress();
            Address.Parse(ParsedPayloadData, 0);

            int bufIndex = GalraTorAddress.BytesLength;

            // Any nonzero byte counts as true; when writing, only 0 or 1 is sent.
            State = ParsedPayloadData[bufIndex] > 0;
        }

        private void EnsureParse()
        {
            // Because the flag is set before Parse, the Address getter inside Parse returns at
            // once, and a parse that failed is not repeated.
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

        public bool State
        {
            get
            {
                EnsureParse();
                return _state;
            }
            set
            {
                _state = value;
            }
        }

        protected override byte[] GetPayloadData()
        {
            int bufIndex = GalraTorAddress.BytesLength;
            byte[] payloadData = new byte[PayloadLength];
            Address.GetOblerioAddressBytes().CopyTo(payloadData, 0);
            // Reading State here decodes a received object first, so serializing a received
            // telegram that was never read still sends its decoded state.
            payloadData.SetValue((byte)(State ? 1 : 0), bufIndex);
            return payloadData;
        }

        public override string ToString()
        {
            return "DI State: " + Address?.ToString() + " -> " + State.ToString();
        }
    }
}
