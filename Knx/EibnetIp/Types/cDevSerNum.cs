using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This DIB shall indicate the KNXnet/IP interface device&apos; serial numbers.
	/// </summary>
	public class CDevSerNum : CMandatoryConversionMethods
	{
		// device serial number len in bytes
		private const int EIBNETIP_DEVICE_SERIAL_NUMBER_LENGTH = 6;

		/// <summary>
		/// serial number
		/// </summary>
		protected byte[] m_abyDevSerNum;


		public CDevSerNum()
		{
			m_abyDevSerNum = new byte[EIBNETIP_DEVICE_SERIAL_NUMBER_LENGTH];
		} 


		/// <summary>
		/// The bytes are printed most significant first as one hex number, for example
		/// 0x00FA12345678.
		/// </summary>
		public override string ToString()
		{
			string sResult="0x";

			for(int i=0;i<m_abyDevSerNum.Length;i++)
			{
				sResult+=m_abyDevSerNum[i].ToString("X2");
			}

			return sResult;
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			for(int i=0; i<m_abyDevSerNum.Length; i++)
			{
				Packet.Add(m_abyDevSerNum[i]);
			}

			return eResult;
		}

		/// <summary>
		/// Set/Get values of this EIBnet/IP object from the Packet.
		/// </summary>
		/// <param name="Packet">Packet containing the data of the EIBnet/IP object.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// copy the device serial number
			try
			{
				// CopyTo throws if fewer than six bytes remain. It also throws if the packet holds
				// something other than bytes, and any such failure is wrapped by the catch below.
				Packet.CopyTo(0, m_abyDevSerNum, 0, EIBNETIP_DEVICE_SERIAL_NUMBER_LENGTH);
				Packet.RemoveRange(0, EIBNETIP_DEVICE_SERIAL_NUMBER_LENGTH);
			}
			catch(Exception e)
			{
				throw new System.ApplicationException("MAC address cannot be extracted!", e);
			}

			return eResult;
		}

		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = nDerivedTotalSize;

			iStructureLength += EIBNETIP_DEVICE_SERIAL_NUMBER_LENGTH;

			return iStructureLength;
		}

		public byte[] Data
		{
			get
			{
				return m_abyDevSerNum;
			}
			set
			{
				m_abyDevSerNum = value;
			}
		}
	}
}
