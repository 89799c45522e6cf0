using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This DIB shall indicate the KNXnet/IP interface device' MAC address.
	/// 
	/// The MAC address of the KNXnet/IP device. In the cPS-table and in the normal description information this
	/// is stored as part of the SCP (chapter 8), however, here it is located at a fixed address inside the DIB.
	/// </summary>
	public class CMacAddr : CMandatoryConversionMethods
	{
		/// <summary>
		/// 6 Bytes for mac address
		/// </summary>
		private const int MAC_ADDRESS_LENGTH = 6;

		/// <summary>
		/// MacAddr
		/// </summary>
		protected byte[] m_abyMacAddress;

		public CMacAddr()
		{
			m_abyMacAddress = new byte[MAC_ADDRESS_LENGTH];
		}

		public CMacAddr(byte[] MacAddress)
		{
			// If the argument is null or is not six bytes long, the field stays null, and later
			// serialisation or comparison will throw.
			if(MacAddress!=null && MacAddress.Length==MAC_ADDRESS_LENGTH)
			{
				m_abyMacAddress = MacAddress;
			}
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			for(int i=0; i<MAC_ADDRESS_LENGTH; i++)
			{
				Packet.Add(m_abyMacAddress[i]);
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

			// copy the MAC address
			try
			{
				// Six bytes are copied and then removed, so the packet's read position moves past
				// the MAC only when the copy succeeded.
				Packet.CopyTo(0, m_abyMacAddress, 0, MAC_ADDRESS_LENGTH);
				Packet.RemoveRange(0, MAC_ADDRESS_LENGTH);
			}
			catch(Exception e)
			{
				throw new System.ApplicationException("Device friendly name cannot be extracted!", e);
			}

			return eResult;
		}

		public override int  GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = nDerivedTotalSize;

			iStructureLength += MAC_ADDRESS_LENGTH;

			return iStructureLength;
		}

		/// <summary>
		/// Print MAC Address
		/// </summary>
		/// <returns>MAC address as colon separated hexadecimal values.</returns>
		public override string ToString()
		{
			string sResult="";

			// mac = MAC[0] : MAC[1] : MAC[2] : MAC[3] : MAC[4] : MAC[5]
			int i=0;

			foreach(byte byPart in m_abyMacAddress)
			{
				// further colons (":")
				if(i>0)
				{
					sResult+=":";
				}

				// just the hexadecimal values
				string sPart = System.Convert.ToString(byPart,16);

				// 2 digits
				if(sPart.Length<2)
				{
					sPart="0"+sPart;
				}

				sResult+=sPart;
				i++;
			}

			return sResult;
		}

		public bool CompareTo(byte[] OtherMacAddress)
		{
			if(OtherMacAddress==null)
			{
				return false;
			}
			else if(OtherMacAddress.Length!=MAC_ADDRESS_LENGTH)
			{
				return false;
			}

			for(int i=0;i<MAC_ADDRESS_LENGTH;i++)
			{
				// The bytes are compared one by one in order; the result is true only for an array
				// of exactly six bytes with every byte equal.
				if(this.m_abyMacAddress[i]!=OtherMacAddress[i])
				{
					return false;
				}
			}

			return true;
		}

		public byte[] Address
		{
			get
			{
				return m_abyMacAddress;
			}
			set
			{
				m_abyMacAddress = value;
			}
		}
	}
}
