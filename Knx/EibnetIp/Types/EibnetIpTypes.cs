/*
 * Enumerations give the numeric values of EIBnet/IP message fields: connection, description and
 * service types, service families, host protocols, error codes, KNX media and tunneling layers,
 * plus a few result and display enums. Most of them set their wire value explicitly and use -1 as
 * an Undefined member, which no unsigned wire value can equal.
 */
using Knx.cEMI;

namespace Knx.EibnetIp.Types
{
	#region enums
	public enum ConnType
	{
		ConnTypeUndefined						= -1,
		ConnTypeDeviceMgmtConnection	= 0x03,
		ConnTypeTunnelConnection		= 0x04,
		ConnTypeRemlogConnection		= 0x06,
		ConnTypeRemconfConnection		= 0x07,
		ConnTypeObjsvrConnection		= 0x08
	};


	public enum CoreErrorCodes
	{
		E_NO_ERROR				= 0x00,
		E_HOST_PROTOCOL_TYPE	= 0x01,
		E_VERSION_NOT_SUPPORTED	= 0x02,
		E_SEQUENCE_NUMBER		= 0x04
	};

	public enum CoreResult
	{
		CoreResultNoError = 0,
		CoreResultInsufficientMemory,
		CoreResultInsufficientData
	} ;

	public enum DescType
	{
		DescTypeUndefined  		= -1,
		DescTypeDeviceInfo 		= 0x01,
		DescTypeSuppSvcFamilies 	= 0x02,
		DescTypeMfrData 			= 0xFE
	};

	public enum DeviceDisplayType { Name, IpAddress, NameAndIpAddress };

	public enum EibnetIpDeviceClass
	{
		Undefined, A, B, C
	};

	public enum EibnetIpMsgHeaderVersion
	{
		EibnetIpMsgHeaderUndefined 		= -1,
		EibnetIpMsgHeaderS06V10				= 0x610
	} ;

	public enum HostProtocol
	{
		HostProtocolUndefined = -1,
		HostProtocolIpv4Udp		= 0x01,
		HostProtocolIpv4Tcp		= 0x02
	} ;

	public enum KnxMediumCode
	{
		KnxMediumCodeUndefined	 	= -1,
		/// <summary>
		/// The medium codes are distinct powers of two, so each one occupies a single bit.
		/// </summary>
		KnxMediumCodeTP0		= 1,		/* EIB-TP			Twisted Pair 1 */
		KnxMediumCodeTP1		= 2,		/* EIB-TP 2 (0)	Twisted Pair 1 */
		KnxMediumCodePL110	= 4,		/* EIB-PL 110	Power Line 110 kHz */
		KnxMediumCodePL132	= 8,		/* EIB-PL 132	Power Line 132 kHz */ 
		KnxMediumCodeRF		= 16		/* EIB-RF		Radio Frequency 868 MHz */
	} ;

	public enum SvcFamily
	{
		ServiceFamilyUndefined		= -1,
		ServiceFamilyCore			= 0x02,
		ServiceFamilyDeviceMgmt		= 0x03, 
		ServiceFamilyTunneling		= 0x04,
		ServiceFamilyRouting		= 0x05,
		ServiceFamilyRemoteLogging	= 0x06,
		ServiceFamilyRemoteConfiguration = 0x07,
		ServiceFamilyObjectServer	= 0x08
	}; 

	public enum SvcType
	{
		ServiceTypeUndefined				= -1,
		/// <summary>
		/// The high byte of each service type equals the SvcFamily value of its family: 0x201-0x20A
		/// core (0x02), 0x310-0x311 device management (0x03), 0x420-0x421 tunneling (0x04) and
		/// 0x530-0x531 routing (0x05), so value &gt;&gt; 8 gives the family.
		/// </summary>
		ServiceTypeSearchRequest			= 0x201,
		ServiceTypeSearchResponse			= 0x202,
		ServiceTypeDescriptionRequest		= 0x203,
		ServiceTypeDescriptionResponse		= 0x204,
		ServiceTypeConnectRequest			= 0x205,
		ServiceTypeConnectResponse			= 0x206,
		ServiceTypeConnectionStateRequest	= 0x207,
		ServiceTypeConnectionStateResponse	= 0x208,
		ServiceTypeDisconnectRequest		= 0x209,
		ServiceTypeDisconnectResponse		= 0x20A,
		ServiceTypeDeviceConfigurationRequest=0x310,
		ServiceTypeDeviceConfigurationAck	= 0x311,
		ServiceTypeTunnelingRequest			= 0x420,
		ServiceTypeTunnelingAck				= 0x421,
		ServiceTypeRoutingIndication		= 0x530,
		ServiceTypeRoutingLostMessage		= 0x531
	} ; 

	public enum TunnelingKnxLayer
	{
		TunnelUndefined	= -1,
		TunnelLinkLayer	= 0x02,
		TunnelRaw		= 0x04,
		TunnelBusmon	= 0x80
	};

	#endregion
}
