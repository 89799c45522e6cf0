/*
 * Receives network callbacks from COM and forwards each one to a matching public delegate field,
 * with the arguments unchanged and in order. The four handlers are independent; an unset handler
 * makes its callback a no-op. The internal constructor zeroes the cookie and clears all handlers,
 * so only this assembly can create the sink. ClassInterfaceType.None exposes only the implemented
 * interface to COM.
 */
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class INetworkNotify_SinkHelper : INetworkNotify
	{
		public INetworkNotify_AvailableNetworksResponceEventHandler m_AvailableNetworksResponceDelegate;

		public INetworkNotify_NetworkSelectResponceEventHandler m_NetworkSelectResponceDelegate;

		public INetworkNotify_SignalStrengthChangesEventHandler m_SignalStrengthChangesDelegate;

		public INetworkNotify_RegisterationStatusChangeEventHandler m_RegisterationStatusChangeDelegate;

		/// <summary>
		/// Starts at zero; no member of this class reads or changes it afterward.
		/// </summary>
		public int m_dwCookie;

		public void AvailableNetworksResponce(int a, NETWORK_REG_STATUS b, bool c, string d, int e)
		{
			// A null handler drops the event silently, so assign the delegate before events can
			// arrive.
			if (m_AvailableNetworksResponceDelegate != null)
			{
				m_AvailableNetworksResponceDelegate(a, b, c, d, e);
			}
		}

		public void NetworkSelectResponce(NETWORK_REG_STATUS a, NETWORK_SELECTION_MODE b, short c, short d, int e, string f, int g)
		{
			if (m_NetworkSelectResponceDelegate != null)
			{
				m_NetworkSelectResponceDelegate(a, b, c, d, e, f, g);
			}
		}

		public void SignalStrengthChanges(int a)
		{
			if (m_SignalStrengthChangesDelegate != null)
			{
				m_SignalStrengthChangesDelegate(a);
			}
		}

		public void RegisterationStatusChange(NETWORK_REG_STATUS a, NETWORK_SELECTION_MODE b, short c, short d, int e, string f)
		{
			if (m_RegisterationStatusChangeDelegate != null)
			{
				m_RegisterationStatusChangeDelegate(a, b, c, d, e, f);
			}
		}

		internal INetworkNotify_SinkHelper()
		{
			m_dwCookie = 0;
			m_AvailableNetworksResponceDelegate = null;
			m_NetworkSelectResponceDelegate = null;
			m_SignalStrengthChangesDelegate = null;
			m_RegisterationStatusChangeDelegate = null;
		}
	}
}
