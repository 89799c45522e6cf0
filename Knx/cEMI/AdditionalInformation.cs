using System;
using System.Net.Sockets;
using Knx.Auxiliary;

namespace Knx.cEMI
{
	public class AdditionalInformation
	{
		/// <summary>
		/// Walks the additional information blocks. Byte 1 holds their total length, and the first
		/// block starts at index 2. Each block is a type byte, a length byte, then that many data
		/// bytes. Returns -1 when no further block exists.
		/// </summary>
		private static int GetNextAddInfo(byte[] abycEmi, int nStartIndex)
		{
			int nAddInfoLength = Convert.ToInt32(abycEmi[1]);
			int nRetValue = -1; //-1 means that there is no next block

			if (nAddInfoLength == 0)
				return -1;
            
			// Any start index below 2 means "begin", so callers pass 0 to get the first block.
			if (nStartIndex < 2)
				return 2;

			try
			{
				// Example: a block at 2 with length 2 gives a next index of 6. An index past the
				// array end throws, and the catch turns that into -1.
				nRetValue = nStartIndex + 2 + Convert.ToInt32(abycEmi[nStartIndex + 1]);

				// The comparison is against the length byte alone, without the 2-byte offset where
				// the blocks begin. So a block starting at or beyond index nAddInfoLength is never
				// returned.
				if(nRetValue >= nAddInfoLength)
					nRetValue = -1; 
			}
			catch(Exception)
			{
				nRetValue = -1;
			}

			return nRetValue;
		}
		/// <summary>
		/// the Busmon status info denotes a parity error on byte-level
		/// </summary>
		public static byte GetBusmonStatusInfo(byte[] abycEmi)
		{
			int nIndex = 0;
			byte rcvdStatusInfo = 0;

			// Every block is scanned, so if the type repeats, the last match wins. If there is no
			// match the result is 0.
			while((nIndex = AdditionalInformation.GetNextAddInfo(abycEmi, nIndex)) != -1)
			{
				if(abycEmi[nIndex] == Convert.ToByte(AdditionalInformation.ID.BusmonStatusInfo))
				{
					rcvdStatusInfo = abycEmi[nIndex + 2];
				}
			} 

			return rcvdStatusInfo;
		}
		/// <summary>
		/// returns the relative timestamp, if there are any in the EMI.
		/// the timestamp is 16-bit
		/// </summary>
		public static byte[] GetTimestampRelative(byte[] abycEmi)
		{
			int nIndex = 0;
			byte[] rcvdTimestampRelative = null;

			// If there is no timestamp block the result is null. If there are several, the last
			// one wins. The two bytes are copied in frame order.
			while((nIndex = AdditionalInformation.GetNextAddInfo(abycEmi, nIndex)) != -1)
			{
				if(abycEmi[nIndex] == Convert.ToByte(AdditionalInformation.ID.TimestampRelative))
				{
					rcvdTimestampRelative = new byte[2];
					rcvdTimestampRelative[0] = abycEmi[nIndex + 2];
					rcvdTimestampRelative[1] = abycEmi[nIndex + 3];
				}
			} 

			return rcvdTimestampRelative;
		}
		/// <summary>
		/// additional information id, can be extended if needed
		/// </summary>
		public enum ID : int
		{
			PlMediumInformation = 0x01,
			RfMediumInformation = 0x02,
			BusmonStatusInfo = 0x03,
			TimestampRelative = 0x04,
			TimeDelayUntilSending = 0x05
		};
	}
}
