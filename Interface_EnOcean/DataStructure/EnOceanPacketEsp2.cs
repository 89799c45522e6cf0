/*
 * Represents one 14-byte ESP2 frame as separate byte fields and converts between that layout and
 * raw bytes. A frame can be built empty with default sync bytes, or parsed from raw ESP2 bytes
 * with checksum validation. It can also be converted from an ESP3 frame, detected by a first byte
 * of 85, whose radio data are copied field by field and whose org value is remapped. The Is...
 * flags read and set the type byte, and the hex-string properties format the data and id bytes.
 * ToByteArray writes the frame back out with a freshly computed checksum.
 */
#define TRACE

using System;
using System.Runtime.CompilerServices;

using Microsoft.VisualBasic.CompilerServices;
using Interface_EnOcean.DataStructure.STM1Byte;
namespace Interface_EnOcean.DataStructure
{
	public class EnOceanPacketEsp2
	{
		
		/// <summary>
		/// Frame length: two sync bytes, type, org, four data bytes, four id bytes, status and
		/// checksum. This matches indices 0 to 13 in the raw constructor and in ToByteArray.
		/// </summary>
		public const int DATA_LENGTH = 14;
		public const byte SYNC_BYTE1 = 165;
		public const byte SYNC_BYTE0 = 90;
		/// <summary>
		/// Values of the type byte that are tested and set by the IsReceiveRadioTelegram,
		/// IsTransmitRadioTelegram, IsMessageTelegram and IsCommandTelegram properties.
		/// </summary>
		public const byte RX_RADIO_TELEGRAM = 11;
		public const byte TX_RADIO_TELEGRAM = 107;
		public const byte RX_MESSAGE_TELEGRAM = 139;
		public const byte TX_COMMAND_TELEGRAM = 171;
		/// <summary>
		/// Fields are listed in wire order. Data and id bytes run from index 3 down to 0, so
		/// DataByte3 and IdByte3 come first on the wire.
		/// </summary>
		private byte syncByte1;
		private byte syncByte0;
		private byte type;
		private byte org;
		private byte dataByte3;
		private byte dataByte2;
		private byte dataByte1;
		private byte dataByte0;
		private byte idByte3;
		private byte idByte2;
		private byte idByte1;
		private byte idByte0;
		private byte status;
		private byte checksum;
		/// <summary>
		/// Set to the local time in the parameterless constructor, which the byte-array constructor
		/// chains to.
		/// </summary>
		private DateTime creationDate;
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanPacketEsp2()
		{
			this.syncByte1 = SYNC_BYTE1;
			this.syncByte0 = SYNC_BYTE0;
			this.CreationDate = System.DateTime.Now;
		}
		
		/// <summary>
		/// Needs a non-null array, and a raw ESP2 frame needs at least 14 bytes; a shorter array
		/// throws IndexOutOfRangeException. On the ESP2 path the sync bytes are stored as received
		/// without checking, and only the checksum is verified.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanPacketEsp2(byte[] bytes): this()
		{
			if (bytes[0] == 85)
			{
				// On the ESP3 path the raw data are read in the order org, data, id, status. The
				// sync bytes keep their defaults, and the checksum is computed rather than read.
				EnOceanPacketEsp3 esp3 = new EnOceanPacketEsp3(bytes);
				int num = 0;
				this.Org = esp3.RawDataBytes[num++];
				// Org values 246, 213 and 165 become 5, 6 and 7, and any other value is kept. The
				// results cannot match a later test, so no value is remapped twice.
				if (this.Org == 246)
				{
					this.Org = 5;
				}
				if (this.Org == 213)
				{
					this.Org = 6;
				}
				if (this.Org == 165)
				{
					this.Org = 7;
				}
				this.DataByte3 = esp3.RawDataBytes[num++];
				// With ten raw data bytes all four data bytes are present (1 org + 4 data + 4 id +
				// 1 status). Otherwise only DataByte3 is read, DataByte2 to DataByte0 stay 0, and
				// the status is read from index 6.
				if (esp3.RawDataLength == 10)
				{
					this.DataByte2 = esp3.RawDataBytes[num++];
					this.DataByte1 = esp3.RawDataBytes[num++];
					this.DataByte0 = esp3.RawDataBytes[num++];
				}
				this.IdByte3 = esp3.RawDataBytes[num++];
				this.IdByte2 = esp3.RawDataBytes[num++];
				this.IdByte1 = esp3.RawDataBytes[num++];
				this.IdByte0 = esp3.RawDataBytes[num++];
				this.Status = esp3.RawDataBytes[num];
				// Each flag setter writes the type only when passed true. If none is true the type
				// stays 0, and if several were true the last one, command, would decide.
				this.IsReceiveRadioTelegram = esp3.IsReceiveRadioTelegram;
				this.IsTransmitRadioTelegram = esp3.IsTransmitRadioTelegram;
				this.IsMessageTelegram = esp3.IsMessageTelegram;
				this.IsCommandTelegram = esp3.IsCommandTelegram;
				this.Checksum = this.CalculateChecksum();
			}
			else
			{
				this.syncByte1 = bytes[0];
				this.syncByte0 = bytes[1];
				this.type = bytes[2];
				this.org = bytes[3];
				this.dataByte3 = bytes[4];
				this.dataByte2 = bytes[5];
				this.dataByte1 = bytes[6];
				this.dataByte0 = bytes[7];
				this.idByte3 = bytes[8];
				this.idByte2 = bytes[9];
				this.idByte1 = bytes[10];
				this.idByte0 = bytes[11];
				this.status = bytes[12];
				this.checksum = bytes[13];
				// Example: type 11, org 5, data and id all 0 and status 48 sum to 64. Byte 13 must
				// therefore be 64, or EnOceanException is thrown with both values.
				if (this.checksum != this.CalculateChecksum())
				{
					throw new EnOceanException("Ungültige Prüfsumme! Gelesen: " + this.checksum + " - Berechnet: " + this.CalculateChecksum());
				}
			}
		}
		
		public byte SyncByte1
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.syncByte1;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.syncByte1 = value;
			}
		}
		
		public byte SyncByte0
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.syncByte0;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.syncByte0 = value;
			}
		}
		
		public byte Type
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.type;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.type = value;
			}
		}
		
		public byte Org
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.org;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.org = value;
			}
		}
		
		public byte DataByte3
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.dataByte3;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.dataByte3 = value;
			}
		}
		
		public byte DataByte2
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.dataByte2;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.dataByte2 = value;
			}
		}
		
		public byte DataByte1
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.dataByte1;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.dataByte1 = value;
			}
		}
		
		public byte DataByte0
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.dataByte0;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.dataByte0 = value;
			}
		}
		
		public byte IdByte3
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.idByte3;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.idByte3 = value;
			}
		}
		
		public byte IdByte2
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.idByte2;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.idByte2 = value;
			}
		}
		
		public byte IdByte1
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.idByte1;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.idByte1 = value;
			}
		}
		
		public byte IdByte0
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.idByte0;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.idByte0 = value;
			}
		}
		
		public byte Status
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.status;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.status = value;
			}
		}
		
		public byte Checksum
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.checksum;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.checksum = value;
			}
		}
		
		public DateTime CreationDate
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.creationDate;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				this.creationDate = value;
			}
		}
		
		/// <summary>
		/// Setting false does nothing, so these flags can set the type but never clear it.
		/// </summary>
		public bool IsReceiveRadioTelegram
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.type == RX_RADIO_TELEGRAM;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				if (value)
				{
					this.type = RX_RADIO_TELEGRAM;
				}
			}
		}
		
		public bool IsTransmitRadioTelegram
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.type == TX_RADIO_TELEGRAM;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				if (value)
				{
					this.type = TX_RADIO_TELEGRAM;
				}
			}
		}
		
		public bool IsMessageTelegram
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.type == RX_MESSAGE_TELEGRAM;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				if (value)
				{
					this.type = RX_MESSAGE_TELEGRAM;
				}
			}
		}
		
		public bool IsCommandTelegram
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.type == TX_COMMAND_TELEGRAM;
			}
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				if (value)
				{
					this.type = TX_COMMAND_TELEGRAM;
				}
			}
		}
		
		/// <summary>
		/// Returns a new array on each call, with DataByte3 first; writing to it does not change
		/// the packet.
		/// </summary>
		public byte[] DataBytes
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return new byte[]
				{
					this.dataByte3,
					this.dataByte2,
					this.dataByte1,
					this.dataByte0
				};
			}
		}
		
		/// <summary>
		/// Two uppercase hex digits per byte with no separator. For example, data bytes 0x09, 0x00,
		/// 0x00 and 0x1F give "0900001F".
		/// </summary>
		public string DataBytesAsString
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				string text = string.Empty;
				byte[] array = this.DataBytes;
				for (int i = 0; i < array.Length; i = checked(i + 1))
				{
					byte num = array[i];
					text += num.ToString("X2");
				}
				return text.Trim();
			}
		}
		
		/// <summary>
		/// Inserts a space between the hex pairs when the string is eight characters long, e.g. "09
		/// 00 00 1F"; otherwise it returns the string unchanged.
		/// </summary>
		public string DataBytesAsStringWithSpace
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				if (this.DataBytesAsString.Length != 8)
				{
					return this.DataBytesAsString;
				}
				return this.DataBytesAsString.Substring(0, 2) + " " + this.DataBytesAsString.Substring(2, 2) + " " + this.DataBytesAsString.Substring(4, 2) + " " + this.DataBytesAsString.Substring(6, 2);
			}
		}
		
		public byte[] IdBytes
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return new byte[]
				{
					this.idByte3,
					this.idByte2,
					this.idByte1,
					this.idByte0
				};
			}
			// Input that is null or not exactly four bytes long is ignored without error. Index 0
			// goes to IdByte3.
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			set
			{
				if (value != null && value.Length == 4)
				{
					this.idByte3 = value[0];
					this.idByte2 = value[1];
					this.idByte1 = value[2];
					this.idByte0 = value[3];
				}
			}
		}
		
		public string IdBytesAsString
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				string text = string.Empty;
				byte[] array = this.IdBytes;
				for (int i = 0; i < array.Length; i = checked(i + 1))
				{
					byte num = array[i];
					text += num.ToString("X2");
				}
				return text.Trim();
			}
		}
		
		public string IdBytesAsStringWithSpace
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				if (this.IdBytesAsString.Length != 8)
				{
					return this.IdBytesAsString;
				}
				return this.IdBytesAsString.Substring(0, 2) + " " + this.IdBytesAsString.Substring(2, 2) + " " + this.IdBytesAsString.Substring(4, 2) + " " + this.IdBytesAsString.Substring(6, 2);
			}
		}
		
		/// <summary>
		/// Writes the frame in wire order with a checksum recomputed from the current fields, so
		/// the stored Checksum value is not used.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public byte[] ToByteArray()
		{
			return new byte[]
			{
				this.SyncByte1,
				this.SyncByte0,
				this.Type,
				this.Org,
				this.DataByte3,
				this.DataByte2,
				this.DataByte1,
				this.DataByte0,
				this.IdByte3,
				this.IdByte2,
				this.IdByte1,
				this.IdByte0,
				this.Status,
				this.CalculateChecksum()
			};
		}
		
		/// <summary>
		/// Sums type, org, the four data bytes, the four id bytes and status as an int and keeps
		/// the low eight bits. The unchecked block stops the narrowing cast from throwing in a
		/// checked context. Example: 171 + 7 + 100 = 278, which gives 22.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public byte CalculateChecksum()
		{
			return unchecked((byte) (this.type + this.org + this.dataByte3 + this.dataByte2 + this.dataByte1 + this.dataByte0 + this.idByte3 + this.idByte2 + this.idByte1 + this.idByte0 + this.status));
		}
		
		/// <summary>
		/// True when SyncByte0 holds 165 (the SYNC_BYTE1 value) and SyncByte1 holds 91.
		/// </summary>
		public bool IsThermokonTimerErrorTelegram
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.SyncByte0 == SYNC_BYTE1 && this.SyncByte1 == 91;
			}
		}
	}
}
