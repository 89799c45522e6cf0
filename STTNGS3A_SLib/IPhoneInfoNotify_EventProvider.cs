/*
 * Bridges a COM connection point to .NET delegates for device and battery notifications. Both
 * events share one connection point and one list of sink helpers. Each add advises a new
 * IPhoneInfoNotify_SinkHelper that holds that event's handler and the returned cookie, and it
 * calls Init first when no connection point is held. Each remove unadvises the first helper whose
 * delegate for its event equals the handler, and it releases the connection point when that helper
 * was the last in the list. Add and remove lock on the instance.
 */
namespace STTNGS3A_SLib
{
	using System;
	using System.Reflection;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;
	using System.Collections;
	using System.Threading;
	
	
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class IPhoneInfoNotify_EventProvider : IPhoneInfoNotify_Event, IDisposable
	{
		
		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;
		
		private void Init()
		{
			IConnectionPoint tmp;
			// Fixed interface ID used to look up the connection point; the container must expose
			// one for it.
			Guid IID_IPhoneInfoNotify = new Guid(new byte[] {49, 64, 185, 116, 204, 232, 209, 17, 162, 149, 0, 96, 151, 125, 135, 67});
			this.m_ConnectionPointContainer.FindConnectionPoint(ref IID_IPhoneInfoNotify, out tmp);
			this.m_ConnectionPoint = (IConnectionPoint)tmp;
			this.m_aEventSinkHelpers = new ArrayList();
		}
		
		public void add_DeviceNotify(IPhoneInfoNotify_DeviceNotifyEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IPhoneInfoNotify_SinkHelper sinkHelper = new IPhoneInfoNotify_SinkHelper();
				int cookie = 0;
				// A device handler and a battery handler each get their own helper and cookie; if
				// Advise throws, the helper is not listed and the finally block still releases the
				// lock.
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_DeviceNotifyDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_DeviceNotify(IPhoneInfoNotify_DeviceNotifyEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int index = 0;
					// This count covers the helpers of both events and is read before RemoveAt,
					// which keeps the last-helper test below correct.
					int count = this.m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						while (true)
						{
							IPhoneInfoNotify_SinkHelper sinkHelper = (IPhoneInfoNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							// Delegate Equals matches the same target and method; only the first
							// match is removed, so a handler added twice needs two removes.
							if (sinkHelper.m_DeviceNotifyDelegate != null && sinkHelper.m_DeviceNotifyDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
								// Example: with one device helper and one battery helper, removing
								// the device handler sees count 2 and keeps the connection.
								// Removing the battery handler later sees count 1, releases the
								// connection point and clears the list, so the next add runs Init.
								if (count <= 1)
								{
									Marshal.ReleaseComObject(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								break;
							}
							
							index++;
							if (index >= count)
							{
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void add_BatteryNotify(IPhoneInfoNotify_BatteryNotifyEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IPhoneInfoNotify_SinkHelper sinkHelper = new IPhoneInfoNotify_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_BatteryNotifyDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_BatteryNotify(IPhoneInfoNotify_BatteryNotifyEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = this.m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						while (true)
						{
							IPhoneInfoNotify_SinkHelper sinkHelper = (IPhoneInfoNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							// Same search as for device events, but on the battery delegate.
							if (sinkHelper.m_BatteryNotifyDelegate != null && sinkHelper.m_BatteryNotifyDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
								// count is the combined total for both events, so a battery remove
								// releases the connection only when no device helper remains
								// either.
								if (count <= 1)
								{
									Marshal.ReleaseComObject(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								break;
							}
							
							index++;
							if (index >= count)
							{
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// The cast throws InvalidCastException if the object lacks IConnectionPointContainer; the
		/// connection point is not looked up until the first add.
		/// </summary>
		public IPhoneInfoNotify_EventProvider(object RCWConnectionPointContainer)
		{
			this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWConnectionPointContainer;
		}

        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
	}
}
