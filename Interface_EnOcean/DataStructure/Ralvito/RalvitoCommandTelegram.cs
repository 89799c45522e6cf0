using System;

namespace Interface_EnOcean.DataStructure.Ralvito
{
	/// <summary>
	/// Dialect commands use the 10-byte layout, with the target address at bytes 5 to 8 and the
	/// status at byte 9.
	/// </summary>
	public class RalvitoCommandTelegram : EnOceanCommandTelegram
	{
		/// <summary>
        /// Der kontroller will seine Bereitschaft signalisieren. Ansonsten kann das Transceiver-Modul 
        /// nichts an Kontroller senden.
        /// </summary>
		public const byte CMD_ACK					= 0xAC;

		/// <summary>
		/// Abfrage nach Firmware-Version.
		/// </summary>
		public const byte CMD_GET_SW_VERSION		= 0xB0;

		/// <summary>
		/// Abfrage nach Filter
		/// </summary>
		public const byte CMD_SET_INFI_DISABLE		= 0xB5;

		/// <summary>
		/// übergabe neue baseId
		/// </summary>
		public const byte CMD_SET_NEW_BASEID		= 0xd0;


		/// <summary>
		/// Setzen der Filtereinstellungen & Filteraktivierung
		/// </summary>
		public const byte STATUS_SET_INFI_ENABLED	= 0x00;

		/// <summary>
		/// Setzen der Filtereinstellungen & Filterdiaktivierung
		/// </summary>
		public const byte STATUS_SET_INFI_DISABLED	= 0xff;
		

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanCommandTelegram und setzt
		/// den Kommandocode.
		/// </summary>
		public RalvitoCommandTelegram(byte command, byte[] address, byte status)
			: base(command, address, status)
		{
		}

		/// <summary>
		/// Initialisiert eine neue Instanz vom Typ EnOceanCommandTelegram und setzt
		/// den Kommandocode und optional auch noch eine Zieladresse.
		/// </summary>
		public RalvitoCommandTelegram(byte command, byte[] address)
			: base(command, address)
		{
		}

		public RalvitoCommandTelegram(EnOceanPacketEsp3 enOceanPacketEsp3) : base(enOceanPacketEsp3)
		{
		}

		/// <summary>
		/// Der Status des Commands (letztes Datenbyte bei 10 Byte Daten).
		/// </summary>
		public new byte Status
		{
			get 
			{
				// Hides the inherited status; like the response status it is 0 unless the data is
				// exactly 10 bytes, and 0 here reads the same as STATUS_SET_INFI_ENABLED.
				if (this.RawDataBytes != null && this.RawDataBytes.Length == 10)
					return this.RawDataBytes[9];

				return 0;
			}
		}

		/// <summary>
		/// Liefert eine textuelle Beschreibung des gesendeten Commands dieses Telegrams.
		/// </summary>
		/// <returns>Returncode des Command als String.</returns>
		public 	override string GetCommandAsString()
		{
			switch (this.Command)
			{
				case RalvitoCommandTelegram.CMD_ACK:
					return "ACK";

				case RalvitoCommandTelegram.CMD_GET_SW_VERSION:
					return "GET_SW_VERSION";

				case RalvitoCommandTelegram.CMD_SET_INFI_DISABLE:
					// Only 0xFF counts as disable; every other status, including the default 0, is
					// shown as enable.
					return this.Status == RalvitoCommandTelegram.STATUS_SET_INFI_DISABLED ? "SET_INFI_DISABLE" : "SET_INFI_ENABLE";

				
				default:
					return "UNKNOWN CMDCODE: " + this.Command.ToString("X2");
			}
		}

		public static EnOceanCommandTelegram CreateAck(byte[] address)
		{
			// The two-argument constructor leaves the status at 0.
			return new RalvitoCommandTelegram(RalvitoCommandTelegram.CMD_ACK, address);
		}

		public static EnOceanCommandTelegram CreateGetSwVersion(byte[] address)
		{
			return new RalvitoCommandTelegram(RalvitoCommandTelegram.CMD_GET_SW_VERSION, address);
		}

		/// <summary>
        /// Erzeugt ein Command zur Aktivierung des Eingangsfilters.
        /// </summary>
		/// <param name="address"></param>
		/// <returns></returns>
		public static EnOceanCommandTelegram CreateEnableInputFilter(byte[] address)
		{
			// The command is the same for both filter directions; only the status byte decides
			// whether the filter is turned on or off.
			return new RalvitoCommandTelegram(RalvitoCommandTelegram.CMD_SET_INFI_DISABLE, address, RalvitoCommandTelegram.STATUS_SET_INFI_ENABLED);
		}

		/// <summary>
		/// Erzeugt ein Command zur Deaktivierung des Eingangsfilters.
		/// </summary>
		/// <param name="address"></param>
		/// <returns></returns>
		public static EnOceanCommandTelegram CreateDisableInputFilter(byte[] address)
		{
			return new RalvitoCommandTelegram(RalvitoCommandTelegram.CMD_SET_INFI_DISABLE, address, RalvitoCommandTelegram.STATUS_SET_INFI_DISABLED);
		}

		public static EnOceanCommandTelegram CreateSetNewBaseId(byte[] oldAddress, byte[] newAddress)
		{
			EnOceanCommandTelegram ect = new RalvitoCommandTelegram(RalvitoCommandTelegram.CMD_SET_NEW_BASEID, oldAddress);
			// The new address goes into the four reserved bytes 1 to 4, while the old address
			// stays at bytes 5 to 8; newAddress needs at least 4 bytes.
			ect.RawDataBytes[1] = newAddress[0];
			ect.RawDataBytes[2] = newAddress[1];
			ect.RawDataBytes[3] = newAddress[2];
			ect.RawDataBytes[4] = newAddress[3];
			return ect;
		}
	}
}
