/*
 * Parses sensor telegrams that carry a single data byte, rejecting those whose Rorg is not 213,
 * and formats their id and status as text. A subclass reads a contact state from DataByte3.
 */
#define TRACE

using System.Runtime.CompilerServices;

using Microsoft.VisualBasic.CompilerServices;
using Interface_EnOcean.DataStructure.STM1Byte;
namespace Interface_EnOcean.DataStructure.STM1Byte
{
	public class EnOceanSTM1ByteSensor : EnOceanRadioTelegram
	{
		/// <summary>
		/// Throws EnOceanException when Rorg is not 213. The message shows 213 in decimal and the
		/// actual Rorg in hex, e.g. 'F6'.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanSTM1ByteSensor(byte[] bytes): base(bytes)
		{
			if (this.Rorg != 213)
			{
				throw new EnOceanException("Ungültiges EnOcean-Packet (nicht via STM1Byte erkannt): Org-ID '" + (byte) 213 + "' erwartet, '" + this.Rorg.ToString("X") + "'!");
			}
		}
		
		/// <summary>
		/// Bit 0 of DataByte3 selects the pressed or released text, and a clear bit 3 appends the
		/// sensor-defect text.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public override string ToString()
		{
			string text = "Id=0x" + this.IdBytesAsString + ";";
			text = text + " Tel.-Tag='" + this.DataByte3.ToString("X2") + "b '" + (EnOceanPacketEsp3.GetBit(this.DataByte3, 0) ? "Taste gedrückt '" : "Taste gelöst '");
			text += EnOceanPacketEsp3.GetBit(this.DataByte3, 3) ? string.Empty : "SensorDefekt '";
			text += " ";
			return text;
		}
	}
}

namespace Interface_EnOcean.DataStructure.STM1Byte
{
	public class EnOceanFensterkontaktFK101 : EnOceanSTM1ByteSensor
	{
		public const byte DATABYTE3_CONTACT = 9;
		public const byte DATABYTE3_NO_CONTACT = 8;
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanFensterkontaktFK101(EnOceanPacketEsp3 enOceanPacketEsp3): base(enOceanPacketEsp3)
		{
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanFensterkontaktFK101(byte[] bytes): base(bytes)
		{
		}
		
		/// <summary>
		/// True only when DataByte3 is 9 (DATABYTE3_CONTACT); 8 and every other value give false.
		/// </summary>
		public bool HasContact
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.DataByte3 == 9;
			}
		}
	}
}
