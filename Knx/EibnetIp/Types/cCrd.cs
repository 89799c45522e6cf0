using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This base class serves as a container for Connection Response Data Blocks.
	/// </summary>
	public class CCrd : CMandatoryConversionMethods
	{
		/// <summary>
		/// 1: CRD Length, 1: Connection Type
		/// </summary>
		const int m_ConstStructureLength = 2;

		/// <summary>
		/// CRD Length
		/// </summary>
		protected int m_nStructureLength;

		/// <summary>
		/// Type of connection
		/// </summary>
		protected ConnType m_eConnectionType;


		public CCrd()
		{
			// For the bare header GetSize(0) is 2. Derived constructors do not recompute it, so a
			// derived block keeps this value unless it is set.
			m_nStructureLength = GetSize(0);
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
		/// Set/Get values of this EIBnet/IP object from the Packet.
		/// </summary>
		/// <param name="Packet">Packet containing the data of the EIBnet/IP object.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// Length and type are read one byte each. The type is cast without a range check, so
			// undefined values are kept as they are.
			m_nStructureLength = CProtocolRep.GetInt(ref Packet, 1);
			m_eConnectionType = (ConnType) CProtocolRep.GetInt(ref Packet, 1);

			return eResult;
		}


		public override int GetSize(int nDerivedTotalSize)
		{
			int iStructureLength = nDerivedTotalSize;

			// The same sizing rule as CCri: two extra bytes once the derived content passes 252.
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
		/// Get/Set CRD length.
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
