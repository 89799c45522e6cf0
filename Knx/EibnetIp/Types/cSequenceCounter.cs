using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// A tunnel/secure session connection, which is used to send a number of related KNX data telegrams between 
	/// a client and a gateway...
	/// </summary>
	public class CSequenceCounter : CMandatoryConversionMethods
	{
		/// <summary>
		/// Counter shall be incremented for each new cEMI message sent, exceptions are buffered cEMI telegrams .
		/// The gateway caches last received message data+max. 16 buffered telegrams.
		/// </summary>
		private byte	m_byCounter;


		/// <summary>
		/// Constructor. Sets counter to 0.
		/// </summary>
		public CSequenceCounter()
		{
			Reset();
		} 


		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;
			
			Packet.Add(m_byCounter);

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

			m_byCounter = CProtocolRep.GetByte(ref Packet);

			return eResult;
		}


		/// <summary>
		/// The counter is always one byte, whatever derived size is passed in.
		/// </summary>
		public override int GetSize(int nDerivedTotalSize)
		{
			return 1;
		}


		public void Reset()
		{
			m_byCounter = 0;
		}


		public void Inc()
		{
			// As a byte, the counter wraps from 255 back to 0 without any exception, outside a
			// checked context.
			m_byCounter++;
		}


		public byte Value
		{
			get
			{
				return m_byCounter;
			}
			set
			{
				m_byCounter = value;
			}
		}
	}
}
