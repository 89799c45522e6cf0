using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Connection Response Data Block for tunnelling connections.
	/// </summary>
	public class CTunnelingCrd : CCrd
	{
		/// <summary>
		/// 2: Knx Individual Address 
		/// </summary>
		const int m_ConstStructureLength = 2;

		/// <summary>
		/// Address
		/// </summary>
		protected IndivAddr m_IndivAddress;


		public CTunnelingCrd()
		{
			m_IndivAddress = new IndivAddr();
			m_IndivAddress.Address = 0;
		}


		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="ia">Address to set.</param>
		public CTunnelingCrd(IndivAddr ia)
		{
			// The given instance is stored directly, so changing IndAddress later changes the
			// caller's object too.
			m_IndivAddress = ia;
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

			// The individual address is written as two bytes, in the order chosen by
			// CProtocolRep.Add.
			CProtocolRep.Add(ref Packet, m_IndivAddress.Address, 2);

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

			// The base header has to be consumed first, since the two address bytes follow it.
			base.Initialize(ref Packet);

			m_IndivAddress = new IndivAddr(CProtocolRep.GetUshort(ref Packet, 2));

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
		/// Get/Set the KNX individual address of the KNXnet/IP server device set to
		/// assign to the tunnelling client.
		/// </summary>
		public ushort IndAddress
		{
			get
			{
				return m_IndivAddress.Address;
			}
			set
			{
				// This throws if the instance was built with a null IndivAddr.
				m_IndivAddress.Address = value;
			}
		}

		/// <summary>
		/// Gets/Sets the IndivAddress member.
		/// </summary>
		public IndivAddr IndivAddress
		{
			get
			{
				return m_IndivAddress;
			}
			set
			{
				m_IndivAddress = value;
			}
		}
	}
}
