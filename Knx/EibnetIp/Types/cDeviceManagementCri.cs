using System;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Connection Request Information Block for device management connections.
	/// </summary>
	public class CDeviceManagementCri : CCri
	{
		/// <summary>
		/// Constructor.
		/// </summary>
		public CDeviceManagementCri()
		{
			// Connection Type is Device Management
			// No other functionality in device management
			m_eConnectionType = ConnType.ConnTypeDeviceMgmtConnection;
		}
	}
}
