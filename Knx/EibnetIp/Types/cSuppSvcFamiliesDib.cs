using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Supported service families are to be returned.
	/// </summary>
	public class CSuppSvcFamiliesDib : CDib
	{
		/// <summary>
		/// list of supported service families
		/// </summary>
		protected ArrayList m_oServiceFamilyList;


		public CSuppSvcFamiliesDib()
		{
			// Length of this structure 
			// (Description information Block length 1, and Description Type code 1)
			m_nStructureLength = 2;

			// Description Information Block provides Supported Service Families DIB.
			m_eDescriptionType = DescType.DescTypeSuppSvcFamilies;

			// Create an empty list of supported service families.
			m_oServiceFamilyList = new ArrayList();
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			base.ToProtocolRep(ref Packet);

			foreach(CServiceFamily theSvcFamily in m_oServiceFamilyList)
			{				
				theSvcFamily.ToProtocolRep(ref Packet);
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

			base.Initialize(ref Packet);

			// The body length is the declared length minus the header size, for example 8 - 2 = 6,
			// which gives three two-byte families.
			int nStructSize = m_nStructureLength - base.GetSize(0);


			// If the declared length is not even, the loop reads one family too many, and the last
			// read throws.
			while(nStructSize>0)
			{
				CServiceFamily newSvcFam = new CServiceFamily();
					
				try
				{
					newSvcFam.Initialize(ref Packet);
				}
				catch(Exception e)
				{
					throw new KnxIpException("Could not initialize service family data",e);
				}

				nStructSize -= newSvcFam.GetSize(0);
				this.Add(newSvcFam);
				// Add has already increased the length by 2, so it is taken back down here to keep
				// the length read from the packet unchanged.
				m_nStructureLength -= newSvcFam.GetSize(0);
			}
			return eResult;
		}

		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = 0;

			int dibCount = 0;

			// all our SvcFams
			foreach(CServiceFamily theSvcFamily in m_oServiceFamilyList)
			{				
				dibCount+=theSvcFamily.GetSize(0);
			}

			// The size is computed from the list rather than from m_nStructureLength, so replacing
			// ServiceFamilyList does not leave this value out of date.
			iStructureLength = base.GetSize(nDerivedTotalSize + dibCount);

			return iStructureLength;
		}
		
		public void Add(CServiceFamily svcFam)
		{
			m_oServiceFamilyList.Add(svcFam);
			// Each family adds its two bytes, the id and the version, to the stored length.
			m_nStructureLength += 2; // family id + version	
		}

		public bool IsSvcFamilySupported(SvcFamily ServiceFamily) 
		{
			bool supported = false;
			foreach(CServiceFamily svcFam in m_oServiceFamilyList)
			{
				if(svcFam.ServiceFamilyId == ServiceFamily)
				{
					supported = true;
					break;
				}
			}
			return supported;

		}

		/// <summary>
		/// Return SVC family at nIndex.
		/// </summary>
		/// <param name="nIndex">Index in the list of service families.</param>
		/// <returns>Service family id at the index.</returns>
		public SvcFamily GetSvcFamily(int nIndex)
		{
			if(nIndex<0 || nIndex>=this.Count)
			{
				throw new System.ArgumentOutOfRangeException("GetSvcFamily: invalid index " + nIndex + ", max="+ this.Count);
			}

			return ((CServiceFamily) m_oServiceFamilyList[nIndex]).ServiceFamilyId;
		}

		/// <summary>
		/// Get/Set member variable.
		/// </summary>
		public ArrayList ServiceFamilyList
		{
			get
			{
				return m_oServiceFamilyList;
			}
			set
			{
				m_oServiceFamilyList = value;
			}
		}

		public int Count
		{
			get
			{
				return m_oServiceFamilyList.Count;
			}
		}
	}
}
