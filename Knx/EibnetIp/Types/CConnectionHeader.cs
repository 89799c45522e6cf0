using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Connection header of EIBnet/IP connection oriented messages.
	/// </summary>
	public class CConnectionHeader : CMandatoryConversionMethods
	{
		public const byte FIXED_CONNECTION_HEADER_SIZE = 4;

		// Literal 0x04 shall be entered as structure length, the length of the header
		protected byte m_byStructureLength;

		// Communication channel ID allows client and server to identify the intended
		// destination of point to point communication (i.e. tunneling).
		protected byte m_byChannelId;

		// Status = 0 indicates no error. In the event of an error the client may request diagnostic 
		// information through the Device Management connection.
		protected byte m_byStatus;

		protected CSequenceCounter m_SequenceCounter;

		public CConnectionHeader()
		{
			// The header is always 4 bytes: length, channel id, sequence counter and one trailing
			// byte.
			m_byStructureLength = FIXED_CONNECTION_HEADER_SIZE; // fixed number

			m_SequenceCounter = new CSequenceCounter();
		}


		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			Packet.Add(m_byStructureLength);
			Packet.Add(m_byChannelId);
			m_SequenceCounter.ToProtocolRep(ref Packet);
			// The fourth byte is written as 0 at all times; m_byStatus is never serialised.
			Packet.Add((byte) 0);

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

			// A new counter is made here, so a counter object obtained from the header before this
			// call no longer reflects the parsed value.
			m_SequenceCounter = new CSequenceCounter();

			m_byStructureLength = CProtocolRep.GetByte(ref Packet);
			m_byChannelId = CProtocolRep.GetByte(ref Packet);
			m_SequenceCounter.Initialize(ref Packet);
			// last byte is skipped! Cemi tunnel.info service has this always NULL.
			CProtocolRep.GetByte(ref Packet);

			return eResult;
		}


		public override int GetSize(int nDerivedTotalSize)
		{
			int nSize = 0;

			// don't forget the padding
			nSize = m_SequenceCounter.GetSize(0) + 3;

			return nSize;
		}

		public byte StructureLength
		{
			get
			{
				return m_byStructureLength;
			}
			set
			{
				m_byStructureLength = value;
			}
		}

		public byte CommunicationChannelId
		{
			get
			{
				return m_byChannelId;
			}
			set
			{
				m_byChannelId = value;
			}
		}

		public byte Status
		{
			get
			{
				return m_byStatus;
			}
			set
			{
				m_byStatus = value;
			}
		}

		public CSequenceCounter SequenceCounter
		{
			get
			{
				return m_SequenceCounter;
			}
			set
			{
				m_SequenceCounter = value;
			}
		}
	}
}
