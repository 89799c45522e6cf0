using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This base class serves as a container for Description Information Blocks.
	/// </summary>
	public class CDib : CMandatoryConversionMethods
	{
		/// <summary>
		/// Description information block length and description type
		/// </summary>
		private const int m_ConstStructureLength = 2;


		/// <summary>
		/// Description information block length
		/// </summary>
		protected int m_nStructureLength;

		/// <summary>
		/// Description type
		/// </summary>
		protected DescType m_eDescriptionType;


		public CDib()
		{
			m_nStructureLength = 0;
			m_eDescriptionType = DescType.DescTypeUndefined;
		}


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			CProtocolRep.AddSize(ref Packet, m_nStructureLength);
			CProtocolRep.Add(ref Packet, (int) m_eDescriptionType, 1);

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

			// Members are initialized in derived classes

			m_nStructureLength = CProtocolRep.GetSize(ref Packet);

			int nDescTypeInPacket = CProtocolRep.GetInt(ref Packet, 1);

			// check for description type range
			if (!System.Enum.IsDefined(typeof(DescType), nDescTypeInPacket) ||
				nDescTypeInPacket == (int) DescType.DescTypeUndefined)
			{
				throw new EnumOutOfRangeException("(DescType)CDib::m_eDecriptionType", nDescTypeInPacket);
			}
			else
			{
				m_eDescriptionType = (DescType) nDescTypeInPacket;
			}

			return eResult;
		}


		/// <summary>
		/// Gets the number of bytes this object needs when stored in a packet.
		/// </summary>
		/// <returns>Number of bytes.</returns>
		public override int GetSize(int nDerivedTotalSize)
		{
			int nSize = nDerivedTotalSize;

			// The length grows by two bytes once the content exceeds 252, so blocks larger than
			// one length byte can hold take an extended header.
			if(nDerivedTotalSize <= 252)
			{
				nSize += m_ConstStructureLength;
			}
			else
			{
				nSize += m_ConstStructureLength + 2;
			}

			return nSize;
		}


		/// <summary>
		/// Get/Set description information block length.
		/// </summary>
		public int StructureLength
		{
			get
			{
				return m_nStructureLength;
			}
			set
			{
				m_nStructureLength = value;
			}
		}

		/// <summary>
		/// Get/Set description type.
		/// </summary>
		public DescType DescriptionType
		{
			get
			{
				return m_eDescriptionType;
			}
			set
			{
				m_eDescriptionType = value;
			}
		}
	}
}
