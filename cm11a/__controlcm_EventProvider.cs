/*
 * Bridges events from a COM object's connection point to .NET delegates for two event kinds. The
 * constructor stores the connection-point container, and the first add_ call runs Init to look up
 * the connection point and create the helper list. Each add_ call advises a new sink helper, then
 * records its cookie and the delegate. Each remove_ call unadvises the first helper holding an
 * equal delegate, and if that was the last helper it releases the connection point so a later add_
 * starts over. Every add_ and remove_ body runs under a lock on the instance.
 */
namespace cm11a
{
    using System;
    using System.Collections;
    using System.Threading;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

internal sealed partial class __controlcm_EventProvider : __controlcm_Event, IDisposable 
{


        /// <summary>
        /// Set only by the constructor; Init queries it again whenever the connection point has to
        /// be re-created.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per subscription; null before the first add_ and after the last helper
        /// is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;



        private void Init()
        {
            IConnectionPoint tmp;
            Guid g;
            // These bytes form the GUID of the event interface whose connection point is requested
            // from the container.
            g = new Guid( new Byte[] {
                                         0x5A, 0x5C,
                                         0x45, 0x65,
                                         0x25, 0x00,
                                         0xD3, 0x11,
                                         0xBB, 0x04,
                                         0x00, 0x60, 
                                         0x97, 0xC0,
                                         0xE8, 0xC9
                                     } );
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out tmp);

            m_ConnectionPoint = (IConnectionPoint) tmp;
            // Init builds a new list each time, so it runs only while the connection point is
            // null, which is when the list is null too.
            m_aEventSinkHelpers = new ArrayList();
            
        }


        public void add_X10Event( __controlcm_X10EventEventHandler __controlcm_X10Eventevent)
        {
            Monitor.Enter(this);
            try
            {
                // Null before the first subscription and again after the last removal released it,
                // so Init also restores the state after a full teardown.
                if (m_ConnectionPoint == null) 
                {
                    Init();
                }

                __controlcm_SinkHelper helper = new __controlcm_SinkHelper();
                int cookie = 0;
                // Advise registers the helper as an event sink, and the cookie it returns is the
                // only handle remove_ can pass to Unadvise for this registration.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_X10EventDelegate = __controlcm_X10Eventevent;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        
        public void remove_X10Event( __controlcm_X10EventEventHandler __controlcm_X10Eventevent)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // length is the count taken before removal, so length == 1 below means the
                    // list has just become empty.
                    int length = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < length; index++) 
                    {
                        __controlcm_SinkHelper helper = (__controlcm_SinkHelper) m_aEventSinkHelpers[index];
                        if (helper.m_X10EventDelegate != null && helper.m_X10EventDelegate.Equals(__controlcm_X10Eventevent) == true)
                        {
                            // Only the first matching helper is removed, so a delegate added twice
                            // needs two removals; the break keeps the stale length from indexing
                            // past the shortened list.
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (length == 1)
                            {
                                // Releasing the COM reference and nulling both fields makes the
                                // next add_ call run Init again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }


        public void add_X10SingleEvent( __controlcm_X10SingleEventEventHandler __controlcm_X10SingleEventevent)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null) 
                {
                    Init();
                }

                __controlcm_SinkHelper helper = new __controlcm_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_X10SingleEventDelegate = __controlcm_X10SingleEventevent;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        
        /// <summary>
        /// Works like remove_X10Event but compares the single-event delegate; helpers created by
        /// add_X10Event leave that field null and fail the null check.
        /// </summary>
        public void remove_X10SingleEvent( __controlcm_X10SingleEventEventHandler __controlcm_X10SingleEventevent)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int length = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < length; index++) 
                    {
                        __controlcm_SinkHelper helper = (__controlcm_SinkHelper) m_aEventSinkHelpers[index];
                        if (helper.m_X10SingleEventDelegate != null && helper.m_X10SingleEventDelegate.Equals(__controlcm_X10SingleEventevent) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (length == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }


        public __controlcm_EventProvider(object connectionPointContainer) 
        {
            // The cast throws InvalidCastException if the object does not implement
            // IConnectionPointContainer; no COM call is made until the first add_.
            m_ConnectionPointContainer = (IConnectionPointContainer) connectionPointContainer;
        }


        public void Dispose ()
        {
            // Invokes object.Finalize on this instance through reflection, then suppresses
            // finalization so the runtime does not run it again.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
}
}
