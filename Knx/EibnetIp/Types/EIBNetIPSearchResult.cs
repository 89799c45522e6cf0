#region using

using System;
using System.Collections;

#endregion // using

namespace Knx.EibnetIp.Types
{

	/// <summary> Data object class containing information of an eib net ip discovery request </summary>
	public class CSearchRequestBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the discovery endpoint hpai </summary>
	    protected CHpai	m_hpaiDiscoveryEndpoint;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CSearchRequestBody() 
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeSearchRequest;
		    // The default endpoint is IPv4, so the DiscoveryEndpoint cast succeeds until another
		    // HPAI type is assigned through DiscoveryEndpointBase.
		    m_hpaiDiscoveryEndpoint = new CIpv4Hpai();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // some sanity check
		        if (m_hpaiDiscoveryEndpoint == null) 
					throw (new ApplicationException("CSearchRequestBody::m_hpaiDiscoveryEndpoint is null"));

		        // depacketize body: at first, discovery endpoint
		        m_hpaiDiscoveryEndpoint.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // create discovery endpoint
		        m_hpaiDiscoveryEndpoint = new CIpv4Hpai();
				// The endpoint is recreated on every parse, so a subtype set through
				// DiscoveryEndpointBase is always replaced by an IPv4 HPAI when reading. Unlike
				// the other bodies, base.Initialize is not called before the body fields are read.
				m_hpaiDiscoveryEndpoint.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				// Each body adds its own member sizes to the derived total and lets the base add
				// the header part. For example, a body holding one HPAI reports base.GetSize(0 +
				// hpai size).
				int	nRet = 0;

				// get endpoint size
				int nSize = m_hpaiDiscoveryEndpoint.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize );

				return nRet;
			}


            #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai DiscoveryEndpointBase
        {
            get { return (m_hpaiDiscoveryEndpoint); }
            set { m_hpaiDiscoveryEndpoint = value; }
        }

        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai DiscoveryEndpoint
        {
            // The cast throws InvalidCastException if a non-IPv4 HPAI was stored through
            // DiscoveryEndpointBase.
            get { return ((CIpv4Hpai)m_hpaiDiscoveryEndpoint); }
            set { m_hpaiDiscoveryEndpoint = value; }
        }

        #endregion // accessors and mutators

    }

	/// <summary> Data object class containing information of an eib net ip discovery results </summary>
    public class CSearchResponseBody : CEibnetIpMsgBody
    {

	    #region private attributes 

	    /// <summary> IP (Internet Protocol) address and port number of the control endpoint </summary>
	    protected CHpai				m_hpaiControlEndpoint;

	    /// <summary> Description information block describing device </summary>
	    protected CDeviceInformationDib		m_oDeviceHardware;

        /// <summary> Description information block listing supported services </summary>
        protected CSuppSvcFamiliesDib	m_oSupportedServiceFamilies;

	    #endregion // private attributes 

	    #region constructors and destructors

        /// <summary> Constructor </summary> 
        public CSearchResponseBody() 
		{
		    // Initialize service type 
		    m_eServiceType = SvcType.ServiceTypeSearchResponse;

		    // and initialize member variables  
		    m_hpaiControlEndpoint           = null;
		    // All members stay null until Initialize or the setters fill them. ToProtocolRep and
		    // GetSize dereference them without checks, so a response built by hand needs all three
		    // set first.
		    m_oDeviceHardware               = null;
		    m_oSupportedServiceFamilies     = null;
        }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body

		        // first, control endpoint (hpai)
                m_hpaiControlEndpoint.ToProtocolRep(ref Packet);

		        // then, device information
                m_oDeviceHardware.ToProtocolRep(ref Packet);

		        // then, supported service families
                m_oSupportedServiceFamilies.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 
	
		        // call parent initialize
		        base.Initialize(ref Packet);

		        // all datatypes must be instantiated
		        // control endpoint
		        m_hpaiControlEndpoint = new CIpv4Hpai();
		        // Fresh instances are created before reading, so a reused object never mixes old
		        // values with new ones.
		        m_oDeviceHardware = new CDeviceInformationDib();
		        m_oSupportedServiceFamilies = new CSuppSvcFamiliesDib();

		        // now, initialize all body members
		        m_hpaiControlEndpoint.Initialize(ref Packet);
		        // The read order must match the write order in ToProtocolRep: control endpoint,
		        // then device information, then service families.
		        m_oDeviceHardware.Initialize(ref Packet);
		        m_oSupportedServiceFamilies.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// no members that require individual getsize
				// call base class GetSize with size 0 related to current datatype
				int	nSize = m_hpaiControlEndpoint.GetSize(0) + m_oDeviceHardware.GetSize(0) + m_oSupportedServiceFamilies.GetSize(0);
				nRet  = base.GetSize( nDerivedTotalSize + nSize );

				return (nRet);
			}

	    #endregion // stackable conversion calls

	    #region attribute accessors and mutators

        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai ControlEndpointBase
        {
            get { return (m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }
        
        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai ControlEndpoint
        {
            // The cast throws if a non-IPv4 HPAI was assigned through ControlEndpointBase.
            get { return ((CIpv4Hpai)m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

        /// <summary>Gets or sets the device's hardware description latin1 strings </summary>
        public CDeviceInformationDib DeviceHardware
        {
            get { return (m_oDeviceHardware); }
            set { m_oDeviceHardware = value; }
        }

        /// <summary>Gets or sets the supported service families latin1 strings </summary>
        public CSuppSvcFamiliesDib SupportedServiceFamilies
        {
            get { return (m_oSupportedServiceFamilies); }
            set { m_oSupportedServiceFamilies = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing request for description of device hardware </summary>
	public class CDescriptionRequestBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the control endpoint hpai </summary>
	    protected CHpai	m_hpaiControlEndpoint;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDescriptionRequestBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeDescriptionRequest;
		    // This body defaults to CIpv4Hpai like the others, so ControlEndpoint works on a
		    // fresh or parsed object until another HPAI type is assigned.
		    m_hpaiControlEndpoint = new CIpv4Hpai();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, control endpoint
		        m_hpaiControlEndpoint.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_hpaiControlEndpoint.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// no members that require individual getsize
				// call base class GetSize with size 0 related to current datatype
				nRet  = base.GetSize( nDerivedTotalSize + m_hpaiControlEndpoint.GetSize(0) );

				return nRet;
			}

	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai ControlEndpointBase
        {
            get { return (m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }
        
        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai ControlEndpoint
        {
            get { return ((CIpv4Hpai)m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of an achieved description of a device </summary>
	public class CDescriptionResponseBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> The struct holding the hardware info </summary>
	    protected CDeviceInformationDib		m_oDeviceHardware;

	    /// <summary> The struct holding the supported services info </summary>
	    protected CSuppSvcFamiliesDib		m_oSupportedServiceFamilies;

	    /// <summary> The list to receive additional data (NYI in standard!) </summary>
	    protected ArrayList					m_oExtendedDeviceInfoList;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDescriptionResponseBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeDescriptionResponse;
		    // Both DIBs exist from construction, so Initialize fills them in place and GetSize
		    // works on an empty object.
		    m_oDeviceHardware = new CDeviceInformationDib();
		    m_oSupportedServiceFamilies = new CSuppSvcFamiliesDib();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, hardware information
		        m_oDeviceHardware.ToProtocolRep(ref Packet);

		        // then, supported services info
		        m_oSupportedServiceFamilies.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize body
		        m_oDeviceHardware.Initialize(ref Packet);
		        // Device information precedes the service families on the wire, and the parse
		        // relies on that order. No base.Initialize call is made here.
		        m_oSupportedServiceFamilies.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// no members that require individual getsize
				// call base class GetSize with size 0 related to current datatype
				nRet  = base.GetSize( nDerivedTotalSize + DeviceHardware.GetSize(0) + m_oSupportedServiceFamilies.GetSize(0) );

				return nRet;
			}

	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the device's hardware description latin1 strings </summary>
        public CDeviceInformationDib DeviceHardware
        {
            get { return (m_oDeviceHardware); }
            set { m_oDeviceHardware = value; }
        }

        /// <summary>Gets or sets the supported service families latin1 strings </summary>
        public CSuppSvcFamiliesDib SupportedServiceFamilies
        {
            get { return (m_oSupportedServiceFamilies); }
            set { m_oSupportedServiceFamilies = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of to request a connection  </summary>
	public class CConnectRequestBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the control endpoint </summary>
	    protected CHpai	m_hpaiControlEndpoint;

	    /// <summary> Holds the data endpoint </summary>
	    protected CHpai	m_hpaiDataEndpoint;

	    /// <summary> Holds the connect request information (type and layer) </summary>
	    protected CCri	m_criConnectRequestInformation;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CConnectRequestBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeConnectRequest;
		    // These assignments go through the IPv4 setters, so the CHpai fields always start as
		    // CIpv4Hpai instances.
		    ControlEndpoint = new CIpv4Hpai();
		    DataEndpoint = new CIpv4Hpai();
		    ConnectRequestInformation = new CCri();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, control endpoint
		        m_hpaiControlEndpoint.ToProtocolRep(ref Packet);

		        // then, data endpoint
		        m_hpaiDataEndpoint.ToProtocolRep(ref Packet);

		        // last, connect request information
		        m_criConnectRequestInformation.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_hpaiControlEndpoint.Initialize(ref Packet);
		        // Wire order is control endpoint, data endpoint, then CRI, mirroring
		        // ToProtocolRep. Swapping the two HPAIs would swap the addresses silently.
		        m_hpaiDataEndpoint.Initialize(ref Packet);
		        m_criConnectRequestInformation.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// no members that require individual getsize
				// call base class GetSize with size 0 related to current datatype
				nRet  = base.GetSize( nDerivedTotalSize + m_hpaiControlEndpoint.GetSize(0) + m_hpaiDataEndpoint.GetSize(0) + m_criConnectRequestInformation.GetSize(0));

				return nRet;
			}

	    #endregion // stackable conversion calls

    #region attribute accessors and mutators
        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai ControlEndpointBase
        {
            get { return (m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai DataEndpointBase
        {
            get { return (m_hpaiDataEndpoint); }
            set { m_hpaiDataEndpoint = value; }
        }
        
        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai ControlEndpoint
        {
            get { return ((CIpv4Hpai)m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai DataEndpoint
        {
            get { return ((CIpv4Hpai)m_hpaiDataEndpoint); }
            set { m_hpaiDataEndpoint = value; }
        }

        /// <summary>Gets or sets the connect request info object </summary>
        public CCri	ConnectRequestInformation
        {
            get { return (m_criConnectRequestInformation); }
            set { m_criConnectRequestInformation = value; }
        }
    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the response of a connect request  </summary>
	public class CConnectResponseBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the channel id (connection id) </summary>
	    protected byte	m_byChannelId;

	    /// <summary> Holds the status byte </summary>
	    protected byte	m_byStatus;

	    /// <summary> Holds the data endpoint for KNXnet/IP device management </summary>
	    protected CHpai	m_hpaiDataEndpoint;

	    /// <summary> Holds the connect request information - type and parameters </summary>
	    protected CCrd	m_crdResponse;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CConnectResponseBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeConnectResponse;
		    // Channel id and status default to 0 until a response is parsed or set.
		    m_byChannelId = 0;
		    m_byStatus = 0;
		    m_hpaiDataEndpoint = new CIpv4Hpai();
		    m_crdResponse = new CCrd();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, commmunication channel id 1 byte
		        Packet.Add(m_byChannelId);

		        // then, status byte
		        Packet.Add(m_byStatus);

		        // then, data endpoint
		        m_hpaiDataEndpoint.ToProtocolRep(ref Packet);

		        // last, response parameters
		        m_crdResponse.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        // first byte: communication channel id
		        m_byChannelId = CProtocolRep.GetByte(ref Packet);

		        // second byte: status byte
		        m_byStatus = CProtocolRep.GetByte(ref Packet);

		        // IF: payload still contains data - otherwise was an error
		        if (Packet.Count > 0)
		        {
		            // third and following:  hpai and recvd connect response information
		            m_hpaiDataEndpoint.Initialize(ref Packet);
		            // The status check above means an error response with no bytes left after the
		            // status byte leaves the data endpoint and CRD at their constructor defaults.
		            m_crdResponse.Initialize(ref Packet);

			        // Old-style CRDs carry only the type and first bytes in the generic CRD. For a
			        // tunnel connection the two remaining bytes still sit in the packet after the
			        // CRD, so they are read here and the CRD is rebuilt as a tunnelling CRD.
			        if (m_crdResponse.ConnectionType == ConnType.ConnTypeTunnelConnection)
			        {
				        // initialize from crd v1.0, now the connection information is *inside* the crd
			    	    byte[] bCombined = m_crdResponse.ToProtocolRep();
                        
				        // fill with byte... must be at least 4 byte
				        byte[] bTunnelCRD = new byte[4];
				        // Only the first two bytes of the generic CRD are kept. The last two slots
				        // are filled from the packet below, giving a 4-byte tunnelling CRD.
				        Array.Copy(bCombined, bTunnelCRD, 2);

				        // append individual misc bytes
				        bTunnelCRD[2] = CProtocolRep.GetByte(ref Packet);
				        bTunnelCRD[3] = CProtocolRep.GetByte(ref Packet);
				        // The generic CRD is replaced, so callers reading ResponseData after a
				        // tunnel connect get a CTunnelingCrd, not the base type.
				        m_crdResponse = new CTunnelingCrd();
				        m_crdResponse.Initialize(bTunnelCRD);
			        }
		        }

		        // ok, return
		        return (r);
            }


            #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the channel id (communication channel)  </summary>
        public byte ChannelId
        {
            get { return (m_byChannelId); }
            set { m_byChannelId = value; }
        }

        /// <summary>Gets or sets the resulting status byte </summary>
        public byte Status
        {
            get { return (m_byStatus); }
            set { m_byStatus = value; }
        }
        
        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai DataEndpointBase
        {
            get { return (m_hpaiDataEndpoint); }
            set { m_hpaiDataEndpoint = value; }
        }
        
        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai DataEndpoint
        {
            get { return ((CIpv4Hpai)m_hpaiDataEndpoint); }
            set { m_hpaiDataEndpoint = value; }
        }

        /// <summary>Gets or sets the connect response data (e.g. knx individual address) </summary>
        public CCrd	ResponseData
        {
            get { return (m_crdResponse); }
            set { m_crdResponse = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a connection state request </summary>
	public class CConnectionStateRequestBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the communication channel id </summary>
	    protected	byte		m_byChannelId;

	    /// <summary> Holds the control endpoint HPAI </summary>
	    protected	CHpai		m_hpaiControlEndpoint;
	    /// <summary> enforce padding byte for padding </summary>
	    protected	byte		m_byReserved;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CConnectionStateRequestBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeConnectionStateRequest;
		    // The reserved byte is sent as-is. It defaults to 0 and only changes when read back
		    // from a packet.
		    m_byChannelId = 0;
		    m_byReserved = 0;
		    m_hpaiControlEndpoint = new CIpv4Hpai();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // serialize body: use everywhere/always BigEndian (nexthelperfunctions)
		        // 1. byte = communication channel id
		        Packet.Add(m_byChannelId);

		        // 2. byte = reserved
		        Packet.Add(m_byReserved);

		        // 3. bytes = control endpoint
			    m_hpaiControlEndpoint.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_byChannelId = CProtocolRep.GetByte(ref Packet);

		        // also get reserved byte (nevertheless unused)
		        m_byReserved = CProtocolRep.GetByte(ref Packet);

		        // get control endpoint
		        m_hpaiControlEndpoint.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the channel identifier </summary>
        public byte CommunicationChannelId
        {
            get { return (m_byChannelId); }
            set { m_byChannelId = value; }
        }

        /// <summary>Gets or sets the device's hpai endpoint addressing info </summary>
        public CHpai ControlEndpointBase
        {
            get { return (m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }
        
        /// <summary>Gets or sets the device's ip v4 hpai endpoint addressing info </summary>
        public CIpv4Hpai ControlEndpoint
        {
            get { return ((CIpv4Hpai)m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a connection state response </summary>
	public class CConnectionStateResponseBody : CEibnetIpMsgBody
    {
	    #region Catwn variables

	    /// <summary> Holds the communication channel id </summary>
	    protected	byte		m_byChannelId;

	    /// <summary> Holds the gateways status 0 = no error </summary>
	    protected	byte		m_byStatus;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CConnectionStateResponseBody() 
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeConnectionStateResponse;
		    // Status 0 means no error, per the field note.
		    m_byStatus = 0;
		    m_byChannelId = 0;
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // serialize body
		        // 1. byte = communication channel id
		        CProtocolRep.Add(ref Packet, m_byChannelId, 1);

		        // 2. byte = status byte
		        CProtocolRep.Add(ref Packet, m_byStatus, 1);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_byChannelId = CProtocolRep.GetByte(ref Packet);
		        // Exactly two bytes are read: channel id, then status. No GetSize override exists
		        // here, so size comes from the base class alone.
		        m_byStatus = CProtocolRep.GetByte(ref Packet);

		        // ok, return
		        return (r);
            }

	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the channel identifier </summary>
        public byte ChannelId
        {
            get { return (m_byChannelId); }
            set { m_byChannelId = value; }
        }

        /// <summary>Gets or sets the connection status byte </summary>
        public byte Status
        {
            get { return (m_byStatus); }
            set { m_byStatus = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a disconnect response </summary>
	public class CDisconnectResponseBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the communication channel id to be disconnected </summary>
	    protected	byte		m_byChannelId;

	    /// <summary> Holds the gateways status after disconnect </summary>
	    protected	byte		m_byStatus;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDisconnectResponseBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeDisconnectResponse;
		    m_byChannelId = 0;
		    m_byStatus = 0;
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // serialize body
		        // 1. byte = communication channel id
		        Packet.Add(m_byChannelId);

		        // 2. byte = status byte
		        Packet.Add(m_byStatus);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_byChannelId = CProtocolRep.GetByte(ref Packet);
		        // Read order is channel id, then status, matching the two Packet.Add calls.
		        m_byStatus = CProtocolRep.GetByte(ref Packet);

		        // ok, return
		        return (r);
            }

	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the communication channel id  </summary>
        public byte ChannelId
        {
            get { return (m_byChannelId); }
            set { m_byChannelId = value; }
        }

        /// <summary>Gets or sets the resulting status byte </summary>
        public byte Status
        {
            get { return (m_byStatus); }
            set { m_byStatus = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a disconnect request </summary>
	public class CDisconnectRequestBody : CEibnetIpMsgBody
	{
	    #region Catwn variables

	    /// <summary> Holds the communication channel id </summary>
	    protected	byte		m_byChannelId;

	    /// <summary> Holds the control endpoint HPAI </summary>
	    protected	CHpai		m_hpaiControlEndpoint;

	    /// <summary> enforce padding byte for padding </summary>
	    protected	byte		m_byReserved;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDisconnectRequestBody()
		{
		    // initialize header & body
		    m_eServiceType = SvcType.ServiceTypeDisconnectRequest;
		    // m_byReserved is not set explicitly, so it holds the byte default of 0 until
		    // Initialize reads it.
		    m_byChannelId = 0;
		    m_hpaiControlEndpoint = new CIpv4Hpai();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // serialize body: use everywhere/always BigEndian (nexthelperfunctions)
		        // 1. byte = communication channel id
		        Packet.Add(m_byChannelId);

		        // 2. byte = enforced misc byte
		        Packet.Add(m_byReserved);

		        // 3. bytes = control endpoint
			    m_hpaiControlEndpoint.ToProtocolRep(ref Packet);
		    
		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // call parent initialize
		        base.Initialize(ref Packet);

		        // now, initialize body
		        m_byChannelId = CProtocolRep.GetByte(ref Packet);

		        // also get reserved byte (nevertheless unused)
		        m_byReserved = CProtocolRep.GetByte(ref Packet);

		        // get control endpoint
		        m_hpaiControlEndpoint.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the device's communication channel id </summary>
        public byte ChannelId
        {
            get { return (m_byChannelId); }
            set { m_byChannelId = value; }
        }

        /// <summary>Gets or sets the device's control endpoint addressing info </summary>
        public CHpai ControlEndpoint
        {
            // This exposes only the base HPAI type. Unlike the other bodies there is no IPv4-typed
            // accessor.
            get { return (m_hpaiControlEndpoint); }
            set { m_hpaiControlEndpoint = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a tunneling request </summary>
	public class CTunnelingRequestBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the connection header structure (includes channel-id) </summary>
	    protected	CConnectionHeader	m_ConnectionHeader;

	    /// <summary> Holds the transport emi data (with EMI structure)  </summary>
	    protected	cEmiData			m_cEmiData;

	    #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CTunnelingRequestBody() 
		{
		    // Initialize service type to request
		    m_eServiceType = SvcType.ServiceTypeTunnelingRequest;

		    // instantiate body members
		    m_ConnectionHeader = new CConnectionHeader();
		    // Both members exist from construction, so Initialize can fill them in place.
		    m_cEmiData = new cEmiData();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, the connection header
		        m_ConnectionHeader.ToProtocolRep(ref Packet);

		        // then, the emi data
		        m_cEmiData.ToProtocolRep(ref Packet);
		    
		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize
		        m_ConnectionHeader.Initialize(ref Packet);
		        // The connection header must be read before the EMI data because the EMI data runs
		        // to the end of the body. No base.Initialize call is made here.
		        m_cEmiData.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get sizes
				int nSize = m_ConnectionHeader.GetSize(0) + m_cEmiData.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}


        #endregion // stackable conversion calls

	    #region attribute accessors and mutators
	    /// <summary> Gets or sets the connection header </summary>
	    public CConnectionHeader ConnectionHeader
	    {
		    get { return (m_ConnectionHeader); }
		    set { m_ConnectionHeader = value; }
	    }

	    /// <summary> Gets or sets the tunneled emi data </summary>
	    public cEmiData cEmiData
	    {
		    get { return (m_cEmiData); }
		    set { m_cEmiData = value; }
	    }
	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a tunneling ack
	/// </summary>
	public class CTunnelingAckBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the connection header structure (includes channel-id and status)
	    /// </summary>
	    protected	CConnectionHeader	m_ConnectionHeader;

	    #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CTunnelingAckBody() 
		{
		    // Initialize service type
		    m_eServiceType = SvcType.ServiceTypeTunnelingAck;

		    // create connection header
		    m_ConnectionHeader = new CConnectionHeader();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, the connection header
		        m_ConnectionHeader.ToProtocolRep(ref Packet);
		    
		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize
		        m_ConnectionHeader.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get sizes
				int nSize = m_ConnectionHeader.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}


        #endregion // stackable conversion calls

	    #region attribute accessors and mutators
	    /// <summary> Gets or sets the connection header </summary>
	    public CConnectionHeader ConnectionHeader
	    {
		    get { return (m_ConnectionHeader); }
		    set { m_ConnectionHeader = value; }
	    }
	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a device configuration request
	/// </summary>
	public class CDeviceConfigurationRequestBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the connection header structure (includes channel-id and status)
	    /// </summary>
	    protected	CConnectionHeader	m_ConnectionHeader;

	    /// <summary> Holds the tunnelled eib data (with EIB-emi structure)  </summary>
	    protected	cEmiData			m_cEmiData;
        #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDeviceConfigurationRequestBody()
		{
		    // Initialize service type
		    m_eServiceType = SvcType.ServiceTypeDeviceConfigurationRequest;

		    // create connection header
		    m_ConnectionHeader = new CConnectionHeader();
		    m_cEmiData = new cEmiData();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, the connection header
		        m_ConnectionHeader.ToProtocolRep(ref Packet);

		        // second, the eib data
		        m_cEmiData.ToProtocolRep(ref Packet);
		    
		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize
		        m_ConnectionHeader.Initialize(ref Packet);
		        // Same layout as the tunnelling request: header first, then EMI data.
		        m_cEmiData.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get sizes
				int nSize = m_ConnectionHeader.GetSize(0) + m_cEmiData.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}

	    #endregion // stackable conversion calls

	    #region attribute accessors and mutators
	    /// <summary> Gets or sets the connection header </summary>
	    public CConnectionHeader ConnectionHeader
	    {
		    get { return (m_ConnectionHeader); }
		    set { m_ConnectionHeader = value; }
	    }

	    /// <summary> Gets or sets the tunnelled emi data </summary>
	    public cEmiData cEmiData
	    {
		    get { return (m_cEmiData); }
		    set { m_cEmiData = value; }
	    }
	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a device configuration ack
	/// </summary>
	public class CDeviceConfigurationAckBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the connection header structure (includes channel-id and status)
	    /// </summary>
	    protected	CConnectionHeader	m_ConnectionHeader;

	    #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CDeviceConfigurationAckBody() 
		{
		    // Initialize service type
		    m_eServiceType = SvcType.ServiceTypeDeviceConfigurationAck;

		    // create connection header
		    m_ConnectionHeader = new CConnectionHeader();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: at first, the connection header
		        m_ConnectionHeader.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize
		        m_ConnectionHeader.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get sizes
				int nSize = m_ConnectionHeader.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}

	    #endregion // stackable conversion calls

	    #region attribute accessors and mutators
	    /// <summary> Gets or sets the connection header </summary>
	    public CConnectionHeader ConnectionHeader
	    {
		    get { return (m_ConnectionHeader); }
		    set { m_ConnectionHeader = value; }
	    }
	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a routing indication
	/// </summary>
	public class CRoutingIndicationBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the cemi data structure </summary>
	    protected	cEmiData	m_cEmiData;

	    #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CRoutingIndicationBody()
		{
		    // Initialize service type (request) and create the emi struct
		    m_eServiceType = SvcType.ServiceTypeRoutingIndication;
		    // This is assigned through the cEMIData property, which sets m_cEmiData.
		    cEMIData = new cEmiData();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // depacketize body: what else? the emi data!
		        m_cEmiData.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // initialize the emi data
		        m_cEmiData.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get size of size of the single member
				int nSize = m_cEmiData.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}

	    #endregion // stackable conversion calls

	    #region accessors and mutators

        /// <summary>Gets or sets the tunneled eib data</summary>
        public cEmiData cEMIData
        {
            get { return (m_cEmiData); }
            set { m_cEmiData = value; }
        }

	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of a routing lost message
	/// </summary>
	public class CRoutingLostMessageBody : CEibnetIpMsgBody
	{
	    #region private attributes 

	    /// <summary> Holds the lost message info structure </summary>
	    protected	CLostMessageInfo	m_LostMessageInfo;

	    #endregion // private attributes 

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CRoutingLostMessageBody()
		{
		    // Initialize service type and create the lost message info
		    m_eServiceType = SvcType.ServiceTypeRoutingLostMessage;
		    m_LostMessageInfo = new CLostMessageInfo();
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary>	Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
			{
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError;

		        // serialize body: the lost message info
		        m_LostMessageInfo.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
			{
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // create the lost message info
		        m_LostMessageInfo = new CLostMessageInfo();

		        // initialize
		        m_LostMessageInfo.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
				int	nRet = 0;

				// get sizes
				int nSize = m_LostMessageInfo.GetSize(0);
	
				// call base class GetSize with size  related to current datatype
				nRet = base.GetSize( nDerivedTotalSize + nSize);
				return nRet;
			}


        #endregion // stackable conversion calls

	    #region attribute accessors and mutators
	    /// <summary> Gets or sets the lost message info </summary>
	    public CLostMessageInfo LostMessageInfo
	    {
		    get { return (m_LostMessageInfo); }
		    set { m_LostMessageInfo = value; }
	    }
	    #endregion // accessors and mutators

    }

	/// <summary> Data object class containing the data struct of an eibnet ip discovery request
	/// </summary>
	public class CSearchRequest : CEibnetIpMsg
	{
	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CSearchRequest()
	    {
            // The header takes its service type from the body, so both always agree for this
            // message.
            m_MsgHeader = new CEibnetIpMsgHeader10();
            m_MsgBody = new CSearchRequestBody();
            Header.ServiceType = Body.ServiceType;
	    }

	    /// <summary> Overloaded constructor </summary>
	    public CSearchRequest(System.Net.IPAddress IpAddress, UInt16 PortNumber) 
	    {
            m_MsgHeader = new CEibnetIpMsgHeader10();
            m_MsgBody = new CSearchRequestBody();
            Header.ServiceType = Body.ServiceType;
            // These writes go through the IPv4 cast of the default endpoint.
            Body.DiscoveryEndpoint.IpAddress = IpAddress;
            Body.DiscoveryEndpoint.PortNumber = PortNumber;
	    }


        /// <summary> Overloaded constructor </summary>
        public CSearchRequest(System.Net.IPAddress IpAddress, Int32 PortNumber)
        {
            m_MsgHeader = new CEibnetIpMsgHeader10();
            m_MsgBody = new CSearchRequestBody();
            Header.ServiceType = Body.ServiceType;
            Body.DiscoveryEndpoint.IpAddress = IpAddress;
            // Convert.ToUInt16 throws OverflowException for ports below 0 or above 65535.
            Body.DiscoveryEndpoint.PortNumber = System.Convert.ToUInt16(PortNumber);
        }

	    /// <summary> Overloaded constructor: instantiates the object with the search request packet </summary>
	    public CSearchRequest(byte[] abyPacket)
	    {
            // initialize
            Initialize(abyPacket);
	    }

	    /// <summary> Overloaded constructor: instantiates the object with the generic message packet </summary>
	    public CSearchRequest(CEibnetIpMsg GenericMsg) 
	    {
		    // check if generic message actually is a search request - otherwise never create an object
		    if (GenericMsg.Body.ServiceType == SvcType.ServiceTypeSearchRequest)
      			    // store and customize the packet
			        Initialize(GenericMsg.ToProtocolRep());
		    else
			        throw (new ApplicationException("CSearchRequest cannot be instantiated by generic message that is no search request"));
	    }

	    #endregion // constructors and destructors

	    #region stackable conversion calls

            /// <summary> Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
		    {
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError; 

			    // serialize
			    base.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
		    {
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // recovery
			    // process base class
			    base.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
			    // call base class GetSize with size 0 related to current datatype
                return (base.GetSize(0));
			}


        #endregion // stackable conversion calls

    #region accessors and mutators()

	    /// <summary> Gets or sets the message header </summary>
	    public CEibnetIpMsgHeader10 Header
	    {
		    // The cast assumes the stored header is a CEibnetIpMsgHeader10.
		    get { return ((CEibnetIpMsgHeader10)m_MsgHeader); }
		    set { m_MsgHeader = value; }
	    }

	    /// <summary> Gets or sets the search request body </summary>
	    public CSearchRequestBody Body
	    {
		    get { return ((CSearchRequestBody)m_MsgBody); }
		    set { m_MsgBody = value; }
	    }

	    #endregion // accessors and mutators()

    }

	/// <summary> Data object class containing the data struct of an eibnet ip discovery response
	/// </summary>
	public class CSearchResponse : CEibnetIpMsg
	{
	    #region Catwn variables

	    /// <summary> Holds the type of display (Name, IP, Name and IP) </summary>
	    protected DeviceDisplayType m_DisplayType;

	    #endregion // Catwn variables

	    #region constructors and destructors

	    /// <summary> Constructor </summary>
	    public CSearchResponse()
	    {
            // Initialize the EIBnetIP header
            m_MsgHeader = new CEibnetIpMsgHeader10();
            m_MsgBody = new CSearchResponseBody();
            Header.ServiceType = Body.ServiceType;
            // The default display shows the friendly name plus the IP address in brackets.
            m_DisplayType = DeviceDisplayType.NameAndIpAddress;
	    }

	    /// <summary> Overloaded constructor: instantiates the object with the search response packet </summary>
	    public CSearchResponse(byte[] abyPacket)
	    {
            // initialize
            Initialize(abyPacket);
            // This is set after Initialize, so the parsed packet cannot override the display type.
            m_DisplayType = DeviceDisplayType.NameAndIpAddress;
	    }

	    /// <summary> Overloaded constructor: instantiates the object with the generic message packet </summary>
	    public CSearchResponse(CEibnetIpMsg GenericMsg) 
	    {
		    // check if generic message actually is a search response - otherwise never create an object
		    if (GenericMsg.Body.ServiceType == SvcType.ServiceTypeSearchResponse)
      			    // store and customize the packet
			        Initialize(GenericMsg.ToProtocolRep());
		    else
			        throw (new ApplicationException("CSearchResponse cannot be instantiated by generic message that is no search response"));

            // initialize as required
            m_DisplayType = DeviceDisplayType.NameAndIpAddress;
	    }

	    #endregion // constructors and destructors

	    #region operator overloads

	    /// <summary>Cast search response into string presentation </summary>
	    public override string ToString()
	    {
	        // If the result stays empty it is replaced below, so callers never get an empty
	        // string.
	        String dispString = "";

	        switch (m_DisplayType)
	        {
	            case DeviceDisplayType.Name:
	                if (Body.DeviceHardware != null) dispString = Body.DeviceHardware.DeviceFriendlyName;
	                break;
	            case DeviceDisplayType.IpAddress:
	                // The IpAddress case returns straight away and skips the empty-string
	                // replacement.
	                if (Body.ControlEndpoint != null) return Body.ControlEndpoint.IpAddress.ToString();
	                break;
	            case DeviceDisplayType.NameAndIpAddress:
	                if (Body.DeviceHardware != null) dispString = Body.DeviceHardware.DeviceFriendlyName;
	                // With no device information the result is only " (address)", with a leading
	                // space.
	                if (Body.ControlEndpoint != null) dispString += " (" + Body.ControlEndpoint.IpAddress.ToString() + ")";
	                break;
	            default:
	                // Any other enum value gives a fixed text instead of throwing.
	                dispString = "undefined viewtype";
	                break;
	        }

	        // let something not null be displayed, please!
	        if (dispString == "") dispString = "object values null";

	        // return the presentation
	        return (dispString);
	    }
	    #endregion // operator overloads

	    #region stackable conversion calls

            /// <summary> Convert internal data to protocol byte stream representation </summary> 
            public override CoreResult ToProtocolRep(ref ArrayList Packet) 
		    {
		        // default: return icr success 
		        CoreResult r = CoreResult.CoreResultNoError; 

			    // serialize
			    base.ToProtocolRep(ref Packet);

		        // ok, return to caller
		        return (r);
	        }


            /// <summary>	Recover internal data from protocol byte stream representation </summary> 
            public override CoreResult	Initialize(ref ArrayList Packet) 
		    {
		        // default: return icr success
		        CoreResult r = CoreResult.CoreResultNoError; 

		        // recovery
			    // process base class
			    base.Initialize(ref Packet);

		        // ok, return
		        return (r);
            }


            /// <summary>	get the size of the packet's protocol stream representation in bytes. </summary>
            public override int	GetSize(int nDerivedTotalSize) 
			{
			    // call base class GetSize with size 0 related to current datatype
                return (base.GetSize(0));
			}


        #endregion // stackable conversion calls

	    #region accessors and mutators()

	    /// <summary> Gets or sets the message header </summary>
	    public CEibnetIpMsgHeader10 Header
	    {
		    get { return ((CEibnetIpMsgHeader10)m_MsgHeader); }
		    set { m_MsgHeader = value; }
	    }

	    /// <summary> Gets or sets the search response body </summary>
	    public CSearchResponseBody Body
	    {
		    get { return ((CSearchResponseBody)m_MsgBody); }
		    set { m_MsgBody = value; }
	    }

        /// <summary>Gets or sets the display type </summary>
        public DeviceDisplayType DisplayType
        {
            get { return (m_DisplayType); }
            set { m_DisplayType = value; }
        }
	    #endregion // accessors and mutators()

	    #region status codes

	    /// <summary> Status codes of a connect response </summary>
	    private enum StatusCode
	    {
	        /// <summary>
	        /// Values are the connect response status bytes. This enum is private and not
	        /// referenced in this class.
	        /// </summary>
	        E_NO_ERROR = 0,
	        E_CONNECTION_TYPE = 34,
	        E_CONNECTION_OPTION = 35,
	        E_NO_MORE_CONNECTIONS = 36,
	    }

	    #endregion // status codes

    }

}
