using System;
using System.Collections;

using Knx.cEMI;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Raw cEMI message data transported in EIBnet/IP packets.
	/// </summary>
	public class cEmiData : CMandatoryConversionMethods
	{
		// Application Specific Data. Variable Length
		protected byte[] m_abyData;

		public cEmiData()
		{
		}

		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// the data might be null, if the server will provide us with a valid Knx.Data
			// part.
			if(m_abyData!=null)
			{
				// just copy the available data.
				foreach(byte theByte in m_abyData)
				{
					Packet.Add(theByte);
				}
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

			// Initialize takes every byte still left in the packet. This payload therefore has to
			// be the last item read from a packet.
			m_abyData = new byte[Packet.Count];

			for(int i=0,maxi=Packet.Count;i<maxi;i++)
			{
				m_abyData[i] = CProtocolRep.GetByte(ref Packet);
			}

			return eResult;
		}

		/// <summary>
		/// The derived size is ignored, because this payload has no header of its own.
		/// </summary>
		public override int GetSize(int nDerivedTotalSize)
		{
			int nSize = 0;

			if(m_abyData!=null)
			{
				nSize = m_abyData.Length;
			}

			return nSize;
		}

		public void Initialize(Knx.cEMI.cEmiTelegram Telegram)
		{
			m_abyData = new byte[Telegram.Length];

			for(int i=0;i<Telegram.Length;i++)
			{
				m_abyData[i]=Telegram.Data[i];
			}
		}

		public Knx.cEMI.cEmiTelegram GetcEmiTelegram()
		{
			cEmiTelegram aTel = new cEmiTelegram(m_abyData.Length);

			for(int i=0;i<m_abyData.Length;i++)
			{
				aTel.Data[i] = m_abyData[i];
			}

			return aTel;
		}

		/// <summary>
		/// Get/Set member variable.
		/// </summary>
		public Byte[] Data
		{
			get
			{
				return m_abyData;
			}
			set
			{
				m_abyData = value;
			}
		}

		public int Length
		{
			get
			{
				// This throws a NullReferenceException if no data has been set yet.
				return m_abyData.Length;
			}
		}

		public cEmiTelegram cEmiTel
		{
			get
			{
				return GetcEmiTelegram();
			}
			set
			{
				Initialize(value);
			}
		}
	}
}
