/*
 * Forwards device and battery callbacks from COM to two public delegate fields and skips any that
 * are null. DeviceNotify does no filtering, so UNKNOWN (-1) reaches the handler like any other
 * state.
 */
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class IPhoneInfoNotify_SinkHelper : IPhoneInfoNotify
	{
		public IPhoneInfoNotify_DeviceNotifyEventHandler m_DeviceNotifyDelegate;

		public IPhoneInfoNotify_BatteryNotifyEventHandler m_BatteryNotifyDelegate;

		/// <summary>
		/// Zero after construction; no member of this class changes it.
		/// </summary>
		public int m_dwCookie;

		public void DeviceNotify(DevNotifyOpt a)
		{
			if (m_DeviceNotifyDelegate != null)
			{
				m_DeviceNotifyDelegate(a);
			}
		}

		public void BatteryNotify(int a, bool b)
		{
			if (m_BatteryNotifyDelegate != null)
			{
				m_BatteryNotifyDelegate(a, b);
			}
		}

		internal IPhoneInfoNotify_SinkHelper()
		{
			m_dwCookie = 0;
			m_DeviceNotifyDelegate = null;
			m_BatteryNotifyDelegate = null;
		}
	}
}
