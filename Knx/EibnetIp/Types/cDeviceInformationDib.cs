using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This DIB shall indicate the KNXnet/IP interface device' device information
	/// </summary>
	public class CDeviceInformationDib : CDib
	{
		/// <summary>
		/// Device friendly name length in bytes.
		/// </summary>
		const int DEVICE_FRIENDLY_NAME_LENGTH = 30;


		/// <summary>
        /// Length of this field shall be 54 bytes.
        /// </summary>
		const int m_ConstStructureLength = 54;


		/// <summary>
		/// This field shall Identify the KNXnet/IP device as part of the combined KNXnet/IP
		/// and KNX specification.
		/// </summary>
		/// <remarks>
		/// A KNXnet/IP device that also is a KNX device shall read its
		/// KNXmedium type from address 0x0016 in KNX memory. A KNXnet/IP device
		/// that is not a KNX device shall fill out this field according to the KNXnet/IP
		/// device type. Since KNX medium was the only medium type defined at the KNXnet/IP
		/// release it was possible to use zero (0x00) to identify a non KNXnet/IP device.
		/// With the introduction of KNXnet/IP devices in the combined KNXnet/IP id model
		/// there are now also non KNX devices with KNXnet/IP interface.
		/// </remarks>
		protected KnxMediumCode m_eKnxMediumCode;


		/// <summary>
		/// State of KNXnet/IP Server
		/// </summary>
		protected byte m_devstatDeviceStatus;


		/// <summary>
		/// KNX individual address of a non KNXnet/IP device 
		/// as configured by ETS or 0 if none is set.
		/// </summary>
		protected IndivAddr m_indivaddrIndividualAddress;


		/// <summary>
		/// Project-Installation identifier of a non KNXnet/IP device.
		/// This is relevant in the context of building tools (e.g. ETS) for installing 
		/// KNXnet/IP devices to a secured site on
		/// behalf of the owner or organization responsible. This feature is to protect bus
		/// operation or network integrity when new equipment is added.
		/// </summary>
		protected ProjInstId m_piidInstallationId;


		/// <summary>
		/// The device serial number is a 48 bit unique serial number that is fixed for
		/// a KNXnet/IP device that is also a KNX device.
		/// </summary>
		protected CDevSerNum m_DeviceSerialNumber;


		/// <summary>
		/// The multicast address used for routing (KNXnet/IP object) or the multicast address
		/// used by the KNXnet/IP device mechanism (address 0x0035)
		/// </summary>
		protected System.Net.IPAddress m_ipaddrDeviceRoutingMcAddress;


		/// <summary>
		/// The MAC address of the KNXnet/IP device.
		/// </summary>
		protected CMacAddr m_MacAddress;


		/// <summary>
		/// This field shall indicate a user-friendly name of the KNXnet/IP device in
		/// the coded character set ISO 8859-1 (Latin-1) 
		/// </summary>
		/// <remarks>
		/// This allows each KNX IP-device to have a user-friendly name. The 
		/// field has fixed length of 30 octets. The name is represented in ISO 8859-1 
		/// ASCII. If the FriendlyName is shorter than 30 octets it should be 
		/// NULL terminated by the device. However, in cases when the name becomes 
		/// the exact 30 octets long at the last octet no NULL termination needs to follow.
		/// A NULL terminated FriendlyName can be encoded with remaining space
		/// after the NULL with chosen filling octets (e.g. 0x00).  
		/// The FriendlyName is writable through ETS or similar (e.g. EIBD) tools.
		/// </remarks>
		protected string m_sDeviceFriendlyName;


		public CDeviceInformationDib()
		{
			// Length of this block
			m_nStructureLength = GetSize(0);

			m_eKnxMediumCode = KnxMediumCode.KnxMediumCodeUndefined;

			// Description Information Block type is "Device Information DIB"
			m_eDescriptionType = DescType.DescTypeDeviceInfo;

			m_devstatDeviceStatus = 0;

			m_indivaddrIndividualAddress = new IndivAddr();
			m_piidInstallationId = new ProjInstId();
			m_DeviceSerialNumber = new CDevSerNum();
			m_MacAddress = new CMacAddr();
			m_ipaddrDeviceRoutingMcAddress = new System.Net.IPAddress(0);
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// DIB HEADER
			base.ToProtocolRep(ref Packet);

			CProtocolRep.Add(ref Packet, (int) m_eKnxMediumCode, 1);
			// The status byte goes through the ushort overload, and exactly one byte is written.
			CProtocolRep.Add(ref Packet, (ushort) m_devstatDeviceStatus, 1);
			CProtocolRep.Add(ref Packet, m_indivaddrIndividualAddress.Address, 2);
			CProtocolRep.Add(ref Packet, m_piidInstallationId.ProjectInstallationId, 2);
			m_DeviceSerialNumber.ToProtocolRep(ref Packet);
			// The multicast address is written in network order as four bytes, matching how
			// CIpv4Hpai writes its address.
			long addr = IpFam.v4(m_ipaddrDeviceRoutingMcAddress);
			CProtocolRep.Add(ref Packet, Convert.ToUInt32(addr), 4);
			m_MacAddress.ToProtocolRep(ref Packet);

			// Dev FN
			if(m_sDeviceFriendlyName!=null)
			{
				// Characters are cast to byte, so anything above U+00FF loses its high bits. Only
				// the first 30 characters are written.
				for(int i=0; i<m_sDeviceFriendlyName.Length && i<DEVICE_FRIENDLY_NAME_LENGTH; i++)
				{
					Packet.Add((byte) m_sDeviceFriendlyName[i]);
				}

				// padding after NULL has to be chosen filling octets (e.g. 0x00). thus, 0x00.
				for(int i=0; i<DEVICE_FRIENDLY_NAME_LENGTH - m_sDeviceFriendlyName.Length; i++)
				{
					Packet.Add((byte) 0);
				}
			}
			else
			{
				// With no name set, 30 zero bytes keep the block at its fixed length.
				CProtocolRep.PatchZero(ref Packet, DEVICE_FRIENDLY_NAME_LENGTH);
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

			// Members are initialized in this derived classes

			// DEviceInfoProps
			m_indivaddrIndividualAddress = new IndivAddr();
			m_piidInstallationId = new ProjInstId();
			m_DeviceSerialNumber = new CDevSerNum();
			m_ipaddrDeviceRoutingMcAddress = new System.Net.IPAddress(0);
			m_MacAddress = new CMacAddr();


			// ---------------------------------------------------
			// BASE
			base.Initialize(ref Packet);

			// An unknown or Undefined medium code throws, and the packet is then left partly
			// consumed.
			int nKnxMediumCodeInPacket = CProtocolRep.GetInt(ref Packet, 1);

			// check for knx medium code range
			if (!System.Enum.IsDefined(typeof(KnxMediumCode), nKnxMediumCodeInPacket) ||
				nKnxMediumCodeInPacket == (int) KnxMediumCode.KnxMediumCodeUndefined)
			{
				throw new EnumOutOfRangeException("(KnxMediumCode)CDeviceInformationDib::m_eKnxMediumCode", nKnxMediumCodeInPacket);
			}
			else
			{
				m_eKnxMediumCode = (KnxMediumCode) nKnxMediumCodeInPacket;
			}

			m_devstatDeviceStatus = CProtocolRep.GetByte(ref Packet);

			m_indivaddrIndividualAddress.Address = CProtocolRep.GetUshort(ref Packet, 2);
			m_piidInstallationId.ProjectInstallationId = CProtocolRep.GetUshort(ref Packet, 2);

			m_DeviceSerialNumber.Initialize(ref Packet);

			// m_ipaddrDeviceRoutingMcAddress it's in network byte order
			System.Net.IPAddress aIp = new System.Net.IPAddress(0);
			// GetUintLE is used for the same reason as in CIpv4Hpai: the IPAddress constructor
			// then yields the address in wire order.
			aIp = new System.Net.IPAddress(Convert.ToInt64(CProtocolRep.GetUintLE(ref Packet, 4)));
			m_ipaddrDeviceRoutingMcAddress = aIp;


			m_MacAddress.Initialize(ref Packet);

			// retrieve DEV_FRNDLY_NAME
			try
			{
				byte[] wb = new byte[DEVICE_FRIENDLY_NAME_LENGTH];
				char[] wc = new char[DEVICE_FRIENDLY_NAME_LENGTH];

				// Copy the friendly name to wb
				Packet.CopyTo(0, wb, 0, DEVICE_FRIENDLY_NAME_LENGTH);
				// All 30 bytes are removed whether or not a NUL ends the name earlier, so the next
				// block starts at the right offset.
				Packet.RemoveRange(0, DEVICE_FRIENDLY_NAME_LENGTH);

				int a =0;
				// convert to string
				foreach(byte nOneByte in wb)
				{
                    // Finish if terminated by 0 - NULL termination
                    if(nOneByte==0)break;

					// Each byte is mapped directly to a char, which decodes ISO 8859-1 one to one.
					wc[a++] = (char) nOneByte;
				}
				
				// The buffer is trimmed to the characters before the first NUL. A name with no NUL
				// keeps all 30.
				char[] wcc = new char[a];

				for(int i=0;i<a;i++)
				{
					wcc[i]=wc[i];
				}

				m_sDeviceFriendlyName = new string(wcc);
			}
			catch(Exception e)
			{
				throw new System.ApplicationException("Device friendly name cannot be extracted!", e);
			}

			return eResult;
		}

		/// <summary>
		/// Gets the number of bytes this object needs when stored in a packet.
		/// </summary>
		/// <returns>Number of bytes.</returns>
		public override int GetSize(int nDerivedTotalSize)
		{
			int nSize = 0;

			nSize = base.GetSize(nDerivedTotalSize + m_ConstStructureLength);

			return nSize;
		}

		/// <summary>
		/// Media code.
		/// </summary>
		public KnxMediumCode MediumCode
		{
			get
			{
				return m_eKnxMediumCode;
			}
			set
			{
				m_eKnxMediumCode = value;
			}
		}	

		/// <summary>
		/// KNX Server status bits
		/// </summary>
		public byte DeviceStatus
		{
			get
			{
				return m_devstatDeviceStatus;
			}
			set
			{
				m_devstatDeviceStatus = value;
			}
		}

		/// <summary>
		/// Address of device in KNX network
		/// </summary>
		public IndivAddr IndividualAddress
		{
			get
			{
				return m_indivaddrIndividualAddress;
			}
			set
			{
				m_indivaddrIndividualAddress = value;
			}
		}	

		public ProjInstId ProjectInstallationId
		{
			get
			{
				return m_piidInstallationId;
			}
			set
			{
				m_piidInstallationId = value;
			}
		}	

		/// <summary>
		/// Get/Set the DeviceSerialNumber member.
		/// </summary>
		public CDevSerNum DeviceSerialNumber
		{
			get
			{
				return m_DeviceSerialNumber;
			}
			set
			{
				m_DeviceSerialNumber = value;
			}
		}

		public System.Net.IPAddress DeviceRoutingMulticastAddress
		{
			get
			{
				return m_ipaddrDeviceRoutingMcAddress;
			}
			set
			{
				m_ipaddrDeviceRoutingMcAddress = value;
			}
		}	

		/// <summary>
		/// Get/Set the MAC address of the KNXnet/IP device.
		/// </summary>
		public CMacAddr MacAddress
		{
			get
			{
				return m_MacAddress;
			}
			set
			{
				m_MacAddress = value;
			}
		}	

		public string DeviceFriendlyName
		{
			get
			{
				return m_sDeviceFriendlyName;
			}
			set
			{
				m_sDeviceFriendlyName = value;
			}
		}	

	}
}
