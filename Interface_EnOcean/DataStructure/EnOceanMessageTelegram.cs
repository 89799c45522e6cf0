using System;
using Interface_EnOcean.DataStructure.Ralvito;

namespace Interface_EnOcean.DataStructure
{
	/// <summary>
	/// Repräsentation eines EnOcean Telegramms vom Typ RESPONSE
	/// 
	/// Responses werden im Modul vorallem auf Confirm von zb. Commands verwendet.
	/// </summary>
	public class EnOceanMessageTelegram : EnOceanPacketEsp3
	{
		/// <summary>
		/// Return codes found in the first data byte of a response; GetReturnCodeAsString maps each
		/// one to text, and any other value is shown as an unknown code in hex.
		/// </summary>
		public const byte RET_OK = 0;
		public const byte RET_ERROR = 1;
		public const byte RET_NOT_SUPPORTED = 2;
		public const byte RET_WRONG_PARAM = 3;
		public const byte RET_OPERATION_DENIED = 4;

		/// <summary>
		/// Wurde diese Message durch den Aufruf eines Commands ausgelöst so wird dieser
		/// Command hier hinterlegt wenn bekannt.
		/// </summary>
		private EnOceanCommandTelegram mCommand;

		/// <summary>
		/// Der Command, durch den diese Message ausgelöst wurde (falls bekannt).
		/// </summary>
		public EnOceanCommandTelegram Command
		{
			get { return mCommand; }
			set { mCommand = value;}
		}

		/// <summary>
		/// Gets a value indicating whether this instance is read base id.
		/// </summary>
		public bool IsCommandReadBaseId
		{
			// True only when the triggering command is known and was a base-ID read; ToString uses
			// the same test to decode the four address bytes.
			get { return mCommand != null && mCommand.Command == EnOceanCommandTelegram.CO_RD_IDBASE; }
		}

		/// <summary>
		/// get a value indicating whether this instance is read software version.
		/// </summary>
		public bool IsCommandReadSoftwareVersion
		{
			get { return mCommand != null && mCommand.Command == EnOceanCommandTelegram.CO_RD_VERSION; }
		}

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanPacketESP3, wobei der Payload-Anteil des EnOcean-Packets
		/// mittels Byte-Array angegeben wird.
		/// </summary>
		public EnOceanMessageTelegram(byte[] bytes) : base(bytes)
		{
			// Packet type 2 is the only type accepted here, so a wrongly routed packet fails at
			// construction rather than being misread later.
			if(this.PacketType != 2)
				throw new EnOceanException("Not a valid MESSAGE packet! Expected Packet-Type = " + (byte)2 + "!");
		}

		/// <summary>
		/// Der Returncode der Response
		/// </summary>
		public byte ReturnCode
		{
			get 
			{
				// An empty or missing data part reads as RET_OK, so a value of 0 does not prove
				// the device sent an OK byte.
				if (this.RawDataBytes != null && this.RawDataBytes.Length > 0)
					return this.RawDataBytes[0];
				
				return EnOceanMessageTelegram.RET_OK;
			}
		}

		/// <summary>
		/// Ob es sich hierbei um eine einfache ACK Message handelt (also nur Return Code und nix weiter)
		/// 
		/// WICHTIG: Im Zweifel immer diesen statt dem Returncode prüfen da, falls der IsSimpleAck Wert 
		/// überhaupt nicht gesetzt wurde, der Return Code den Wert 0 besitzt.
		/// </summary>
		public bool IsSimpleAck
		{
			get
			{
				// Requires exactly one data byte, so an OK followed by payload, or a packet with
				// no data at all, is not a simple ack.
				return (this.ReturnCode == EnOceanMessageTelegram.RET_OK && this.RawDataLength == 1);
			}
		}

		/// <summary>
		/// Liefert eine textuelle Beschreibung des erhaltenen ReturnCodes dieses Telegrams.
		/// </summary>
		/// <returns>Returncode des Telegrams als String.</returns>
		public virtual string GetReturnCodeAsString()
		{
			switch (this.ReturnCode)
			{
				case EnOceanMessageTelegram.RET_OK:
					return "OK";
				case EnOceanMessageTelegram.RET_ERROR:
					return "ERROR";
				case EnOceanMessageTelegram.RET_NOT_SUPPORTED:
					return "NOT SUPPORTED";
				case EnOceanMessageTelegram.RET_WRONG_PARAM:
					return "WRONG PARAM";
				case EnOceanMessageTelegram.RET_OPERATION_DENIED:
					return "OPERATION DENIED";

				default:
					return "UNKNOWN RETCODE: " + this.ReturnCode.ToString("X2");
			}
		}

		/// <summary>
		/// Stellt den EnOceanESP3-Command als einen in Textform dar.
		/// </summary>
		/// <returns></returns>
		public override string ToString()
		{
			// Spezialbehandlung in Abhängigkeit vom CommandCode
			if (this.ReturnCode == EnOceanMessageTelegram.RET_OK && this.Command != null)
			{
				if (this.Command.Command == EnOceanCommandTelegram.CO_RD_VERSION)
				{
					// The version reply is decoded only at exactly 33 data bytes, because the
					// fixed offsets below run up to index 32.
					if(this.RawDataBytes.Length != 33) return "Error reading version";

					// Bytes 1 to 4 are printed in decimal as major.minor pairs, for example 2 and
					// 11 giving "2.11".
					string s = "Get Version Response: App-Version=" + this.RawDataBytes[1] + "." + this.RawDataBytes[2];
					s += ", API-Version=" + this.RawDataBytes[3] + "." + this.RawDataBytes[4];
					// The chip ID is printed in decimal, while the chip version in the next line
					// is printed as joined hex pairs.
					s += ", ChipID=" + this.RawDataBytes[5] + "." + this.RawDataBytes[6] + "." +  this.RawDataBytes[7] + "." + this.RawDataBytes[8];
					s += ", ChipVersion=" + this.RawDataBytes[9].ToString("X2") + this.RawDataBytes[10].ToString("X2") + this.RawDataBytes[11].ToString("X2") + this.RawDataBytes[12].ToString("X2");
					s += ", Description=";
					// Ab Pos. 17 können bis zu 16 Description-Zeichen folgen. Normalerweise schließt er die Zeichenkette 
					// vorher jedoch mit dem Wert 0 ab, sodass der Rest uninteresssant ist.
					for(int i=17; i<33; i++)
					{
						// Stopping at the first zero byte keeps the padding after the description
						// out of the text.
						if (this.RawDataBytes[i] == 0) break; // Komplette Zeichenkette ist geprintet worden
						s += (char)this.RawDataBytes[i];
					}
					
					return s;
				}
				else if (this.Command.Command == EnOceanCommandTelegram.CO_RD_IDBASE)
				{
					// Unlike the version branch, this one checks no lengths, so it needs at least
					// five data bytes and one optional byte.
					return "Get Address Response: " + 
						this.RawDataBytes[1].ToString("X2") +
						this.RawDataBytes[2].ToString("X2") +
						this.RawDataBytes[3].ToString("X2") +
						this.RawDataBytes[4].ToString("X2") +
						" [Cmd-Remaining=" +	this.OptionalDataBytes[0] + "]";
				}
			}

			string ret = "Message-Response: ReturnCode=" + this.GetReturnCodeAsString();
			
			// A bare return code prints without a Data part; any extra bytes are listed in hex,
			// each followed by a dot.
			if (this.RawDataLength > 1) 
			{
				ret += ", Data={";
				for (int i=1; i<this.RawDataLength; i++)
				{
					ret += this.RawDataBytes[i].ToString("X2") + ".";
				}
				// Trim removes only whitespace, so the last dot stays in place before the closing
				// brace.
				ret = ret.Trim() + "}";
			}

			return ret;		
		}

		/// <summary>
		/// Wird verwendet um das gesamte EnOceanPaket als HEX-Dump-String zu serialisieren.
		/// </summary>
		public override string ToAnalyzerString(bool isEsp2)
		{
			if (isEsp2)
			{
				// In ESP2 mode the full byte array is dumped with no shortening.
				return this.ToString() + ", ReturnCode=" + this.ReturnCode.ToString("X2") + "\tESP2=" + EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(true), false);
			}
			else
			{
				string desc = this.ToString() + ", ReturnCode=" + this.ReturnCode.ToString("X2") + "\t";
				string data = EnOceanPacketEsp3.ConvertBytesToString(this.ToByteArray(), false);
				// Dumps longer than 48 characters are cut to 45 plus "...", which keeps the result
				// at 48 characters.
				if (data.Length > 48) data = data.Substring(0, 45) + "...";
				return desc + "ESP3=" + data;
			}
		}
	}

	/// <summary>
	/// Dialect response in which the first data byte holds one of the ORG codes below instead of an
	/// ESP3 return code.
	/// </summary>
	public class RalvitoMessageTelegram : EnOceanMessageTelegram
	{
		/// <summary>
		/// Wenn die Steuerung den Button an einer RALVITO-FD S4 drückt.
		/// </summary>
		public const byte ORG_S4_CLICKED = 0x07;

		/// <summary>
		/// Das Modul hat seine Baudrate geändert
		/// </summary>
		public const byte ORG_BAUD_RATE_CHANGED = 0x94;
		
		/// <summary>
		/// Die Learnmode am Modul wurde geändert.
		/// </summary>
		public const byte ORG_LRN_MODE_CHANGED = 0x9a;

		/// <summary>
		/// Ein neues Gerät wurde gelernt.
		/// </summary>
		public const byte ORG_NEW_ID_LEARNED = 0x9b;

		/// <summary>
		/// Eine neue ID wurde nicht gelernt (kein freier Speicherplatz?)
		/// </summary>
		public const byte ORG_NEW_ID_NOT_LEARNED = 0x9d;

		/// <summary>
		/// Ein bestimmtes Gerät wurde aus dem Speicher entfernt
		/// </summary>
		public const byte ORG_INFI_DELETED = 0x9e;

		/// <summary>
		/// Der Infi-Speicher ist voll, die neue ID wurde nicht gelernt.
		/// </summary>
		public const byte ORG_INFI_FULL_ID_NOT_LEARNED = 0x9f;

		/// <summary>
		/// Telgram wurde erfolgreich empfangen
		/// </summary>
		public const byte ORG_ACK = 0xac;

		/// <summary>
		/// Rücksendebestätigung auf get softwareversion
		/// </summary>
		public const byte ORG_SW_VERSION= 0xb0;

		/// <summary>
		/// bestätigung des neuzuweisenden Ids
		/// </summary>
		public const byte ORG_REPLAY_NEW_ID_TO_INFI = 0xb3;

		/// <summary>
		/// Abfrage nach Infi-Speicherinhalt wurde bestätigt.
		/// </summary>
		public const byte ORG_REPLAY_INFI_DATA = 0xb4;

		/// <summary>
		/// Filter wurde erfolgreich gesetzt/zurücksgesetzt.
		/// </summary>
		public const byte ORG_REPLAY_INFI_DISABLE = 0xb5;

		/// <summary>
		/// Replay auf new Base id
		/// </summary>
		public const byte ORG_REPLAY_BASEID_CHANGE = 0xd0;

		/// <summary>
		/// Empänger Puffer ist voll
		/// </summary>
		public const byte ORG_BUFFER_FULL = 0xeb;

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ RalvitoMessage, wobei der Payload-Anteil des EnOcean-Packets
		/// mittels Byte-Array angegeben wird.
		/// </summary>
		public RalvitoMessageTelegram(EnOceanPacketEsp3 enOceanPacketEsp3) : base(enOceanPacketEsp3)
		{
		}

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ RalvitoMessage, wobei der Payload-Anteil des EnOcean-Packets
		/// mittels Byte-Array angegeben wird.
		/// </summary>
		public RalvitoMessageTelegram(byte[] bytes) : base(bytes)
		{
		}

		/// <summary>
		/// Der Status des Telegramms (letztes Datenbyte bei 10 Byte Daten).
		/// </summary>
		public byte Status
		{
			get 
			{
				// The status is the last byte, read only when the data is exactly 10 bytes long;
				// any other length gives 0.
				if (this.RawDataBytes != null && this.RawDataBytes.Length == 10)
					return this.RawDataBytes[9];
				
				return 0;
			}
		}

		/// <summary>
		/// Liefert eine textuelle Beschreibung des erhaltenen ReturnCodes dieses Telegrams., überschreibt die
		/// von der Basisklasse EnOceanMessageTelegram abgeleitete Methode
		/// </summary>
		/// <returns>Returncode des Telegrams als String.</returns>
		public override string GetReturnCodeAsString()
		{
			string cmd = string.Empty;

			switch (this.ReturnCode)
			{
				case RalvitoMessageTelegram.ORG_ACK:
					cmd = @"OK";
					break;

				// Original Rückmeldung vom RALVITO
				case RalvitoMessageTelegram.ORG_INFI_DELETED:
					cmd = @"INFI: Gerät aus Speicher gelöscht";
					break;				

				case RalvitoMessageTelegram.ORG_SW_VERSION:
					// The APP minor part comes from Status, so it reads 0 unless the data is 10
					// bytes; the API bytes are printed in reverse order, 4 then 3 then 2.
					cmd = "SW_VERSION: APP=" + this.RawDataBytes[1].ToString("D") + "." + this.Status.ToString("D") + ", API=" + this.RawDataBytes[4].ToString("D") + "." + this.RawDataBytes[3].ToString("D") + "." + this.RawDataBytes[2].ToString("D");
					break;
                
				case RalvitoMessageTelegram.ORG_REPLAY_INFI_DISABLE:
					// A status of 0x00 means the filter is on; any other value, including 0 from a
					// data part that is not 10 bytes, is reported according to this check.
					cmd = (this.Status == RalvitoCommandTelegram.STATUS_SET_INFI_ENABLED ? "INFI_DISABLE: Filter aktiviert" : "INFI_DISABLE: Filter deaktiviert");
					break;
				
				case RalvitoMessageTelegram.ORG_REPLAY_BASEID_CHANGE:

					// Status 0x00 is used here as success; a status other than the listed values
					// leaves cmd empty.
					if (this.Status == RalvitoCommandTelegram.STATUS_SET_INFI_ENABLED)
					{
						cmd = "WR_IDBASE: Neue BaseID erfolgreich gesetzt auf " + this.IdBytesAsString + "\r\nConfiguration:" + this.DataBytesAsString + "\r\nModul muss neugestart werden um die neue BaseId zu übernehmen!";
					}
					else if (this.Status == 0x01) // Illegal IDRange start
					{
						cmd = "WR_IDBASE: Angegebene BaseId liegt außerhalb des gültigen Bereichs!";
					}
					else if (this.Status == 0x02) // Illegal IDRange Length
					{
						cmd = "WR_IDBASE: Angegebene BaseId weist einen ungültigen Bereichswert auf. Dieser darf nur < 127 sein!";
					}
					else if (this.Status == 0xf7) // Parameter out of range
					{
						cmd = "WR_IDBASE: Fehlgeschlagen, noch nicht alle Commands in dieser Erlaubnisphase abgesetzt.";
					}

					break;

				// Originalmeldung Ralvito
				case RalvitoMessageTelegram.ORG_S4_CLICKED:
					cmd = @"Schalter-Betätigung";
					break;

				default:
					cmd = "UNKNOWN RETCODE: " + this.ReturnCode.ToString("X2");
					break;
			}

			return cmd;
		}

		/// <summary>
		/// Stellt den EnOceanESP3-Command als einen in Textform dar.
		/// </summary>
		/// <returns></returns>
		public override string ToString()
		{
			return "CMD-Received: id=" + this.IdBytesAsString + ", " + this.GetReturnCodeAsString();
		}

		/// <summary>
		/// ermittelt ob ein command bestägitigt werden muss.
		/// </summary>
		/// <returns></returns>
		public override bool NeedsToBeConfirmed()
		{
			// Every response except an ACK code needs to be confirmed, so a received ACK never
			// triggers another ACK.
			return !(this.ReturnCode == RalvitoCommandTelegram.CMD_ACK);
		}
	}
}
