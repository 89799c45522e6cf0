using System;
using System.Collections.Generic;
using System.Linq;

namespace Interface_EnOcean.DataStructure
{
    /// <summary>Radio packet that can be send and received by an RF out module.</summary>
    public class EnOceanRadioTelegram : EnOceanPacketEsp3
    {
        /// <summary>RORG to be used when the telegram is a PTM sensor.</summary>
        public const byte RORG_RPS = 0xF6;

        /// <summary>RORG to be used when the telegram is an STM sensor with 1 byte of data.</summary>
        public const byte RORG_1BS = 0xD5;

        /// <summary>RORG to be used when the telegram is an STM sensor with 4 bytes of data.</summary>
        public const byte RORG_4BS = 0xA5;

        /// <summary>RORG to be used when the telegram is an VLD sensor.</summary>
        public const byte RORG_VLD = 0xD2;

        /// <summary>RORG to be used when the telegram is an UTE sensor.</summary>
        public const byte RORG_UTE = 0xD4;

        /// <summary>RORG to be used when the telegram is an ADT sensor.</summary>
        public const byte RORG_ADT = 0xA6;

        /// <summary>Constructor.</summary>
        protected EnOceanRadioTelegram()
        {
            // Optional data layout: index 0 is the sub-telegram count, 1 to 4 the destination ID,
            // 5 the signal strength and 6 the security level. The properties below index into this
            // 7-byte array directly.
            this.OptionalDataBytes = new byte[7];
            this.SubTelNum = 3;
            // All four bytes set to 0xFF is the broadcast destination used by default for packets
            // built here.
            this.DestinationId = new byte[] { 0xFF, 0xFF, 0xFF, 0xFF };
            this.SignalStrength = 0xFF;
            this.SecurityLevel = 0x00;
        }

        /// <summary>Constructor.</summary>
        /// <param name="bytes">Bytes from a receive or send radio message.</param>
        /// <exception cref="EnOceanException">Thrown when the packet type is not a radio telegram.</exception>
        public EnOceanRadioTelegram(Byte[] bytes) : base(bytes)
        {
            // Only packet type 0x01 is accepted, so the raw data layout assumed by the properties
            // below holds for every instance built from bytes.
            if (this.PacketType != 0x01)
            {
                throw new EnOceanException("Invalid Radio Telegram. Packet Type is not " + (byte)0x01 + " but ");
            }

            // The codes 0x05, 0x06 and 0x07 are mapped to the RPS, 1BS and 4BS RORG values. The
            // checks run in sequence, but each target value is none of the later codes, so at most
            // one mapping applies.
            byte rorg = this.RawDataBytes[0];
            if (rorg == 0x05)
            {
                rorg = EnOceanRadioTelegram.RORG_RPS;
            }

            if (rorg == 0x06)
            {
                rorg = EnOceanRadioTelegram.RORG_1BS;
            }

            if (rorg == 0x07)
            {
                rorg = EnOceanRadioTelegram.RORG_4BS;
            }

            // This writes the mapped RORG back into raw byte 0, so the packet's own bytes change,
            // and later serialization emits the mapped value.
            this.Rorg = rorg;
        }

        /// <summary>Length of the User Data.</summary>
        public Int32 UserDataLength
        {
            // Raw data layout: one RORG byte, then the user data, then four ID bytes, then one
            // status byte. That is 6 bytes of overhead. For example, a 10-byte 4BS packet has 4
            // user data bytes, the ID at indexes 5 to 8 and the status at index 9.
            get { return this.RawDataBytes.Length - 6; }
        }

        /// <summary>RORG to be used when the telegram is not known.</summary>
        public byte Rorg
        {
            get
            {
                return this.RawDataBytes[0];
            }
            set
            {
                this.RawDataBytes[0] = value;
            }
        }

        /// <summary>Returns the RORG as a string.</summary>
        public String RorgAsString
        {
            get
            {
                // Reads byte 0 directly. Any value without a known name is shown as two hex
                // digits.
                switch (this.RawDataBytes[0])
                {
                    case RORG_1BS:
                        return "1BS";
                    case RORG_4BS:
                        return "4BS";
                    case RORG_ADT:
                        return "ADT";
                    case RORG_UTE:
                        return "UTE";
                    case RORG_VLD:
                        return "VLD";
                    case RORG_RPS:
                        return "RPS";
                    default:
                        return this.RawDataBytes[0].ToString("X2");
                }
            }
        }

        /// <summary>Data Byte 3. First data byte.</summary>
        public byte DataByte3
        {
            get
            {
                // This has no length guard, unlike the next three bytes. It assumes at least one
                // user data byte, which holds for 1BS and 4BS packets.
                return this.RawDataBytes[1];
            }
            set
            {
                this.RawDataBytes[1] = value;
            }
        }
        /// <summary>Data Byte 2. Second data byte.</summary>
        public byte DataByte2
        {
            get
            {
                // Bytes beyond the actual user data read as 0, and writes to them are silently
                // ignored. This lets 4BS-style accessors run on shorter packets without throwing.
                if (this.UserDataLength < 2)
                {
                    return (byte)0;
                }
                return this.RawDataBytes[2];
            }
            set
            {
                if (this.UserDataLength >= 2)
                {
                    this.RawDataBytes[2] = value;
                }
            }
        }
        /// <summary>Data Byte 1. Third data byte.</summary>
        public byte DataByte1
        {
            get
            {
                if (this.UserDataLength < 3)
                {
                    return (byte)0;
                }
                return this.RawDataBytes[3];
            }
            set
            {
                if (this.UserDataLength >= 3)
                {
                    this.RawDataBytes[3] = value;
                }
            }
        }

        /// <summary>Data Byte 0. Fourth data byte.</summary>
        public byte DataByte0
        {
            get
            {
                if (this.UserDataLength < 4)
                {
                    return (byte)0;
                }
                return this.RawDataBytes[4];
            }
            set
            {
                if (this.UserDataLength >= 4)
                {
                    this.RawDataBytes[4] = value;
                }
            }
        }

        /// <summary>User Data Bytes. As many bytes as the length of the radio packet - 6.</summary>
        public override Byte[] DataBytes
        {
            get
            {
                List<byte> list = new List<byte>();
                // User data occupies raw indexes 1 through UserDataLength. The result is a fresh
                // copy, so editing it does not change the packet.
                for (int i = 1; i < this.UserDataLength + 1; i++)
                {
                    list.Add(this.RawDataBytes[i]);
                }
                return list.ToArray();
            }
            set
            {
                // The packet length is fixed by the received bytes. An array of a different
                // length, or null, is ignored rather than resizing the packet.
                if (value == null || value.Length != this.UserDataLength)
                {
                    return;
                }
                for (int i = 0; i < this.UserDataLength; i++)
                {
                    this.RawDataBytes[i + 1] = value[i];
                }
            }
        }

        /// <summary>ID Byte 3. First ID byte.</summary>
        public byte IdByte3
        {
            get
            {
                // The ID position moves with the user data length, so these four accessors stay
                // correct for every RORG.
                return this.RawDataBytes[this.UserDataLength + 1];
            }
            set
            {
                this.RawDataBytes[this.UserDataLength + 1] = value;
            }
        }
        /// <summary>ID Byte 2. Second ID byte.</summary>
        public byte IdByte2
        {
            get
            {
                return this.RawDataBytes[this.UserDataLength + 2];
            }
            set
            {
                this.RawDataBytes[this.UserDataLength + 2] = value;
            }
        }
        /// <summary>ID Byte 1. Third ID byte.</summary>
        public byte IdByte1
        {
            get
            {
                return this.RawDataBytes[this.UserDataLength + 3];
            }
            set
            {
                this.RawDataBytes[this.UserDataLength + 3] = value;
            }
        }
        /// <summary>ID Byte 0. Fourth ID byte.</summary>
        public byte IdByte0
        {
            get
            {
                return this.RawDataBytes[this.UserDataLength + 4];
            }
            set
            {
                this.RawDataBytes[this.UserDataLength + 4] = value;
            }
        }

        /// <summary>Status of the destination node. A status of 0x80 corresponds to a button pressed and a teach-in telegram.</summary>
        public byte Status
        {
            get
            {
                // Status is always the last raw byte, whatever the data length.
                return this.RawDataBytes[this.RawDataBytes.Length - 1];
            }
            set
            {
                this.RawDataBytes[this.RawDataBytes.Length - 1] = value;
            }
        }

        /// <summary>Number of sub-telegrams. Filled by a gateway. For telegrams being sent by a gateway, this should be set to 3.</summary>
        public byte SubTelNum
        {
            get
            {
                return this.OptionalDataBytes[0];
            }
            set
            {
                this.OptionalDataBytes[0] = value;
            }
        }
        /// <summary>Destination ID by which a receiver has been determined. This ID is the ID of a receive node or a broadcast ID.</summary>
        public Byte[] DestinationId
        {
            get
            {
                // Returns a new array on each call, so changing it does not change the packet.
                // Assign the property to update the destination.
                return new byte[] { this.OptionalDataBytes[1], this.OptionalDataBytes[2], this.OptionalDataBytes[3], this.OptionalDataBytes[4] };
            }
            set
            {
                // Only exactly four bytes are accepted. Anything else leaves the destination
                // unchanged.
                if (value == null || value.Length != 4)
                {
                    return;
                }
                this.OptionalDataBytes[1] = value[0];
                this.OptionalDataBytes[2] = value[1];
                this.OptionalDataBytes[3] = value[2];
                this.OptionalDataBytes[4] = value[3];
            }
        }
        /// <summary>RSSI in dBm. This is an artificial value added by the receiving gateway, not by the node.<br />RSSI = -dBm, e.g. 0x2D corresponds to - 45 dBm. This is not known by a receive module, so default is 0xFF.</summary>
        public byte SignalStrength
        {
            get
            {
                return this.OptionalDataBytes[5];
            }
            set
            {
                this.OptionalDataBytes[5] = value;
            }
        }
        /// <summary>Shows whether the telegram has been decrypted correctly or not. This is an artificial value added by the receiving gateway, not by the node. Unknown is 0xFF, not able to be processed is 0x00, able to be processed is 0x01. This is not known by a receive module, so default is 0x00.</summary>
        public byte SecurityLevel
        {
            get
            {
                return this.OptionalDataBytes[6];
            }
            set
            {
                this.OptionalDataBytes[6] = value;
            }
        }

        /// <summary>ID Bytes of the radio packet.</summary>
        public sealed override Byte[] IdBytes
        {
            get
            {
                // The order is most significant byte first (IdByte3 down to IdByte0), which
                // matches the byte order on the wire.
                return new byte[] { this.IdByte3, this.IdByte2, this.IdByte1, this.IdByte0 };
            }
            set
            {
                // Null or a wrong length is ignored, so the ID keeps its previous value.
                if (value == null || value.Length != 4)
                {
                    return;
                }
                this.IdByte3 = value[0];
                this.IdByte2 = value[1];
                this.IdByte1 = value[2];
                this.IdByte0 = value[3];
            }
        }

        /// <summary>Returns the ID Bytes formatted as a string, without spaces.</summary>
        public override String IdBytesAsString
        {
            get { return EnOceanPacketEsp3.ConvertBytesToString(this.IdBytes, false); }
        }

        /// <summary>Is this a PTM sensor?</summary>
        public Boolean IsPtmSensor
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_RPS); }
            set
            {
                // Setting false does nothing. The RORG can only be switched to another type by
                // setting that type's flag or Rorg. The same rule applies to the flags below.
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_RPS;
                }
            }
        }
        /// <summary>Is this an STM sensor where the Data field is 1 byte?</summary>
        public Boolean IsStm1ByteSensor
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_1BS); }
            set
            {
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_1BS;
                }
            }
        }
        /// <summary>Is this an STM sensor where the Data field is 4 bytes?</summary>
        public Boolean IsStm4ByteSensor
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_4BS); }
            set
            {
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_4BS;
                }
            }
        }
        /// <summary>Is this an VLD telegram?</summary>
        public Boolean IsVLDTelegram
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_VLD); }
            set
            {
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_VLD;
                }
            }
        }
        /// <summary>Is this an UTE sensor?</summary>
        public Boolean IsUTETelegram
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_UTE); }
            set
            {
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_UTE;
                }
            }
        }
        /// <summary>Is this an ADT sensor?</summary>
        public Boolean IsADTTelegram
        {
            get { return (this.Rorg == EnOceanRadioTelegram.RORG_ADT); }
            set
            {
                if (value)
                {
                    this.Rorg = EnOceanRadioTelegram.RORG_ADT;
                }
            }
        }

        /// <summary>Returns a simple string describing the radio packet.</summary>
        public override String ToString()
        {
            // The prefix depends only on direction. The ADT subtype replaces this whole format.
            if (this.IsReceiveRadioTelegram == false)
            {
                return "Send: " + this.IdBytesAsString + " - " + this.DataBytesAsString;
            }
            return "Receive: " + this.IdBytesAsString + " - " + this.DataBytesAsString;
        }

        /// <summary>Returns the ID of the sensor.</summary>
        public virtual String Address
        {
            get
            {
                return this.IdBytesAsString;
            }
        }

        /// <summary>Returns a detailed string of the radio packet.</summary>
        /// <param name="isEsp2">Indicates whether or not the interface used by the telegram is ESP2.</param>
        public override String ToAnalyzerString(Boolean isEsp2)
        {
            if (isEsp2)
            {
                // The ESP2 form omits RORG, status and optional data, and serializes with the ESP2
                // flag passed to ToByteArray.
                return this.ToString() + "      " + this.IdBytesAsStringWithSpace + " - " + this.DataBytesAsStringWithSpace + "        " + EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(true), false);
            }
            // The field order here is ID, RORG, data, status in hex, signal strength and
            // sub-telegram count in decimal, destination, then the full ESP3 bytes.
            return this.ToString() + "      " + this.IdBytesAsString + " - " + this.RorgAsString + " - " + this.DataBytesAsStringWithSpace + " - " + this.Status.ToString("X2") + " - " +
                this.SignalStrength + " - " + this.SubTelNum + " - " + EnOceanPacketEsp3.ConvertBytesToString(this.DestinationId, false) + " - " + EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(), false);
        }

        /// <summary>Does the telegram contain the sensor address?</summary>
        public virtual Boolean HasSensorAddress()
        {
            // The base always reports an address. Subtypes override this when the sender ID is not
            // meaningful, and GetSensorAddress then returns an empty string.
            return true;
        }

        /// <summary>Returns the sensor address, if any. Otherwise, returns an empty string.</summary>
        public String GetSensorAddress()
        {
            if (this.HasSensorAddress())
            {
                return this.Address;
            }
            return String.Empty;
        }
    }
}
