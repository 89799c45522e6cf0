/*
 * Connects a COM connection point that raises short-message notifications to .NET delegates, with
 * one add/remove pair per event. The constructor only stores the connection point container. Init
 * creates the connection point and the list of sink helpers lazily, on the first add of any event.
 * Each add wraps its handler in a new sink helper, advises it on the shared connection point and
 * keeps the returned cookie. Each remove finds the first helper holding an equal delegate and
 * unadvises it; when that was the last helper, it releases the connection point so the next add
 * starts over. Every add and remove locks on this instance.
 */
namespace LanriBex
{
    internal sealed partial class IShortMsgNotify_EventProvider : System.IDisposable, IShortMsgNotify_Event
    {
        /// <summary>
        /// Set once by the constructor; Init queries it each time the connection point has to be
        /// created again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One entry per successful add, each a sink helper carrying its cookie. It is null before
        /// the first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Shared by all events. Null means there are no active subscriptions, and the next add
        /// must call Init first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Called only from the add methods, while the lock is held and the connection point is
        /// null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // Interface id of the event interface, built from its 16 raw bytes; it has to match
            // the id the container knows for this interface.
            System.Guid IID_IShortMsgNotify = new System.Guid(new byte[] { 225, 94, 132, 196, 174, 187, 212, 17, 147, 249, 0, 4, 172, 150, 155, 49 });
            // If this throws, m_ConnectionPoint stays null and the caller's finally still releases
            // the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID_IShortMsgNotify, out pCP);
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)pCP;
            // The previous list is already null here, since Init runs only before the first add or
            // after the last remove.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        public void add_SMSMemoryFull(IShortMsgNotify_SMSMemoryFullEventHandler eventHandler)
        {
            // Locking on this serializes all adds and removes, so the lazy Init, the Advise and
            // the list update happen as one step.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Runs for the first subscription of any event, or for the first after every
                    // handler was removed.
                    Init();
                }
                // Each add gets its own helper and its own advise. Adding the same handler twice
                // therefore creates two connections, and it needs two removes.
                IShortMsgNotify_SinkHelper helper = new IShortMsgNotify_SinkHelper();
                int cookie = 0;
                // The connection point calls back into the helper. The cookie it returns is the
                // only way to undo this advise later. If Advise throws, the helper is never
                // stored.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_SMSMemoryFullDelegate = eventHandler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes at most one subscription: the first helper, in add order, whose SMSMemoryFull
        /// delegate equals the handler. An unknown handler leaves everything unchanged.
        /// </summary>
        public void remove_SMSMemoryFull(IShortMsgNotify_SMSMemoryFullEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null before any add and after the last remove, so a remove in those states does
                // nothing.
                if (m_aEventSinkHelpers != null)
                {
                    // Count before removal. It stays usable as the loop bound because the loop
                    // breaks right after the single RemoveAt.
                    int nLast = m_aEventSinkHelpers.Count;
                    for (int nIndex = 0; nIndex < nLast; nIndex++)
                    {
                        IShortMsgNotify_SinkHelper helper = (IShortMsgNotify_SinkHelper)m_aEventSinkHelpers[nIndex];
                        // Delegate equality compares target and method, so a new delegate for the
                        // same method on the same object still matches.
                        if (helper.m_SMSMemoryFullDelegate != null && helper.m_SMSMemoryFullDelegate.Equals(eventHandler) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(nIndex);
                            // Disconnects using the cookie saved by the matching add.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // nLast is the count before this removal, so 1 means the list is now
                            // empty. For example, with a single MessageReceived handler and
                            // nothing else, removing it releases the connection point.
                            if (nLast <= 1)
                            {
                                // Releasing the connection point and nulling both fields returns
                                // the provider to its initial state, so the next add of any event
                                // calls Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same steps as add_SMSMemoryFull, storing the handler in the helper's SMSDeleted slot.
        /// All events share one connection point and one helper list.
        /// </summary>
        public void add_SMSDeleted(IShortMsgNotify_SMSDeletedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IShortMsgNotify_SinkHelper helper = new IShortMsgNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_SMSDeletedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// The last-helper check counts the helpers of every event. Removing an SMSDeleted handler
        /// therefore releases the connection point only when no other event still has a subscriber.
        /// </summary>
        public void remove_SMSDeleted(IShortMsgNotify_SMSDeletedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nLast = m_aEventSinkHelpers.Count;
                    for (int nIndex = 0; nIndex < nLast; nIndex++)
                    {
                        IShortMsgNotify_SinkHelper helper = (IShortMsgNotify_SinkHelper)m_aEventSinkHelpers[nIndex];
                        // The null check skips helpers created for other events.
                        if (helper.m_SMSDeletedDelegate != null && helper.m_SMSDeletedDelegate.Equals(eventHandler) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(nIndex);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (nLast <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same steps as the other adds; the handler goes into the helper's CBMessageReceived slot.
        /// </summary>
        public void add_CBMessageReceived(IShortMsgNotify_CBMessageReceivedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IShortMsgNotify_SinkHelper helper = new IShortMsgNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CBMessageReceivedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches only on the CBMessageReceived delegate, with the same single-removal and release
        /// rules as the other removes.
        /// </summary>
        public void remove_CBMessageReceived(IShortMsgNotify_CBMessageReceivedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nLast = m_aEventSinkHelpers.Count;
                    for (int nIndex = 0; nIndex < nLast; nIndex++)
                    {
                        IShortMsgNotify_SinkHelper helper = (IShortMsgNotify_SinkHelper)m_aEventSinkHelpers[nIndex];
                        if (helper.m_CBMessageReceivedDelegate != null && helper.m_CBMessageReceivedDelegate.Equals(eventHandler) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(nIndex);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (nLast <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same steps as the other adds; the handler goes into the helper's CellInfoDisplayChanged
        /// slot.
        /// </summary>
        public void add_CellInfoDisplayChanged(IShortMsgNotify_CellInfoDisplayChangedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IShortMsgNotify_SinkHelper helper = new IShortMsgNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CellInfoDisplayChangedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches only on the CellInfoDisplayChanged delegate; the connection point is released
        /// only if this was the last helper of any event.
        /// </summary>
        public void remove_CellInfoDisplayChanged(IShortMsgNotify_CellInfoDisplayChangedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nLast = m_aEventSinkHelpers.Count;
                    for (int nIndex = 0; nIndex < nLast; nIndex++)
                    {
                        IShortMsgNotify_SinkHelper helper = (IShortMsgNotify_SinkHelper)m_aEventSinkHelpers[nIndex];
                        if (helper.m_CellInfoDisplayChangedDelegate != null && helper.m_CellInfoDisplayChangedDelegate.Equals(eventHandler) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(nIndex);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (nLast <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same steps as the other adds; the handler goes into the helper's MessageReceived slot.
        /// </summary>
        public void add_MessageReceived(IShortMsgNotify_MessageReceivedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IShortMsgNotify_SinkHelper helper = new IShortMsgNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_MessageReceivedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches only on the MessageReceived delegate; it removes the first equal one and leaves
        /// any duplicates in place.
        /// </summary>
        public void remove_MessageReceived(IShortMsgNotify_MessageReceivedEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nLast = m_aEventSinkHelpers.Count;
                    for (int nIndex = 0; nIndex < nLast; nIndex++)
                    {
                        IShortMsgNotify_SinkHelper helper = (IShortMsgNotify_SinkHelper)m_aEventSinkHelpers[nIndex];
                        if (helper.m_MessageReceivedDelegate != null && helper.m_MessageReceivedDelegate.Equals(eventHandler) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(nIndex);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (nLast <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Only casts and stores the container, and no COM call happens until the first add. An
        /// object that does not implement the container interface makes the cast throw here.
        /// </summary>
        public IShortMsgNotify_EventProvider(object ContainerIn)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)ContainerIn;
        }
        /// <summary>
        /// Calls the Finalize method declared on Object through reflection. Reflection dispatches
        /// virtual calls, so a finalizer defined for this type is the one that runs.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Keeps the garbage collector from running the finalizer a second time after Dispose
            // has already run it.
            System.GC.SuppressFinalize(this);
        }
    }
}
