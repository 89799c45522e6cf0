/*
 * Bridges a COM connection point to .NET delegates for the IntervalSet event. The constructor
 * keeps the source object as an IConnectionPointContainer. The first add looks up the connection
 * point and creates the helper list, and each add advises a new sink helper that holds the handler
 * and its cookie. A remove unadvises the first helper whose handler equals the given one; if that
 * helper was the last, it releases the connection point so that a later add starts over through
 * Init. Every add and remove locks on the instance.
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
	internal sealed partial class IAOCNotify_EventProvider : IAOCNotify_Event, IDisposable
	{
		
		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;
		
		private void Init()
		{
			IConnectionPoint tmp;
			// Fixed interface ID that keys the lookup; the container must expose a connection
			// point for this ID.
			Guid IID_IAOCNotify = new Guid(new byte[] {96, 108, 207, 3, 103, 172, 210, 17, 177, 254, 0, 96, 151, 125, 134, 226});
			this.m_ConnectionPointContainer.FindConnectionPoint(ref IID_IAOCNotify, out tmp);
			this.m_ConnectionPoint = (IConnectionPoint)tmp;
			this.m_aEventSinkHelpers = new ArrayList();
		}
		
		public void add_IntervalSet(IAOCNotify_IntervalSetEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IAOCNotify_SinkHelper sinkHelper = new IAOCNotify_SinkHelper();
				int cookie = 0;
				// Advise runs before the helper is stored, so if it throws, the list is unchanged
				// and the finally block still releases the lock; the cookie is kept for the later
				// Unadvise.
				this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_IntervalSetDelegate = handler;
				this.m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		
		public void remove_IntervalSet(IAOCNotify_IntervalSetEventHandler handler)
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
							IAOCNotify_SinkHelper sinkHelper = (IAOCNotify_SinkHelper)this.m_aEventSinkHelpers[index];
							// Delegate Equals matches the same target and method; only the first
							// match is removed, so a handler added twice needs two removes.
							if (sinkHelper.m_IntervalSetDelegate != null && sinkHelper.m_IntervalSetDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
								// count was read before RemoveAt, so count <= 1 means the removed
								// helper was the only one; both fields are cleared, so the next
								// add calls Init again and any remove does nothing until then.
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
		
		public IAOCNotify_EventProvider(object RCWConnectionPointContainer)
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
