using System;

namespace Interface_EnOcean.DataStructure
{
	/// <summary>
	/// Repräsentation eines EnOcean Telegramms vom Typ COMMAND
	/// 
	/// Commands sind Abfragen an die Hardwarekomponente selbst.
	/// </summary>
	public class EnOceanCommandTelegram : EnOceanPacketEsp3
	{
		public const byte CO_RD_VERSION				= 0x03;
		public const byte CO_WR_IDBASE				= 0x07;
		public const byte CO_RD_IDBASE				= 0x08;

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanCommandTelegram und setzt
		/// den Kommandocode.
		/// </summary>
		public EnOceanCommandTelegram(byte command)
		{
			// Packet type 5 matches what the byte-array constructor below checks for, so built
			// commands can be parsed back.
			this.PacketType = 5;
			this.IsTransmitTelegram = true;
			this.RawDataBytes = new byte[] {command};
		}

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanCommandTelegram und setzt
		/// den Kommandocode und optional auch noch eine Zieladresse.
		/// </summary>
		public EnOceanCommandTelegram(byte command, byte[] address) 
			: this(command, address, 0)
		{
		}
		public EnOceanCommandTelegram(byte command, byte[] address, byte status)
		{
			this.PacketType = 5;
			this.IsTransmitTelegram = true;
			// Fixed 10-byte layout: the command, four zero bytes, the four address bytes, and the
			// status last. The address must have at least 4 bytes.
			byte[] data = new byte[] {command,0,0,0,0,address[0],address[1],address[2],address[3],status};
			this.RawDataBytes  = data;
		}

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanPacketESP3, wobei der Payload-Anteil des EnOcean-Packets
		/// mittels Byte-Array angegeben wird.
		/// </summary>
		public EnOceanCommandTelegram(byte[] bytes) : base(bytes)
		{
			if(this.PacketType != 5)
				throw new EnOceanException("Not a valid COMMAND packet! Expected Packet-Type = " + (byte)5 + "!");
		}

		/// <summary>
		/// Der auszuführende Command
		/// </summary>
		public byte Command
		{
			get 
			{
				if (this.RawDataBytes != null && this.RawDataBytes.Length > 0)
					return this.RawDataBytes[0];
				
				return 0;
			}
		}
		
		/// <summary>
		/// Liefert eine textuelle Beschreibung des gesendeten Commands dieses Telegrams.
		/// </summary>
		/// <returns>Returncode des Command als String.</returns>
		public virtual string GetCommandAsString()
		{
			switch (this.Command)
			{
				case EnOceanCommandTelegram.CO_RD_VERSION:
					return "READ_VERSION";
				case EnOceanCommandTelegram.CO_WR_IDBASE:
					// Substring(2) drops the first two characters of the dump, which is meant to
					// hide the leading command byte.
					return "SET_ADDRESS: " + EnOceanPacketEsp3.ConvertBytesToString(this.RawDataBytes, false).Substring(2);
				case EnOceanCommandTelegram.CO_RD_IDBASE:
					return "READ_ADDRESS";
				
				default:
					return "UNKNOWN CMDCODE: " + this.Command.ToString("X2");
			}
		}


		/// <summary>
		/// Stellt den EnOceanESP3-Command als einen in Textform dar.
		/// </summary>
		/// <returns></returns>
		public override string ToString()
		{
			return "Command= " + this.GetCommandAsString();
		}

		#region ToString
		/// <summary>
		/// Wird verwendet um das gesamte EnOceanPaket als HEX-Dump-String zu serialisieren.
		/// </summary>
		public override string ToAnalyzerString(Boolean isEsp2)
		{
			if (isEsp2)
			{
				return this.ToString() + ", Cmd=" + this.Command.ToString("X2") + "\tESP2=" + EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(true), false);
			}
			else
			{
				// The DATA part holds only the data bytes, while the OPTIONAL-DATA part is a dump
				// of the whole packet.
				return this.ToString() + "\tDATA=" + EnOceanPacketEsp3.ConvertBytesToString(this.RawDataBytes, true) + ", OPTIONAL-DATA=" + EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(), false);
			}
		}
		#endregion

		/// <summary>
		/// Erzeugt ein EnOcean-Version-Lesen-Command.
		/// </summary>
		/// <returns></returns>
		public static EnOceanCommandTelegram CreateReadVersion()
		{
			return new EnOceanCommandTelegram(EnOceanCommandTelegram.CO_RD_VERSION);
		}

		/// <summary>
		/// Erzeugt ein EnOcean-BaseAddress-Lesen-Command.
		/// </summary>
		/// <returns></returns>
		public static EnOceanCommandTelegram CreateReadBaseId()
		{
			return new EnOceanCommandTelegram(EnOceanCommandTelegram.CO_RD_IDBASE);
		}

		/// <summary>
		/// Erzeugt ein EnOcean-Command zur Setzung einer neuen Transceiver-Adresse.
		/// </summary>
		/// <param name="newAddress"></param>
		/// <returns></returns>
		public static EnOceanCommandTelegram CreateSetNewBaseId(byte[] newAddress)
		{
			// RawData beinhaltet nur das Command-Byte. Die ersten 4 Bytes für Address sind reserviert,
			// müssen bei Address-Setzung aber angegeben werden.
			EnOceanCommandTelegram ect = new EnOceanCommandTelegram(EnOceanCommandTelegram.CO_WR_IDBASE);
			// The one-byte array from the constructor is replaced by five bytes, the command and
			// then the new address; only the first 4 bytes of newAddress are used.
			ect.RawDataBytes = new byte[] { ect.Command, newAddress[0], newAddress[1], newAddress[2], newAddress[3]};
			return ect;
		}

	}
}
