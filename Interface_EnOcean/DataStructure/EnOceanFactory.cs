/*
 * Chooses which telegram class represents a received byte frame, based on a device-type string
 * fixed at construction and on flags read from the frame. CheckStructure checks the first one or
 * two bytes of a frame as they arrive. CreateStructure then wraps the full frame in an
 * EnOceanPacketEsp3 and passes it to one of three private dispatchers by telegram kind. The radio
 * dispatcher narrows further by sensor family, while message and command dispatch depend only on
 * the device type. The factory keeps no state besides the device type, which is set only in the
 * constructor.
 */
#define TRACE

using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

using Microsoft.VisualBasic.CompilerServices;
namespace Interface_EnOcean.DataStructure
{
	public class EnOceanFactory
	{
		/// <summary>
		/// Compared case-insensitively by every device check below; a null value makes those checks
		/// throw NullReferenceException on ToUpper.
		/// </summary>
		private string deviceType;
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanFactory(string type)
		{
			this.deviceType = type;
		}
		
		/// <summary>
		/// True when the device type matches either of two names, ignoring case through ToUpper on
		/// both sides.
		/// </summary>
		public bool IsEsp2
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return this.deviceType.ToUpper() == "EnOcean_2_EspDevice".ToUpper() || this.deviceType.ToUpper() == "UNREADABLE_ESP2_DEVICE_TYPE".ToUpper();
			}
		}
		
		/// <summary>
		/// Any device type that is not one of the two ESP2 names, including unknown ones, counts as
		/// ESP3.
		/// </summary>
		public bool IsEsp3
		{
			[MethodImplAttribute(MethodImplOptions.NoInlining)]
			get
			{
				return !this.IsEsp2;
			}
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private bool IsRalvitoSensor()
		{
			return this.deviceType.ToUpper() == "EnOcean_RalvitoSensor_EspDevice".ToUpper();
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private bool IsThermokonTft60()
		{
			return this.deviceType.ToUpper() == "EnOcean_Thermokon_TFT60_EspDevice".ToUpper();
		}
		
		/// <summary>
		/// Checks only the sync prefix of a frame being collected. The list is inspected when it
		/// holds exactly one or two bytes, and any other count, including zero or a full frame,
		/// returns true. For ESP3 a single byte must be 85. For ESP2 a single byte must equal
		/// SYNC_BYTE1 (165), and at two bytes the second must be SYNC_BYTE0 (90) or 91; the first
		/// byte is not rechecked then. Example for ESP2: [165] is true, [165, 91] is true, [165, 7]
		/// is false and [0] is false.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public bool CheckStructure(IList<byte> dataBytes)
		{
			bool result;
			if (this.IsEsp3)
			{
				if (dataBytes.Count == 1 && (int) dataBytes[0] != 85)
				{
					result = false;
				}
				else
				{
					result = true;
				}
			}
			else if (dataBytes.Count == 1 && (int) dataBytes[0] != EnOceanPacketEsp2.SYNC_BYTE1)
			{
				result = false;
			}
			else if (dataBytes.Count == 2 && (int) dataBytes[1] != EnOceanPacketEsp2.SYNC_BYTE0 && (int) dataBytes[1] != 91)
			{
				result = false;
			}
			else
			{
				result = true;
			}
			return result;
		}
		
		/// <summary>
		/// Builds the base ESP3 packet first and swaps in a timer-error telegram for a Thermokon
		/// TFT60 device. It then replaces the result with a more specific class according to its
		/// radio, message or command flag. Frames with none of these flags come back as the plain
		/// packet.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		public EnOceanPacketEsp3 CreateStructure(byte[] bytes)
		{
			EnOceanPacketEsp3 value = new EnOceanPacketEsp3(bytes);
			// Because of the short-circuit, the ESP2 parse runs only for Thermokon TFT60 devices.
			// For frames not starting with 85 it reads 14 bytes and throws EnOceanException on a
			// checksum mismatch, which aborts the whole creation.
			if (this.IsThermokonTft60() && new EnOceanPacketEsp2(bytes).IsThermokonTimerErrorTelegram)
			{
				value = new Interface_EnOcean.DataStructure.Thermokon.ThermokonTimerErrorTelegram(bytes);
			}
			// A timer-error telegram also passes through this dispatch, so if its flags mark it as
			// radio, message or command it is replaced by the object built there.
			if (value.IsReceiveRadioTelegram || value.IsTransmitRadioTelegram)
			{
				value = this.CreateRadioTelegram(value);
			}
			else if (value.IsMessageTelegram)
			{
				value = this.CreateMessageTelegram(value);
			}
			else if (value.IsCommandTelegram)
			{
				value = this.CreateCommandTelegram(value);
			}
			return value;
		}
		
		/// <summary>
		/// Tests the telegram families in a fixed order and uses the first that matches, so a
		/// telegram reporting more than one family gets the earliest. Reordering these checks
		/// changes which class is produced. Unmatched telegrams are returned as the generic radio
		/// telegram.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private EnOceanRadioTelegram CreateRadioTelegram(EnOceanPacketEsp3 enOceanPacketEspType3)
		{
			EnOceanRadioTelegram enOceanRadioTelegram = new EnOceanRadioTelegram(enOceanPacketEspType3);
			EnOceanRadioTelegram result;
			if (enOceanRadioTelegram.IsPtmSensor)
			{
				// A PTM sensor is narrowed once more: first the switch module, then the
				// SecuSignalFenstergriff class, otherwise the PTM sensor itself.
				Interface_EnOcean.DataStructure.PTM.EnOceanPTMSensor enOceanPTMSensor = this.CreatePtmSensor(enOceanRadioTelegram);
				if (enOceanPTMSensor.IsPtmSwitch)
				{
					result = new Interface_EnOcean.DataStructure.Ptm.EnOceanSwitchModule(enOceanPTMSensor);
				}
				else if (enOceanPTMSensor.IsSecuSignalFenstergriff)
				{
					result = new Interface_EnOcean.DataStructure.Ptm.EnOceanSecuSignalFenstergriff(enOceanPTMSensor);
				}
				else
				{
					result = enOceanPTMSensor;
				}
			}
			else if (enOceanRadioTelegram.IsStm1ByteSensor)
			{
				result = this.CreateStm1ByteSensor(enOceanRadioTelegram);
			}
			else if (enOceanRadioTelegram.IsStm4ByteSensor)
			{
				result = this.CreateStm4ByteSensor(enOceanRadioTelegram);
			}
			else if (enOceanRadioTelegram.IsVLDTelegram)
			{
				result = this.CreateVldTelegram(enOceanRadioTelegram);
			}
			else if (enOceanRadioTelegram.IsUTETelegram)
			{
				result = this.CreateUteTelegram(enOceanRadioTelegram);
			}
			else if (enOceanRadioTelegram.IsADTTelegram)
			{
				result = this.CreateAdtTelegram(enOceanRadioTelegram);
			}
			else
			{
				result = enOceanRadioTelegram;
			}
			return result;
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.PTM.EnOceanPTMSensor CreatePtmSensor(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			return new Interface_EnOcean.DataStructure.PTM.EnOceanPTMSensor(enOceanRadioTelegram);
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.STM4Byte.EnOceanSTM4ByteSensor CreateStm4ByteSensor(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			return new Interface_EnOcean.DataStructure.STM4Byte.EnOceanSTM4ByteSensor(enOceanRadioTelegram);
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.VLD.EnOceanVLDTelegram CreateVldTelegram(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			return new Interface_EnOcean.DataStructure.VLD.EnOceanVLDTelegram(enOceanRadioTelegram);
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.UTE.EnOceanUTETelegram CreateUteTelegram(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			return new Interface_EnOcean.DataStructure.UTE.EnOceanUTETelegram(enOceanRadioTelegram);
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.ADT.EnOceanADTTelegram CreateAdtTelegram(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			return new Interface_EnOcean.DataStructure.ADT.EnOceanADTTelegram(enOceanRadioTelegram);
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private Interface_EnOcean.DataStructure.STM1Byte.EnOceanSTM1ByteSensor CreateStm1ByteSensor(EnOceanRadioTelegram enOceanRadioTelegram)
		{
			Interface_EnOcean.DataStructure.STM1Byte.EnOceanSTM1ByteSensor enOceanSTM1ByteSensor = new Interface_EnOcean.DataStructure.STM1Byte.EnOceanSTM1ByteSensor(enOceanRadioTelegram);
			// For a Thermokon TFT60 this copies the radio telegram's DataByte0 into the sensor's
			// DataByte3 and zeroes DataByte0. For example, a DataByte0 of 0x09 yields DataByte3
			// 0x09 and DataByte0 0. Other devices keep the bytes as constructed.
			if (this.IsThermokonTft60())
			{
				enOceanSTM1ByteSensor.DataByte3 = enOceanRadioTelegram.DataByte0;
				enOceanSTM1ByteSensor.DataByte0 = 0;
			}
			return enOceanSTM1ByteSensor;
		}
		
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private EnOceanCommandTelegram CreateCommandTelegram(EnOceanPacketEsp3 enOceanPacketEspType3)
		{
			EnOceanCommandTelegram result;
			// The Ralvito check precedes Thermokon. Unknown devices fall back to the generic class.
			if (this.IsRalvitoSensor())
			{
				result = new Interface_EnOcean.DataStructure.Ralvito.RalvitoCommandTelegram(enOceanPacketEspType3);
			}
			else if (this.IsThermokonTft60())
			{
				result = new Interface_EnOcean.DataStructure.Thermokon.ThermokonCommandTelegram(enOceanPacketEspType3);
			}
			else
			{
				result = new EnOceanCommandTelegram(enOceanPacketEspType3);
			}
			return result;
		}
		
		/// <summary>
		/// The class is chosen from the configured device type alone, with the same precedence as
		/// command telegrams; the packet is only passed on to the chosen constructor.
		/// </summary>
		[MethodImplAttribute(MethodImplOptions.NoInlining)]
		private EnOceanMessageTelegram CreateMessageTelegram(EnOceanPacketEsp3 enOceanPacketEspType3)
		{
			EnOceanMessageTelegram result;
			if (this.IsRalvitoSensor())
			{
				result = new RalvitoMessageTelegram(enOceanPacketEspType3);
			}
			else if (this.IsThermokonTft60())
			{
				result = new ThermokonMessageTelegram(enOceanPacketEspType3);
			}
			else
			{
				result = new EnOceanMessageTelegram(enOceanPacketEspType3);
			}
			return result;
		}
	}
}
