using System;
using System.Collections;
using System.Net;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// IPv4 Control Endpoint shall be used for routing and tunneling messages,
	/// where IPv4 communications is used, no NAT is used and UDP shall be used
	/// as the transport layer protocol.
	/// (see EIBnet/IP spec Volume 2, Core, 7.1.4.4)
	/// 
	/// The Host Protocol Address Information (HPAI) is defined as follows:
	///
	///	The address uses the native IP address format of IPv4 - 32 bit unsigned
	/// value, and the native port number format of IP transport protocols - 16 bit
	/// unsigned value. Since the Host Protocol Address Information structure is
	/// using network (ie. "big-endian" or "MSB first") byte order, the high order
	/// bits begin at the lowest address.
	/// </summary>
	public class CIpv4Hpai : CHpai, IComparable
	{
		/// <summary>
		/// 4: IPv4 address, 2: Port number = 6 bytes.
		/// </summary>
		const int m_ConstStructureLength = 6;

		/// <summary>
		/// IP address - 32 bit unsigned value
		/// </summary>
		protected IPAddress m_ipaddrAddress;

		/// <summary>
		/// Port number - 16 bit unsigned value
		/// </summary>
		protected ushort m_nPortNumber;


		/// <summary>
		/// This message shall indicate the IPv4 UDP address and port
		/// (ie. a discovery endpoint or a data endpoint) the Server expects the
		/// connection request within.
		/// </summary>
		public CIpv4Hpai()
		{
			m_nStructureLength = GetSize(0);
			m_eHostProtocolCode = HostProtocol.HostProtocolIpv4Udp;
			m_nPortNumber = 0;
			m_ipaddrAddress = new System.Net.IPAddress(0);
		}

		public CIpv4Hpai(uint nIpAddress, ushort nPortNumber)
		{
			// The address is the structure length computed with a zero derived size, so the six
			// address bytes plus whatever the base adds are counted once here.
			m_nStructureLength = GetSize(0);
			m_eHostProtocolCode = HostProtocol.HostProtocolIpv4Udp;
			m_nPortNumber = nPortNumber;
			// Convert.ToInt64 widens the unsigned value so that addresses with the top bit set are
			// not read as negative by the IPAddress constructor.
			m_ipaddrAddress = new System.Net.IPAddress(Convert.ToInt64(nIpAddress));
		}

		public CIpv4Hpai(System.Net.IPAddress IpAddress, ushort nPortNumber)
		{
			m_nStructureLength = GetSize(0);
			m_eHostProtocolCode = HostProtocol.HostProtocolIpv4Udp;
			m_nPortNumber = nPortNumber;
			m_ipaddrAddress = IpAddress;
		}

		public CIpv4Hpai(System.Net.IPAddress IpAddress, int nPortNumber)
		{
			m_nStructureLength = GetSize(0);
			m_eHostProtocolCode = HostProtocol.HostProtocolIpv4Udp;
			// Convert.ToUInt16 throws an OverflowException for a port below 0 or above 65535
			// instead of silently wrapping.
			m_nPortNumber = Convert.ToUInt16(nPortNumber);
			m_ipaddrAddress = IpAddress;
		}

		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// The base header has to be written first, because the address and port follow it in
			// the block.
			base.ToProtocolRep(ref Packet);

			if(m_ipaddrAddress==null)
			{
				throw new System.ApplicationException("CIpv4Hpai::m_ipaddrIpAddress is null");
			}

			// The address is written in network order, high byte first, as the HPAI layout
			// requires.
			long aNwOrderAddress = IpFam.v4(m_ipaddrAddress);
			CProtocolRep.Add(ref Packet, Convert.ToUInt32(aNwOrderAddress), 4);
		
			CProtocolRep.Add(ref Packet, m_nPortNumber, 2);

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

			base.Initialize(ref Packet);

			// The four address bytes are read with GetUintLE, so that the IPAddress constructor,
			// which takes its value in the host's little-endian layout, sees the bytes in the same
			// order as on the wire.
			m_ipaddrAddress = new System.Net.IPAddress(Convert.ToInt64(CProtocolRep.GetUintLE(ref Packet,4)));
			m_nPortNumber = CProtocolRep.GetUshort(ref Packet, 2);

			return eResult;
		}

		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructSize = 0;

			iStructSize = base.GetSize(nDerivedTotalSize + m_ConstStructureLength);

			return iStructSize;
		}

		public override string ToString()
		{
			string sString = "";

			if(m_ipaddrAddress!=null)
			{
				sString = "IP address = " + m_ipaddrAddress.ToString()+", ";
			}
			sString += "port number = " + m_nPortNumber.ToString();

			return sString;
		}

		/// <summary>
		/// Method for manual sorting.
		/// </summary>
		/// <param name="obj">Other object to compare to.</param>
		/// <returns>first or second object is bigger</returns>
		public int CompareTo(object obj)
		{
			CIpv4Hpai other = (CIpv4Hpai) obj;
			// The addresses are compared as 64-bit values, so their difference cannot overflow;
			// only the sign of that difference is returned.
			long ipdiff = IpFam.v4(m_ipaddrAddress) - IpFam.v4(other.IpAddress);
			if (ipdiff != 0)
				return ipdiff < 0 ? -1 : 1;
			// Both ports are ushort and are widened to int, so this subtraction cannot overflow
			// either.
			return m_nPortNumber - other.PortNumber;
		}

		/// <summary>
		/// Get/Set the IP address
		/// </summary>
		public IPAddress IpAddress
		{
			get
			{
				return m_ipaddrAddress;
			}
			set
			{
				m_ipaddrAddress = value;
			}
		}
		/// <summary>
		/// Returns IP address in Network Order.
		/// This is similar to .NETs System.Net.IpAddress.NetworkToHostOrder(Int64) || System.Net.IpAddress.HostToNetworkOrder(Int64)
		/// however it is working in reverse order, the first parameter is required to be in host order.
		/// </summary>
		public IPAddress IpAddressNetworkOrder
		{
			get
			{
				// we do not convert, we get IP address in nw order.
				long lValHN = IpFam.v4(m_ipaddrAddress);
				long lValNH = IPAddress.HostToNetworkOrder(lValHN);

				// Dividing by 2^32 keeps the upper half of the 64-bit value that
				// HostToNetworkOrder produced, and the mask trims it to 32 bits.
				long lValNH_nw = (lValNH / 4294967296L) & 0xFFFFFFFF;

				IPAddress aAddr = new IPAddress(lValNH_nw);
				
				return aAddr;
			}
		}
		/// <summary>
		/// Get/Set the port number.
		/// </summary>
		public ushort PortNumber
		{
			get
			{
				return m_nPortNumber;
			}
			set
			{
				m_nPortNumber = value;
			}
		}
	}
}
