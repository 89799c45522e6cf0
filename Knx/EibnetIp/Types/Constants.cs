using System;
using System.Net;

namespace Knx.EibnetIp.Types
{

	/// <summary>
	/// This class provides useful constants.
	/// </summary>
	public class Constants
	{
		#region Construction
		/// <summary>
		/// Constructor.
		/// </summary>
		public Constants ( )
		{
			return;
		}
		#endregion

		#region Member Variables
		/// <summary>
		/// The eibnet ip multicast address.
		/// </summary>
		public static readonly IPAddress EibnetMCAddr = IPAddress.Parse("224.0.23.12");

		/// <summary>
		/// The eibnet ip multicast port.
		/// </summary>
		public static readonly int EibnetMCPort = 3671;

		/// <summary>
		/// Retry limit for connectionstate requests.
		/// </summary>
		public static readonly int ConnectionstateRequestRetries = 1;
		#endregion
	}



	/// <summary>
	/// This class provides useful timeout values.
	/// The values are supposed to fit into the spec.
	/// However, the use of other values, often found by tests, might avoid devices constantly not to reply.
	/// </summary>
	public class Timeouts
	{
		#region Construction
		/// <summary>
		/// Constructs this class.
		/// Just initializes some attributes.
		/// </summary>
		public Timeouts ( )
		{
			return;
		}
		#endregion

		#region Member Variables
		/// <summary>
		/// The connect request timeout of EibnetIpConnection.Connect().
		/// </summary>
		public static readonly int CONNECT_REQUEST_TIMEOUT = 10;

		/// <summary>
		/// The connectionstate request timeout of EibnetIpConnection.Connect().
		/// </summary>
		public static readonly int CONNECTIONSTATE_REQUEST_TIMEOUT = 10;

		/// <summary>
		/// The device configuration request timeout of EibnetIpConnection.Connect().
		/// </summary>
		public static readonly int DEVICE_CONFIGURATION_REQUEST_TIMEOUT = 10;

		/// <summary>
		/// The tunneling request timeout of EibnetIpConnection.Connect() and EibnetIpConnection.Transmit()
		/// </summary>
		public static readonly int TUNNELING_REQUEST_TIMEOUT = 1;
		#endregion
	}






	/// <summary>
	/// This class models the project/installation id of an EIBnet/IP device.
	/// </summary>
	public class ProjInstId
	{
		#region Member Variables
		/// <summary>
		/// Only the low 12 bits of the project number are kept, and the low 4 bits of the
		/// installation number, so together they fit in a 16-bit id.
		/// </summary>
		private uint m_nProjectNumber;
		private uint m_nInstallationNumber;
		#endregion


		#region Construction
		/// <summary>
		/// Constructs this class.
		/// </summary>
		public ProjInstId ( )
		{
			this.m_nProjectNumber			= 0;
			this.m_nInstallationNumber		= 0;
		}
		#endregion











		#region Methods
		/// <summary>
		/// Returns a visual representation of this class as string.
		/// </summary>
		/// <returns></returns>
		public override string ToString()
		{
			// The id is formatted as four hex digits, for example project 0x123 with installation
			// 5 gives "0x1235".
			return "0x" + this.ProjectInstallationId.ToString ("X4");
		}


		/// <summary>
		/// The project number.
		/// </summary>
		public uint ProjectNumber
		{
			get
			{
				return this.m_nProjectNumber;
			}

			set
			{
				// The mask 0x000000FFF is 0xFFF, so 12 bits are kept; for example 0x1234 is stored
				// as 0x234.
				this.m_nProjectNumber = value & 0x000000FFF;
			}
		}


		/// <summary>
		/// The installation number.
		/// </summary>
		public uint InstallationNumber
		{
			get
			{
				return this.m_nInstallationNumber;
			}

			set
			{
				// Only 4 bits are kept, so 17 is stored as 1.
				this.m_nInstallationNumber = value & 0x0000000F;
			}
		}


		/// <summary>
		/// The project/installation id.
		/// </summary>
		public ushort ProjectInstallationId
		{
			get
			{
				// Project goes into bits 4..15 and installation into bits 0..3. For example 0x234
				// << 4 + 5 = 0x2345. Because of the setter masks the sum never exceeds 0xFFFF, so
				// the conversion to UInt16 cannot overflow.
				return Convert.ToUInt16 ( (this.m_nProjectNumber << 4) + this.m_nInstallationNumber );
			}

			set
			{
				// This is the inverse of the getter: 0x2345 / 16 = 0x234 and 0x2345 % 16 = 5.
				this.m_nProjectNumber		= Convert.ToUInt32 ( value ) / 16;
				this.m_nInstallationNumber	= Convert.ToUInt32 ( value ) % 16; 
			}
		}
		#endregion
	}
}
