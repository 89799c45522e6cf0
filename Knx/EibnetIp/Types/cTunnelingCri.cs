using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Connection Request Information Block for tunnelling connections.
	/// </summary>
	public class CTunnelingCri : CCri
	{
		/// <summary>
		/// CTunnelingCri
		/// </summary>
		const int m_ConstStructureLength = 2; // TunnelingLayer (1) + Reserved (1)

		/// <summary>
		/// This field contains the requested requirements of the tunnelling client
		///	towards the KNXnet/IP gateway. A LinkLayer (2) connection shall indicate
		/// a KNX Link Layer, a Raw (4) connection a KNX Raw Frames, and
		/// BusMonitor (128) a KNX Monitor Frames connection
		/// </summary>
		protected TunnelingKnxLayer m_eTunnelingLayer;

		/// <summary>
		/// Unused. This field shall be set to 0x00 by the EIBnet/IP client and shall
		/// be ignored by the EIBnet/IP
		/// </summary>
		protected byte m_byReserved;

		/// <summary>
		/// Default constructor.
		/// </summary>
		public CTunnelingCri()
		{
			// Both constructors go through one initializer, so the length, the connection type and
			// the reserved byte are always set together.
			Initialize(TunnelingKnxLayer.TunnelUndefined);
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		public CTunnelingCri(TunnelingKnxLayer eTunnelingKnxLayer)
		{
			Initialize(eTunnelingKnxLayer);
		}

		/// <summary>
		/// Initializes this Cri with tunneling layer.
		/// </summary>
		/// <param name="eTunnelingKnxLayer">Requested tunneling layer.</param>
		protected void Initialize(TunnelingKnxLayer eTunnelingKnxLayer)
		{
			// GetSize(0) runs through CCri.GetSize and adds the base's two bytes, giving a
			// structure length of 4.
			m_nStructureLength = GetSize(0);
			m_eConnectionType = ConnType.ConnTypeTunnelConnection;
			m_eTunnelingLayer = eTunnelingKnxLayer;
			m_byReserved = 0;
		}

		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation-Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			base.ToProtocolRep(ref Packet);

			// The layer has to fit in one byte, as BusMonitor (128) does.
			CProtocolRep.Add(ref Packet, (int) m_eTunnelingLayer, 1);
			// The reserved byte is always written as 0, the value it is given in Initialize.
			Packet.Add(m_byReserved);

			return eResult;
		}

		/// <summary>
		/// Set/Get values of this EIBnet/IP object from the Packet.
		/// </summary>
		/// <param name="Packet">Packet containing the data of the EIBnet/IP object.</param>
		/// <returns>Operation-Result.</returns>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			return CoreResult.CoreResultNoError;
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
		/// Get/Set the tunneling layer for the knx message.
		/// </summary>
		public TunnelingKnxLayer TunnelingLayer
		{
			get
			{
				return m_eTunnelingLayer;
			}
			set
			{
				m_eTunnelingLayer = value;
			}
		}
	}
}
