namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Parameters of an EIBnet/IP device.
	/// </summary>
	public class CEibnetIpParameter
	{
		/// <summary>
		/// Project Installation Identifier for Routing 
		/// </summary>
		protected ushort m_nProjectInstallationId;

		/// <summary>
		/// KNX Individual the EIBnet/IP device shall use for tunnelling
		/// or subnet address the EIBnet/IP Device shall use for Routing.
		/// </summary>
		protected ushort m_nKnxIndividualAddress;

		/// <summary>
		/// Additional Individual address. Either Multicast address of
		/// device, or a Unicast address of Device or 253 individual addresses
		/// (Device Management Connection, or Subnet Broadcast)
		/// </summary>
		protected ushort[] m_nAdditionalIndividualAddresses;

		/// <summary>
		/// Bit field holds configured IP Address Assignment method(s) of server. (manual, dhcp, bootp)
		/// </summary>
		protected byte m_byCurrentIpAssignmentMethod;

		/// <summary>
		/// Bit field indicating supported IP Addres Assignment methods.
		/// </summary>
		protected byte m_byIpAssignmentMethod;

		/// <summary>
		/// Bitfield shows whether device can support a certain IP address assignment method.
		/// </summary>
		protected byte m_byIpCapabilities;


		/// <summary>
		/// Constructor.
		/// </summary>
		public CEibnetIpParameter()
		{
		}
	}
}
