/*
 * Converts a device address between its dotted text form and a 64-bit packed number. The Parse
 * overloads fill both forms: text is split at dots and its parts are packed into fields, while a
 * number or 8 bytes is unpacked back into padded text. The card type in bits 57–52 decides which
 * layout the lower bits use. FindFirstBit, GetNumberFromAddress and SetNumberToAddress move values
 * into and out of each masked field. A 6-bit gateway number in the top bits is set or removed
 * separately, and equality and hashing compare only the number.
 */
using System;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Holds both forms of one address. _altavioAddress and _oblerioAddress are set together by
    /// Parse and stay null and 0 on a new instance until then.
    /// </summary>
    public class GalraTorAddress : IEquatable<GalraTorAddress>
    {
        private string _altavioAddress;
        private ulong _oblerioAddress;

        /// <summary>
        /// Gateway number: bits 63–58, six bits, values 0–63.
        /// </summary>
        private ulong bitMaskGatewayNumber = 0b11111100_00000000_00000000_00000000_00000000_00000000_00000000_00000000;

        /// <summary>
        /// Card type: bits 57–52, six bits, holding the ETypKarte code.
        /// </summary>
        private ulong bitMaskTypKarte =
            0b00000011_11110000_00000000_00000000_00000000_00000000_00000000_00000000;

        /// <summary>
        /// Card number (the parsed offset): bits 51–48, values 0–15, which matches the clamp to 15
        /// in ConvertToOblerioAddress.
        /// </summary>
        private ulong bitMaskTypKarteOffset =
            0b00000000_00001111_00000000_00000000_00000000_00000000_00000000_00000000;

        /// <summary>
        /// Default layout: bits 9–0 hold the running number (offset−1)·devicesPerCard + channel, up
        /// to 1023.
        /// </summary>
        private ulong bitMaskLocalOblerioAddress =
            0b00000000_00000000_00000000_00000000_00000000_00000000_00000011_11111111;

        /// <summary>
        /// Wire layout: the IO type takes bits 30–23 (8 bits, a full ETypaltaVioWireIO byte), the
        /// ASCII letter bits 22–16, the digits bits 15–6 (0–1023, clamped to 999 on input) and the
        /// sub address bits 5–0 (0–63).
        /// </summary>
        private ulong
            bitMaskWireTypIO = 0b00000000_00000000_00000000_00000000_01111111_10000000_00000000_00000000;

        private ulong bitMaskWireBasisAdrAscii =
            0b00000000_00000000_00000000_00000000_00000000_01111111_00000000_00000000;

        private ulong bitMaskWireBasisAdrDigit =
            0b00000000_00000000_00000000_00000000_00000000_00000000_11111111_11000000;

        private ulong
            bitMaskWireSubAdr = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_00111111;

        /// <summary>
        /// GARMEFEN layout: base address in bits 15–8, IO type in 7–4, sub address in 3–0.
        /// </summary>
        private ulong bitMaskGarmefenBasisAdr =
            0b00000000_00000000_00000000_00000000_00000000_00000000_11111111_00000000;

        private ulong
            bitMaskGarmefenTypIO = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_11110000;

        private ulong
            bitMaskGarmefenSubAdr = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_00001111;

        /// <summary>
        /// DALI layout: the IO type takes bits 11–6 and the address bits 5–0 (0–63).
        /// </summary>
        private ulong bitMaskDaliType = 0b00000000_00000000_00000000_00000000_00000000_00000000_00001111_11000000;

        private ulong
            bitMaskDaliAdr = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_00111111;

        /// <summary>
        /// MBus layout: the IO type takes bits 19–16, the base address bits 15–8 and the sub
        /// address bits 7–0.
        /// </summary>
        private ulong bitMaskMBusTypIO =
            0b00000000_00000000_00000000_00000000_00000000_00001111_00000000_00000000;

        private ulong bitMaskMBusBasisAdr =
            0b00000000_00000000_00000000_00000000_00000000_00000000_11111111_00000000;

        private ulong
            bitMaskMBusSubAdr = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_11111111;

        /// <summary>
        /// Weather-station layout: the type takes bits 9–6 (4 bits) and the subtype bits 5–0 (6
        /// bits).
        /// </summary>
        private ulong
            bitMaskWsType = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000011_11000000;

        private ulong
            bitMaskWsSubType = 0b00000000_00000000_00000000_00000000_00000000_00000000_00000000_00111111;


        /// <summary>
        /// Size of the address in byte form, as read by the byte[] overload of Parse and written by
        /// GetOblerioAddressBytes.
        /// </summary>
        public static int BytesLength = 8;

        /// <summary>
        /// Leaves both forms unset; call one of the Parse overloads before reading the address.
        /// </summary>
        public GalraTorAddress()
        {
        }

        /// <summary>
        /// A malformed string does not throw. ConvertToOblerioAddress then yields 0, and the text is
        /// kept exactly as given.
        /// </summary>
        public GalraTorAddress Parse(string altaVioAddress)
        {
            // Each Parse overload overwrites both forms and returns this, so calls can be chained,
            // as in WellFormAddress.
            if (string.IsNullOrWhiteSpace(altaVioAddress))
                throw new OblerioException(" altaVioAddress IsNullOrWhiteSpace ");
            _altavioAddress = altaVioAddress;
            _oblerioAddress = ConvertToOblerioAddress(altaVioAddress);
            return this;
        }

        public GalraTorAddress Parse(ulong oblerioAddress)
        {
            // A zero number is refused. SetGatewayNumberInOblerioAddress and RemoveGatewayNumber
            // reparse through here, so they also throw when their result is 0.
            if (oblerioAddress == 0)
                throw new OblerioException(" oblerioAddress == 0 ");
            _oblerioAddress = oblerioAddress;
            // The text is rebuilt from the number, so after this overload it is in the padded form
            // ConvertFromOblerioAddress produces, with numbers written like 02.
            _altavioAddress = ConvertFromOblerioAddress(oblerioAddress);
            return this;
        }

        /// <summary>
        /// Reads 8 bytes in the platform byte order used by BitConverter, the same order
        /// GetOblerioAddressBytes writes, so the two round-trip. Throws when fewer than 8 bytes remain
        /// after startIndex.
        /// </summary>
        public GalraTorAddress Parse(byte[] oblerioAddress, int startIndex = 0)
        {
            if (startIndex + 8 > oblerioAddress.Length)
                throw new OblerioException("startIndex + 8 > oblerioAddress.Length");
            return Parse(BitConverter.ToUInt64(oblerioAddress, startIndex));
        }

        public string GetAltaVioAddress()
        {
            return _altavioAddress;
        }

        public ulong GetOblerioAddress()
        {
            return _oblerioAddress;
        }

        public byte[] GetOblerioAddressBytes()
        {
            // BitConverter.GetBytes returns a new 8-byte array in machine byte order, which
            // matches BytesLength.
            return BitConverter.GetBytes(_oblerioAddress);
        }

        public GalraTorAddress SetGatewayNumberInOblerioAddress(uint gatewayNumber)
        {
            var tempAddress = _oblerioAddress;
            // SetNumberToAddress only ORs bits in, so an existing gateway number is merged with
            // the new one; call RemoveGatewayNumber first to replace it. Numbers above 63 lose
            // their high bits to the mask.
            SetNumberToAddress(ref tempAddress, bitMaskGatewayNumber, gatewayNumber);
            // Reparsing keeps the text in step with the number, and it throws if the result is 0,
            // for example on an unparsed instance with gateway 0.
            Parse(tempAddress);
            return this;
        }

        public uint GetGatewayNumber()
        {
            // Example: gateway 5 is stored as 5 << 58; masking and then shifting right by 58 gives
            // back 5.
            return GetNumberFromAddress(_oblerioAddress, bitMaskGatewayNumber);
        }

        public void RemoveGatewayNumber()
        {
            // Clears bits 63–58 and reparses, so equality and hashing then compare the address
            // without its gateway number.
            Parse(_oblerioAddress & ~bitMaskGatewayNumber);
        }

        public static string WellFormAddress(string address)
        {
            // Throws OblerioException on null or whitespace input, through Parse(string).
            return new GalraTorAddress().Parse(address).GetAltaVioAddress();
        }

        public override string ToString()
        {
            return string.Format(" HB({0}) OBLERIO({1}) GW NR({2})", _altavioAddress, _oblerioAddress,
                GetGatewayNumber());
        }

        /// <summary>
        /// Returns the index of the lowest set bit, which is the shift that aligns a field with bit
        /// 0; an empty mask gives 0. Shift binds tighter than &amp;, so each step tests bitMask
        /// &amp; (1UL &lt;&lt; index); for bitMaskTypKarte the result is 52.
        /// </summary>
        private int FindFirstBit(ulong bitMask)
        {
            for (var index = 0; index < 64; index++)
            {
                var bitArray = bitMask & 0b1UL << index;
                if (bitArray != 0)
                    return index;
            }

            return 0;
        }

        private uint GetNumberFromAddress(ulong address, ulong bitMask)
        {
            // Example: with card type 0x34 in bits 57–52, masking leaves 0x34 << 52 and the shift
            // by 52 returns 0x34. No mask is wider than 10 bits, so the cast to uint loses
            // nothing.
            address &= bitMask;

            return (uint) (address >> FindFirstBit(bitMask));
        }

        /// <summary>
        /// Shifts number into the field and ORs it in; bits beyond the field width are dropped by
        /// the mask. Bits already set in the field are not cleared, so the field must be 0
        /// beforehand for the stored value to equal number.
        /// </summary>
        private void SetNumberToAddress(ref ulong address, ulong bitMask, uint number)
        {
            ulong tempNumber = number;

            tempNumber <<= FindFirstBit(bitMask);
            tempNumber &= bitMask;

            address = address | tempNumber;
        }

        /// <summary>
        /// Splits the text at dots, and the first part selects the card type and with it the layout
        /// the other parts fill. Starting from 0 lets each field be set exactly once. Missing,
        /// non-numeric or too large parts fall back to the field's maximum, or to 1 in the default
        /// layout, and any exception gives 0.
        /// </summary>
        private ulong ConvertToOblerioAddress(string altaVioAddress)
        {
            try
            {
                ulong address = 0;
                var split = altaVioAddress.Split('.');
                // CardsHelper maps the prefix letter, and its result chooses the branch below.
                var typKarte = CardsHelper.ConvertPrefixLetterToETypKarte(split[0]);
                SetNumberToAddress(ref address, bitMaskTypKarte, (byte) typKarte);

                switch (typKarte)
                {
                    case ETypKarte.Dali647Karte:
                    {
                        uint offset;
                        // DALI text is card.type.offset.address, with the IO type taken from
                        // split[1]; an offset above 15 or one that cannot be read becomes 15.
                        if (split.Length < 3 || !uint.TryParse(split[2], out offset) || offset > 15)
                            offset = 15;

                        uint daliAdr;
                        if (split.Length < 4 || !uint.TryParse(split[3], out daliAdr) || daliAdr > 64)
                            daliAdr = 64;

                        SetNumberToAddress(ref address, bitMaskTypKarteOffset, offset);
                        SetNumberToAddress(ref address, bitMaskDaliType,
                            (byte) DaliHelper.ConvertPrefixLetterToETypDaliIo(split[1]));
                        SetNumberToAddress(ref address, bitMaskDaliAdr, daliAdr);
                    }
                        break;
                    case ETypKarte.SerialaltaVioWireKarte:
                    {
                        uint offset;
                        if (split.Length < 3 || !uint.TryParse(split[1], out offset) || offset > 15)
                            offset = 15;

                        // Wire text is card.offset.type.letter+digits.sub. With fewer than four
                        // parts, or an empty fourth part, split[3][0] throws and the catch returns
                        // 0. Example: a fourth part A123 stores 'A' (65) in bits 22–16 and 123 in
                        // bits 15–6.
                        var asciiAdr = split[3][0];

                        var digitString = split[3].Substring(1);
                        uint basisAdr;
                        if (split.Length < 4 || !uint.TryParse(digitString, out basisAdr) || basisAdr > 999)
                            basisAdr = 999;

                        uint subAdr;
                        if (split.Length < 5 || !uint.TryParse(split[4], out subAdr) || subAdr > 63)
                            subAdr = 63;

                        SetNumberToAddress(ref address, bitMaskTypKarteOffset, offset);
                        SetNumberToAddress(ref address, bitMaskWireTypIO,
                            (byte) altaVioWireHelper.ConvertPrefixLetterToETypaltaVioWireIo(split[2]));
                        SetNumberToAddress(ref address, bitMaskWireBasisAdrAscii, asciiAdr);
                        SetNumberToAddress(ref address, bitMaskWireBasisAdrDigit, basisAdr);
                        SetNumberToAddress(ref address, bitMaskWireSubAdr, subAdr);
                    }
                        break;
                    case ETypKarte.Serial652GarmefenKarte:
                    {
                        // GARMEFEN text is card.type.offset.base.sub, with base 0–255 and sub
                        // 0–15.
                        uint offset;
                        if (split.Length < 3 || !uint.TryParse(split[2], out offset) || offset > 15)
                            offset = 15;

                        uint basisAdr;
                        if (split.Length < 4 || !uint.TryParse(split[3], out basisAdr) || basisAdr > 255)
                            basisAdr = 255;

                        uint subAdr;
                        if (split.Length < 5 || !uint.TryParse(split[4], out subAdr) || subAdr > 15)
                            subAdr = 15;

                        SetNumberToAddress(ref address, bitMaskTypKarteOffset, offset);
                        SetNumberToAddress(ref address, bitMaskGarmefenBasisAdr, basisAdr);
                        SetNumberToAddress(ref address, bitMaskGarmefenTypIO,
                            (byte) GarmefenHelper.ConvertPrefixLetterToETypGarmefenIo(split[1]));
                        SetNumberToAddress(ref address, bitMaskGarmefenSubAdr, subAdr);
                    }
                        break;
                    // Same parts as GARMEFEN, but the sub address spans 0–255.
                    case ETypKarte.MBusKarte:
                    {
                        uint offset;
                        if (split.Length < 3 || !uint.TryParse(split[2], out offset) || offset > 15)
                            offset = 15;

                        uint basisAdr;
                        if (split.Length < 4 || !uint.TryParse(split[3], out basisAdr) || basisAdr > 255)
                            basisAdr = 255;

                        uint subAdr;
                        if (split.Length < 5 || !uint.TryParse(split[4], out subAdr) || subAdr > 255)
                            subAdr = 255;

                        SetNumberToAddress(ref address, bitMaskTypKarteOffset, offset);
                        SetNumberToAddress(ref address, bitMaskMBusBasisAdr, basisAdr);
                        SetNumberToAddress(ref address, bitMaskMBusTypIO,
                            (byte) MBusHelper.ConvertPrefixLetterToETypMBusIo(split[1]));
                        SetNumberToAddress(ref address, bitMaskMBusSubAdr, subAdr);
                    }
                        break;
                    case ETypKarte.SerialWetterStation:
                    {
                        // Weather-station text is card.type.offset.subtype, with both the type and
                        // the subtype given as prefix letters.
                        uint offset;
                        if (split.Length < 3 || !uint.TryParse(split[2], out offset) || offset > 15)
                            offset = 15;

                        SetNumberToAddress(ref address, bitMaskTypKarteOffset, offset);
                        SetNumberToAddress(ref address, bitMaskWsType,
                            (byte) WeatherStationHelper.ConvertPrefixLetterToETypeWs(split[1]));
                        SetNumberToAddress(ref address, bitMaskWsSubType,
                            (byte) WeatherStationHelper.ConvertPrefixLetterToESubTypeWs(split[3]));
                    }
                        break;
                    default:
                    {
                        // Other cards use card.number.channel, each defaulting to 1. Example: if
                        // GetNumberOfDevices gives 8, number 3 and channel 5 store (3−1)·8+5 = 21.
                        int offset;
                        if (split.Length < 2 || !int.TryParse(split[1], out offset))
                            offset = 1;

                        int internWNumber;
                        if (split.Length < 3 || !int.TryParse(split[2], out internWNumber))
                            internWNumber = 1;

                        var devicesPerCard = CardsHelper.GetNumberOfDevices(typKarte);
                        SetNumberToAddress(ref address, bitMaskLocalOblerioAddress,
                            (uint) ((offset - 1) * devicesPerCard + internWNumber));
                    }
                        break;
                }

                return address;
            }
            catch (Exception)
            {
                return 0;
            }
        }

        /// <summary>
        /// Inverse of ConvertToOblerioAddress, ignoring the gateway bits. Numbers print with at least
        /// two digits.
        /// </summary>
        private string ConvertFromOblerioAddress(ulong oblerioAddress)
        {
            uint cardType =0, basisAdr =0, subAdr;

            var typKarte = GetETypKarte(oblerioAddress);
            // A card type that is unknown or not defined gives an empty string, which Parse(ulong)
            // stores as the text.
            if (typKarte == ETypKarte.Unbekannt) return "";

            switch (typKarte)
            {
                case ETypKarte.Dali647Karte:
                    cardType = (byte) GetNumberFromAddress(oblerioAddress, bitMaskTypKarteOffset);
                    basisAdr = (byte) GetNumberFromAddress(oblerioAddress, bitMaskDaliAdr);
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           DaliHelper.ConvertETypDaliIoToPrefixLetter(GetETypDaliIo(oblerioAddress)) + "." +
                           cardType.ToString("00") + "." + basisAdr.ToString("00");
                case ETypKarte.SerialaltaVioWireKarte:
                    cardType = (byte) GetNumberFromAddress(oblerioAddress, bitMaskTypKarteOffset);
                    var ascii = (char) GetNumberFromAddress(oblerioAddress, bitMaskWireBasisAdrAscii);
                    // Only printable ASCII 33–126 is kept; a space, a control code or 127 prints
                    // as '!'.
                    if (ascii <= ' ' || ascii >= 127)
                    {
                        ascii = '!';
                    }

                    // The digits print with three places, 7 as 007, so letter and digits form one
                    // part such as A007.
                    var digits = GetNumberFromAddress(oblerioAddress, bitMaskWireBasisAdrDigit);
                    subAdr = (byte)GetNumberFromAddress(oblerioAddress, bitMaskWireSubAdr);
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           cardType.ToString("00") +"." +
                           altaVioWireHelper.ConvertETypaltaVioWireIoToPrefixLetter(GetETypaltaVioWireIo(oblerioAddress))+ "."+
                           ascii + digits.ToString("000") + "."+
                           subAdr.ToString("00");
                case ETypKarte.Serial652GarmefenKarte:
                    cardType = (byte)GetNumberFromAddress(oblerioAddress, bitMaskTypKarteOffset);
                    basisAdr = (byte) GetNumberFromAddress(oblerioAddress, bitMaskGarmefenBasisAdr);
                    subAdr = (byte) GetNumberFromAddress(oblerioAddress, bitMaskGarmefenSubAdr);
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           GarmefenHelper.ConvertETypGarmefenIoToPrefixLetter(GetETypGarmefenIo(oblerioAddress)) + "." +
                           cardType.ToString("00") + "." + basisAdr.ToString("00") + "." + subAdr.ToString("00");
                case ETypKarte.MBusKarte:
                    cardType = (byte)GetNumberFromAddress(oblerioAddress, bitMaskTypKarteOffset);
                    basisAdr = (byte) GetNumberFromAddress(oblerioAddress, bitMaskMBusBasisAdr);
                    subAdr = (byte) GetNumberFromAddress(oblerioAddress, bitMaskMBusSubAdr);
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           MBusHelper.ConvertETypMBusIoToPrefixLetter(GetETypMBusIo(oblerioAddress)) + "." +
                           cardType.ToString("00") + "." + basisAdr.ToString("00") + "." + subAdr.ToString("00");
                case ETypKarte.SerialWetterStation:
                    cardType = (byte) GetNumberFromAddress(oblerioAddress, bitMaskTypKarteOffset);
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           WeatherStationHelper.ConvertETypeWsToPrefixLetter(GetETypeWs(oblerioAddress)) + "." +
                           cardType.ToString("00") + "." +
                           WeatherStationHelper.ConvertESubTypeWsToPrefixLetter(GetESubTypeWs(oblerioAddress));
                default:
                    var devicesPerCard = CardsHelper.GetNumberOfDevices(typKarte);
                    var adr = GetNumberFromAddress(oblerioAddress, bitMaskLocalOblerioAddress);
                    // Inverse of the default layout: with 8 devices per card, 21 gives card
                    // (20/8)+1 = 3 and channel (20%8)+1 = 5, printed as 03.05.
                    cardType = (uint) ((adr - 1) / devicesPerCard + 1);
                    basisAdr = (uint) ((adr - 1) % devicesPerCard) + 1;
                    return CardsHelper.ConvertETypKarteToPrefixLetter(typKarte) + "." +
                           cardType.ToString("00") + "." + basisAdr.ToString("00");
            }
        }

        private ETypKarte GetETypKarte(ulong oblerioAddress)
        {
            try
            {
                // Codes that ETypKarte does not define map to Unbekannt, so
                // ConvertFromOblerioAddress returns an empty string for them.
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskTypKarte);

                var result = ETypKarte.Unbekannt;
                // The byte cast matters: Enum.IsDefined throws when the value's type differs from
                // the enum's underlying type, and the catch would then turn every code into
                // Unbekannt. The decoders below follow the same pattern.
                if (Enum.IsDefined(typeof(ETypKarte), typ))
                    result = (ETypKarte) typ;

                return result;
            }
            catch
            {
                return ETypKarte.Unbekannt;
            }
        }

        /// <summary>
        /// For the DALI field a 0 value is defined as Unbekannt, so an empty field decodes without
        /// the fallback.
        /// </summary>
        private ETypDaliIO GetETypDaliIo(ulong oblerioAddress)
        {
            try
            {
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskDaliType);

                var result = ETypDaliIO.Unbekannt;
                if (Enum.IsDefined(typeof(ETypDaliIO), typ))
                    result = (ETypDaliIO) typ;

                return result;
            }
            catch
            {
                return ETypDaliIO.Unbekannt;
            }
        }

        private ETypaltaVioWireIO GetETypaltaVioWireIo(ulong oblerioAddress)
        {
            try
            {
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskWireTypIO);

                var result = ETypaltaVioWireIO.Unbekannt;
                if (Enum.IsDefined(typeof(ETypaltaVioWireIO), typ))
                    result = (ETypaltaVioWireIO) typ;

                return result;
            }
            catch
            {
                return ETypaltaVioWireIO.Unbekannt;
            }
        }

        private ETypGarmefenIO GetETypGarmefenIo(ulong oblerioAddress)
        {
            try
            {
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskGarmefenTypIO);

                var result = ETypGarmefenIO.Unbekannt;
                if (Enum.IsDefined(typeof(ETypGarmefenIO), typ))
                    result = (ETypGarmefenIO) typ;

                return result;
            }
            catch
            {
                return ETypGarmefenIO.Unbekannt;
            }
        }

        private ETypMBusIO GetETypMBusIo(ulong oblerioAddress)
        {
            try
            {
                // The MBus IO field is 4 bits wide, so Unbekannt 0b1111 is also its all-ones
                // value.
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskMBusTypIO);

                var result = ETypMBusIO.Unbekannt;
                if (Enum.IsDefined(typeof(ETypMBusIO), typ))
                    result = (ETypMBusIO) typ;

                return result;
            }
            catch
            {
                return ETypMBusIO.Unbekannt;
            }
        }

        private ETypeWs GetETypeWs(ulong oblerioAddress)
        {
            try
            {
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskWsType);

                var result = ETypeWs.Unknown;
                if (Enum.IsDefined(typeof(ETypeWs), typ))
                    result = (ETypeWs) typ;

                return result;
            }
            catch
            {
                return ETypeWs.Unknown;
            }
        }

        private ESubTypeWs GetESubTypeWs(ulong oblerioAddress)
        {
            try
            {
                byte typ = (byte) GetNumberFromAddress(oblerioAddress, bitMaskWsSubType);

                var result = ESubTypeWs.Unknown;
                if (Enum.IsDefined(typeof(ESubTypeWs), typ))
                    result = (ESubTypeWs) typ;

                return result;
            }
            catch
            {
                return ESubTypeWs.Unknown;
            }
        }


        #region IEquatable overrides

        /// <summary>
        /// Equality uses only the number, gateway bits included; the text is not compared, so two
        /// strings written differently that encode the same number give equal addresses.
        /// </summary>
        public bool Equals(GalraTorAddress other)
        {
            // The cast to object avoids calling the overloaded == and recursing into it.
            return (object) other != null && GetOblerioAddress() == other.GetOblerioAddress();
        }

        public override bool Equals(object other)
        {
            var otherAddress = other as GalraTorAddress;
            if ((object) otherAddress != null) return Equals(otherAddress);
            return false;
        }

        public static bool operator ==(GalraTorAddress x, GalraTorAddress y)
        {
            // ReferenceEquals covers both the same instance and two nulls before any member is
            // touched.
            if (ReferenceEquals(x, y))
                return true;

            if ((object) x == null || (object) y == null)
                return false;

            return x.Equals(y);
        }

        public static bool operator !=(GalraTorAddress x, GalraTorAddress y)
        {
            if (ReferenceEquals(x, y))
                return false;
            if ((object) x == null || (object) y == null)
                return true;

            return !x.Equals(y);
        }

        /// <summary>
        /// The hash follows the number, in line with Equals. A later Parse changes it, so an
        /// instance must not be reparsed while it is a key in a hash-based collection.
        /// </summary>
        public override int GetHashCode()
        {
            return _oblerioAddress.GetHashCode();
        }
        #endregion IEquatable overrides
    }
}
