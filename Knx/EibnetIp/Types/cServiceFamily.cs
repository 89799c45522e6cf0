using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Service Family
	/// </summary>
	public class CServiceFamily : CMandatoryConversionMethods
	{
		/// <summary>
		/// 1: Service Family Identifier, 1: Service Family Version
		/// </summary>
		const int m_ConstStructureLength = 2;


		/// <summary>
		/// This field shall define the service family identifier code. Refer to Service
		/// Family Identifiers for Configuration Protocol Version 1.0 (see Volume 1
		/// System Specifications, sub volume 4:Interworking, chapter 8). The following
		/// values shall be supported by all gateways:
		/// 2: Core
		/// 3: Device Management
		/// 4: Tunneling
		/// 5: Routing
		/// </summary>
		protected SvcFamily m_eServiceFamilyId;


		/// <summary>
		/// This field shall define the service family version as defined in the Service
		/// Family Identifiers for Configuration Protocol Version 1.0.
		/// </summary>
		protected byte m_byServiceFamilyVersion;


		/// <summary>
		/// Constructor.
		/// </summary>
		public CServiceFamily()
		{
			m_eServiceFamilyId = (SvcFamily) 0;
			m_byServiceFamilyVersion = 0;
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			// The identifier takes exactly one byte, so any enum value above 255 cannot be written
			// here.
			CProtocolRep.Add(ref Packet, (int) m_eServiceFamilyId, 1);
			Packet.Add(m_byServiceFamilyVersion);

			return CoreResult.CoreResultNoError;
		}

		/// <summary>
		/// Set/Get values of this EIBnet/IP object from the Packet.
		/// </summary>
		/// <param name="Packet">Packet containing the data of the EIBnet/IP object.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			int nSvcFamIdInPackage = CProtocolRep.GetByte(ref Packet);


			// check for service family id range
			if (!System.Enum.IsDefined(typeof(SvcFamily), nSvcFamIdInPackage) ||
				nSvcFamIdInPackage == (int) SvcFamily.ServiceFamilyUndefined)
			{
				throw new EnumOutOfRangeException("(SvcFamily)CServiceFamily::m_eServiceFamilyId", nSvcFamIdInPackage);
			}
			else
			{
				m_eServiceFamilyId = (SvcFamily) nSvcFamIdInPackage;
			}

			// The version is read as it stands with no range check; every byte value is accepted.
			m_byServiceFamilyVersion = CProtocolRep.GetByte(ref Packet);


			return eResult;
		}

		/// <summary>
		/// Gets the number of bytes this object needs when stored in a packet.
		/// </summary>
		/// <param name="nDerivedTotalSize">
		/// Number of bytes allocated so far by derived classes of this class.
		/// This allows setting of the uiStructureLength member correctly.
		/// </param>
		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = nDerivedTotalSize;

			iStructureLength += m_ConstStructureLength;

			return iStructureLength;
		}

		/// <summary>
		/// Get/Set the service family id.
		/// </summary>
		public SvcFamily ServiceFamilyId
		{
			get
			{
				return m_eServiceFamilyId;
			}
			set
			{
				m_eServiceFamilyId = value;
			}
		}

		/// <summary>
		/// Get/Set the service family version.
		/// </summary>
		public byte ServiceFamilyVersion
		{
			get
			{
				return m_byServiceFamilyVersion;
			}
			set
			{
				m_byServiceFamilyVersion = value;
			}
		}
	}
}
