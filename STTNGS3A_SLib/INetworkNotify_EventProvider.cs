/*
 * Bridges one COM connection point to .NET delegates for four events: available networks, network
 * select, signal strength and registration status. All four events share one connection point and
 * one list of sink helpers. Each add, whatever its event, advises a new INetworkNotify_SinkHelper
 * and sets only that event's delegate on it, along with its cookie. Each remove searches the
 * shared list for the first helper whose delegate for that event equals the handler, unadvises it,
 * and releases the connection point once the list's last helper is gone. The first add after
 * construction or after that release runs Init, and adds and removes lock on the instance.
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
	internal sealed partial class INetworkNotify_EventProvider : INetworkNotify_Event, IDisposable
	{
		
		/// <summary>
		/// Set once in the constructor and used by Init each time the connection point has to be
		/// found again.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds the sink helpers for all four events in the order they were added; it is null
		/// before the first add and again after the last helper is removed.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null means not connected, and each add checks it to decide whether to call Init.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;
		
		private void Init()
		{
            IConnectionPoint tmp;
			// Fixed interface ID passed to FindConnectionPoint; the container must expose a
			// connection point for it.
			Guid IID_INetworkNotify = new Guid(new byte[] {2, 72, 234, 164, 97, 245, 209, 17, 162, 178, 0, 96, 151, 125, 135, 67});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID_INetworkNotify, out tmp);
            this.m_ConnectionPoint = (IConnectionPoint)tmp;
                // A fresh empty list is expected here because Init only runs while the connection
                // point is null, that is, before the first add or after the last helper was
                // removed.
                this.m_aEventSinkHelpers = new ArrayList();
		}
		
		public void add_AvailableNetworksResponce(INetworkNotify_AvailableNetworksResponceEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				INetworkNotify_SinkHelper sinkHelper = new INetworkNotify_SinkHelper();
				int cookie = 0;
				// Each handler gets its own helper and its own Advise, so one event with two
				// handlers holds two cookies; if Advise throws, nothing is added to the list.
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_AvailableNetworksResponceDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_AvailableNetworksResponce(INetworkNotify_AvailableNetworksResponceEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int index = 0;
					// This count covers the helpers of all four events and is read before any
					// removal.
					int count = this.m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						while (true)
						{
							INetworkNotify_SinkHelper sinkHelper = (INetworkNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							// Delegate Equals matches the same target and method, and only the
							// first matching helper is removed.
							if (sinkHelper.m_AvailableNetworksResponceDelegate != null && sinkHelper.m_AvailableNetworksResponceDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
								// Example: the list holds a signal strength helper and a
								// registration status helper. Removing the signal strength helper
								// sees count 2 and keeps the connection. Removing the registration
								// helper then sees count 1, releases the connection point and
								// clears both fields, so the next add of any event calls Init
								// again.
								if (count <= 1)
								{
									Marshal.ReleaseComObject(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								break;
							}
							
							index++;
							// If the end is reached without a match, the handler was never added
							// or was already removed, and the call does nothing.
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
		
		public void add_NetworkSelectResponce(INetworkNotify_NetworkSelectResponceEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				INetworkNotify_SinkHelper sinkHelper = new INetworkNotify_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				// Only the network select delegate is set here, so remove_NetworkSelectResponce
				// finds this helper by that field.
				sinkHelper.m_NetworkSelectResponceDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_NetworkSelectResponce(INetworkNotify_NetworkSelectResponceEventHandler handler)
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
							INetworkNotify_SinkHelper sinkHelper = (INetworkNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							if (sinkHelper.m_NetworkSelectResponceDelegate != null && sinkHelper.m_NetworkSelectResponceDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								// The cookie stored at Advise time identifies which of possibly
								// several advised helpers to disconnect.
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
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
		
		public void add_SignalStrengthChanges(INetworkNotify_SignalStrengthChangesEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				INetworkNotify_SinkHelper sinkHelper = new INetworkNotify_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				// Only the signal strength delegate is set on this helper; it shares the
				// connection point with the other three events.
				sinkHelper.m_SignalStrengthChangesDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_SignalStrengthChanges(INetworkNotify_SignalStrengthChangesEventHandler handler)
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
							INetworkNotify_SinkHelper sinkHelper = (INetworkNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							if (sinkHelper.m_SignalStrengthChangesDelegate != null && sinkHelper.m_SignalStrengthChangesDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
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
		
		public void add_RegisterationStatusChange(INetworkNotify_RegisterationStatusChangeEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				INetworkNotify_SinkHelper sinkHelper = new INetworkNotify_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				// Only the registration status delegate is set on this helper.
				sinkHelper.m_RegisterationStatusChangeDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_RegisterationStatusChange(INetworkNotify_RegisterationStatusChangeEventHandler handler)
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
							INetworkNotify_SinkHelper sinkHelper = (INetworkNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							if (sinkHelper.m_RegisterationStatusChangeDelegate != null && sinkHelper.m_RegisterationStatusChangeDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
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
		/// The cast throws InvalidCastException if the object does not support
		/// IConnectionPointContainer; no connection is made until the first add.
		/// </summary>
		public INetworkNotify_EventProvider(object RCWConnectionPointContainer)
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
