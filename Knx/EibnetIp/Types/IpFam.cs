using System;
using System.Net;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This class provides some additional helper methods for the IPAddress class.
	/// </summary>
	public abstract class IpFam
	{
		#region Construction
		/// <summary>
		/// Constructs this class.
		/// </summary>
		protected IpFam ( )
		{
			return;
		}
		#endregion

		#region Methods
		/// <summary>
		/// Returns true if the underlying IP address is of the ipv4 address family.
		/// </summary>
		/// <param name="addr">The IP address to analyze.</param>
		/// <returns></returns>
		public static bool IsV4 ( IPAddress addr )
		{
			// The family is decided by the byte length alone: 4 bytes means IPv4 and 16 bytes
			// means IPv6.
			Byte [] Bytes               = addr.GetAddressBytes();

			if ( Bytes.Length == 4 )
			{
				return true;
			}

			return false;
		}


		/// <summary>
		/// Returns true if the underlying IP address is of the ipv6 address family.
		/// </summary>
		/// <param name="addr">The IP address to analyze.</param>
		/// <returns></returns>
		public static bool IsV6 ( IPAddress addr )
		{
			Byte [] Bytes               = addr.GetAddressBytes();

			if ( Bytes.Length == 16 )
			{
				return true;
			}

			return false;
		}


		/// <summary>
		/// Provides the 32 bit representation of the IPV4 part of the underlying IP address.
		/// </summary>
		/// <param name="addr">The IP address to analyze.</param>
		/// <returns></returns>
		public static long v4 ( IPAddress addr )
		{
			byte [] Bytes               = addr.GetAddressBytes();
			long lResult                = 0;

			if ( Bytes.Length >= 4 )
			{
				// The last four bytes are used, so for a 16-byte address this reads its low 32
				// bits, as with an IPv4-mapped IPv6 address.
				int nOffset             = (Bytes.Length - 4);

				lResult = Convert.ToInt64 ( Bytes [ nOffset     ] ) * 16777216      + 
						  Convert.ToInt64 ( Bytes [ nOffset + 1 ] ) * 65536         + 
						  Convert.ToInt64 ( Bytes [ nOffset + 2 ] ) * 256           + 
						  Convert.ToInt64 ( Bytes [ nOffset + 3 ] );
			}

			return lResult;
		}
		#endregion
	}
}
