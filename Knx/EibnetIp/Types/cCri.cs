using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Base class for Connection Request Information Blocks.
	/// </summary>
	public class CCri : CMandatoryConversionMethods
	{
		/// <summary>
		/// 1: CRI Length, 1: Connection Type
		/// </summary>
		const int m_ConstStructureLength = 2;

		/// <summary>
		/// CRI Length
		/// </summary>
		protected int m_nStructureLength;

		/// <summary>
		/// Type of connection
		/// </summary>
		protected ConnType m_eConnectionType;


		/// <summary>
		/// Constructor.
		/// </summary>
		public CCri()
		{
			// The bare header is two bytes, the length byte plus the connection type byte.
			m_nStructureLength = 2;
			m_eConnectionType = ConnType.ConnTypeUndefined;
		}

		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			CProtocolRep.AddSize(ref Packet, m_nStructureLength);
			CProtocolRep.Add(ref Packet, (int) m_eConnectionType, 1);

			return eResult;
		}


		/// <summary>
		/// Nothing is read here, so the packet is left where it was.
		/// </summary>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			return CoreResult.CoreResultNoError;
		}


		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = nDerivedTotalSize;

			// Once the derived content exceeds 252 bytes, two extra bytes are counted, presumably
			// for a long length field. For example, 10 derived bytes give 12, and 253 give 257.
			if(nDerivedTotalSize <= 252)
			{
				iStructureLength += m_ConstStructureLength;				
			}
			else
			{
				iStructureLength += m_ConstStructureLength + 2;
			}

			return iStructureLength;
		}


		/// <summary>
		/// Get/Set CRI length.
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
		/// Get/Set connection type.
		/// </summary>
		public ConnType ConnectionType
		{
			get
			{
				return m_eConnectionType;
			}
			set
			{
				m_eConnectionType = value;
			}
		}
	}
}
