using System;

namespace Interface_EnOcean.DataStructure
{
    /// <summary>
    /// One ESP3 serial packet: the sync byte 0x55, a header of data length (2 bytes, high byte
    /// first), optional length and packet type, a CRC8 over those four header bytes, then the data,
    /// the optional data and a CRC8 over both. Built from an ESP2 frame, the ESP2 fields are
    /// repacked as 10 data bytes (org, data bytes 3..0, id bytes 3..0, status).
    /// </summary>
    public class EnOceanPacketEsp3
    {
        public const byte SYNC_BYTE = 0x55;

        /// <summary>
        /// Sync byte, four header bytes and the header CRC8.
        /// </summary>
        public const int HEADER_LENGTH = 6;

        public const byte PACKET_TYPE_RADIO = 0x01;
        public const byte PACKET_TYPE_RESPONSE = 0x02;
        public const byte PACKET_TYPE_COMMON_COMMAND = 0x05;

        private byte packetType;
        private bool isTransmitTelegram;
        private byte[] rawDataBytes = new byte[0];
        private byte[] optionalDataBytes = new byte[0];

        public EnOceanPacketEsp3()
        {
        }

        /// <summary>
        /// Reads a whole ESP3 packet, or an ESP2 frame when the first byte is not the ESP3 sync
        /// byte.
        /// </summary>
        /// <exception cref="EnOceanException">Thrown when the packet is shorter than its header
        /// says or a checksum does not match.</exception>
        public EnOceanPacketEsp3(byte[] bytes)
        {
            if (bytes[0] != SYNC_BYTE)
            {
                EnOceanPacketEsp2 esp2 = new EnOceanPacketEsp2(bytes);
                if (esp2.IsReceiveRadioTelegram || esp2.IsTransmitRadioTelegram)
                {
                    this.packetType = PACKET_TYPE_RADIO;
                }
                else if (esp2.IsMessageTelegram)
                {
                    this.packetType = PACKET_TYPE_RESPONSE;
                }
                else if (esp2.IsCommandTelegram)
                {
                    this.packetType = PACKET_TYPE_COMMON_COMMAND;
                }
                this.isTransmitTelegram = esp2.IsTransmitRadioTelegram || esp2.IsCommandTelegram;
                // The org code is kept as read (5, 6 or 7 for RPS, 1BS and 4BS); the radio
                // telegram maps it to its RORG.
                this.rawDataBytes = new byte[]
                {
                    esp2.Org,
                    esp2.DataByte3, esp2.DataByte2, esp2.DataByte1, esp2.DataByte0,
                    esp2.IdByte3, esp2.IdByte2, esp2.IdByte1, esp2.IdByte0,
                    esp2.Status
                };
                return;
            }

            if (bytes.Length < HEADER_LENGTH)
            {
                throw new EnOceanException("ESP3 packet too short: " + bytes.Length + " bytes.");
            }
            int dataLength = (bytes[1] << 8) | bytes[2];
            int optionalLength = bytes[3];
            this.packetType = bytes[4];
            byte headerCrc = CalculateCrc8(bytes, 1, 4);
            if (bytes[5] != headerCrc)
            {
                throw new EnOceanException("Invalid header checksum! Read: " + bytes[5] + " - Calculated: " + headerCrc);
            }
            if (bytes.Length < HEADER_LENGTH + dataLength + optionalLength + 1)
            {
                throw new EnOceanException("ESP3 packet too short: " + bytes.Length + " bytes, header gives " + (HEADER_LENGTH + dataLength + optionalLength + 1) + ".");
            }
            this.rawDataBytes = new byte[dataLength];
            Array.Copy(bytes, HEADER_LENGTH, this.rawDataBytes, 0, dataLength);
            this.optionalDataBytes = new byte[optionalLength];
            Array.Copy(bytes, HEADER_LENGTH + dataLength, this.optionalDataBytes, 0, optionalLength);
            byte dataCrc = CalculateCrc8(bytes, HEADER_LENGTH, dataLength + optionalLength);
            if (bytes[HEADER_LENGTH + dataLength + optionalLength] != dataCrc)
            {
                throw new EnOceanException("Invalid data checksum! Read: " + bytes[HEADER_LENGTH + dataLength + optionalLength] + " - Calculated: " + dataCrc);
            }
        }

        /// <summary>
        /// Lets a packet be handed to a constructor that reads bytes: the packet is passed as its
        /// whole ESP3 frame.
        /// </summary>
        public static implicit operator byte[](EnOceanPacketEsp3 packet)
        {
            return packet.ToByteArray();
        }

        public byte PacketType
        {
            get { return this.packetType; }
            set { this.packetType = value; }
        }

        /// <summary>
        /// True for a packet this side sends; packets read from bytes are received ones.
        /// </summary>
        public bool IsTransmitTelegram
        {
            get { return this.isTransmitTelegram; }
            set { this.isTransmitTelegram = value; }
        }

        public byte[] RawDataBytes
        {
            get { return this.rawDataBytes; }
            set { this.rawDataBytes = value; }
        }

        public int RawDataLength
        {
            get { return this.rawDataBytes == null ? 0 : this.rawDataBytes.Length; }
        }

        public byte[] OptionalDataBytes
        {
            get { return this.optionalDataBytes; }
            set { this.optionalDataBytes = value; }
        }

        public bool IsReceiveRadioTelegram
        {
            get { return this.packetType == PACKET_TYPE_RADIO && !this.isTransmitTelegram; }
        }

        /// <summary>
        /// Setting makes this a radio packet, sent when true and received when false.
        /// </summary>
        public bool IsTransmitRadioTelegram
        {
            get { return this.packetType == PACKET_TYPE_RADIO && this.isTransmitTelegram; }
            set
            {
                this.packetType = PACKET_TYPE_RADIO;
                this.isTransmitTelegram = value;
            }
        }

        public bool IsMessageTelegram
        {
            get { return this.packetType == PACKET_TYPE_RESPONSE; }
        }

        public bool IsCommandTelegram
        {
            get { return this.packetType == PACKET_TYPE_COMMON_COMMAND; }
        }

        /// <summary>
        /// Data bytes 3..0 of the 10-byte layout (org, 4 data, 4 id, status); empty for other
        /// lengths. Setting needs exactly 4 bytes, anything else is ignored.
        /// </summary>
        public virtual byte[] DataBytes
        {
            get { return this.GetLayoutBytes(1); }
            set { this.SetLayoutBytes(1, value); }
        }

        /// <summary>
        /// Id bytes 3..0 of the 10-byte layout; empty for other lengths. Setting needs exactly 4
        /// bytes, anything else is ignored.
        /// </summary>
        public virtual byte[] IdBytes
        {
            get { return this.GetLayoutBytes(5); }
            set { this.SetLayoutBytes(5, value); }
        }

        public virtual string IdBytesAsString
        {
            get { return ConvertBytesToString(this.IdBytes, false); }
        }

        public string IdBytesAsStringWithSpace
        {
            get { return ConvertBytesToString(this.IdBytes, true); }
        }

        public string DataBytesAsString
        {
            get { return ConvertBytesToString(this.DataBytes, false); }
        }

        public string DataBytesAsStringWithSpace
        {
            get { return ConvertBytesToString(this.DataBytes, true); }
        }

        private byte[] GetLayoutBytes(int index)
        {
            if (this.RawDataLength != 10)
            {
                return new byte[0];
            }
            byte[] result = new byte[4];
            Array.Copy(this.rawDataBytes, index, result, 0, 4);
            return result;
        }

        private void SetLayoutBytes(int index, byte[] value)
        {
            if (this.RawDataLength == 10 && value != null && value.Length == 4)
            {
                Array.Copy(value, 0, this.rawDataBytes, index, 4);
            }
        }

        /// <summary>
        /// The whole ESP3 frame, both checksums computed.
        /// </summary>
        public byte[] ToByteArray()
        {
            byte[] data = this.rawDataBytes ?? new byte[0];
            byte[] optional = this.optionalDataBytes ?? new byte[0];
            byte[] bytes = new byte[HEADER_LENGTH + data.Length + optional.Length + 1];
            bytes[0] = SYNC_BYTE;
            bytes[1] = (byte)(data.Length >> 8);
            bytes[2] = (byte)data.Length;
            bytes[3] = (byte)optional.Length;
            bytes[4] = this.packetType;
            bytes[5] = CalculateCrc8(bytes, 1, 4);
            Array.Copy(data, 0, bytes, HEADER_LENGTH, data.Length);
            Array.Copy(optional, 0, bytes, HEADER_LENGTH + data.Length, optional.Length);
            bytes[bytes.Length - 1] = CalculateCrc8(bytes, HEADER_LENGTH, data.Length + optional.Length);
            return bytes;
        }

        /// <summary>
        /// The packet as an ESP2 frame (14 bytes) when isEsp2 is set, else as an ESP3 frame.
        /// </summary>
        public byte[] ToByteArray(bool isEsp2)
        {
            if (isEsp2)
            {
                // The ESP3 frame carries no direction, so a radio packet to send is marked here.
                EnOceanPacketEsp2 esp2 = new EnOceanPacketEsp2(this.ToByteArray());
                esp2.IsTransmitRadioTelegram = this.IsTransmitRadioTelegram;
                return esp2.ToByteArray();
            }
            return this.ToByteArray();
        }

        public override string ToString()
        {
            return "PacketType=" + this.packetType.ToString("X2") + ", Data=" + ConvertBytesToString(this.rawDataBytes, true);
        }

        /// <summary>
        /// The packet's text followed by its whole frame in hex.
        /// </summary>
        public virtual string ToAnalyzerString(bool isEsp2)
        {
            return this.ToString() + "\t" + (isEsp2 ? "ESP2=" : "ESP3=") + ConvertBytesToString(this.ToByteArray(isEsp2), false);
        }

        /// <summary>
        /// Whether the receiver must answer this packet with an acknowledge.
        /// </summary>
        public virtual bool NeedsToBeConfirmed()
        {
            return false;
        }

        /// <summary>
        /// CRC8 of ESP3 (polynomial 0x07, start value 0) over count bytes from offset.
        /// </summary>
        public static byte CalculateCrc8(byte[] bytes, int offset, int count)
        {
            byte crc = 0;
            for (int i = offset; i < offset + count; i++)
            {
                crc ^= bytes[i];
                for (int bit = 0; bit < 8; bit++)
                {
                    crc = (byte)((crc & 0x80) != 0 ? (crc << 1) ^ 0x07 : crc << 1);
                }
            }
            return crc;
        }

        /// <summary>
        /// Two hex digits per byte, e.g. "0181A2B3", or "01 81 A2 B3" with spaces.
        /// </summary>
        public static string ConvertBytesToString(byte[] bytes, bool withSpace)
        {
            if (bytes == null)
            {
                return string.Empty;
            }
            string[] parts = new string[bytes.Length];
            for (int i = 0; i < bytes.Length; i++)
            {
                parts[i] = bytes[i].ToString("X2");
            }
            return string.Join(withSpace ? " " : string.Empty, parts);
        }

        public static bool GetBit(byte value, int bit)
        {
            return ((value >> bit) & 1) == 1;
        }

        /// <summary>
        /// The four id bytes of an address written in hex, e.g. "0181A2B3" or "01 81 A2 B3".
        /// </summary>
        public static byte[] ConvertAddress(string address)
        {
            uint id = Convert.ToUInt32(address.Replace(" ", string.Empty), 16);
            return new byte[] { (byte)(id >> 24), (byte)(id >> 16), (byte)(id >> 8), (byte)id };
        }
    }
}
