/*
 * Exposes three COM events (short message received, SMS memory full, short message sent) as .NET
 * add/remove methods by subscribing sink helper objects to a COM connection point. The connection
 * point is looked up lazily from the container given to the constructor, the first time any
 * handler is added. Each add creates its own sink helper, advises it, and keeps it with its cookie
 * in one list shared by all three events. Each remove finds the first helper holding an equal
 * delegate for that event, unadvises it, and releases the connection point once the list has
 * emptied. All add and remove calls lock on the instance, so they run one at a time.
 */
namespace SMS3ASuiteLib
{
    #pragma warning disable 1591


    internal sealed partial class ISMSReceiveNotify_EventProvider : SMS3ASuiteLib.ISMSReceiveNotify_Event, System.IDisposable
    {

        /// <summary>
        /// Fetches the connection point for a fixed interface id and starts a fresh helper list;
        /// callers invoke it only while m_ConnectionPoint is null, so it runs again after the last
        /// handler has been removed.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint;
            // Interface id of the outgoing event interface, built from its sixteen raw bytes in
            // the order the Guid byte-array constructor expects.
            System.Guid iid = new System.Guid(new byte[] {
                        3,
                        212,
                        194,
                        14,
                        188,
                        232,
                        209,
                        17,
                        177,
                        252,
                        0,
                        96,
                        151,
                        131,
                        132,
                        5
                    });
            // A failing HRESULT from FindConnectionPoint surfaces as an exception, so
            // m_ConnectionPoint stays null and the next add tries the lookup again.
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(connectionPoint));
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes one handler to ShortMsgReceived; adding the same handler twice creates two
        /// helpers and two COM subscriptions.
        /// </summary>
        public void add_ShortMsgReceived(SMS3ASuiteLib.ISMSReceiveNotify_ShortMsgReceivedEventHandler handler)
        {
            // Locking on the instance keeps Init, Advise and the list update from interleaving
            // with another add or remove.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // Every added handler gets its own sink, so the connection point holds one
                // subscription per handler rather than one per event.
                SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = new SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper();
                int cookie = 0;
                // Advise happens before the helper is stored, so if it throws, the list is left
                // unchanged.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is kept so that remove can pass it to Unadvise later.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ShortMsgReceivedDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }


        /// <summary>
        /// Unsubscribes one handler: only the first helper whose ShortMsgReceived delegate equals
        /// it is removed, and a handler that was never added is ignored.
        /// </summary>
        public void remove_ShortMsgReceived(SMS3ASuiteLib.ISMSReceiveNotify_ShortMsgReceivedEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before the first add and after the last remove, when there is
                // nothing to unsubscribe.
                if ((m_aEventSinkHelpers != null))
                {
                    // Count is read before any removal, so it still includes the helper about to
                    // be removed.
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((index < count))
                    {
                        while (true)
                        {
                            SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = ((SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Helpers created for the other two events have null in this slot and
                            // are skipped.
                            if (((sinkHelper.m_ShortMsgReceivedDelegate != null)
                                        && sinkHelper.m_ShortMsgReceivedDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // A count above one means other helpers remain, so the shared
                                // connection point stays. Example: with one ShortMsgReceived
                                // helper and one SMSMemoryFull helper, removing the first sees
                                // count 2 and stops here; removing the second then sees count 1
                                // and falls through to the release.
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Last helper gone: the connection point is released and both
                                // fields are reset, so the next add runs Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            // Scanning stops when index reaches the starting count; if nothing
                            // matched, no state changes.
                            index = (index + 1);
                            if ((index < count))
                            {
                                continue;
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
        /// Same scheme as add_ShortMsgReceived, storing the handler in the helper's SMSMemoryFull
        /// slot.
        /// </summary>
        public void add_SMSMemoryFull(SMS3ASuiteLib.ISMSReceiveNotify_SMSMemoryFullEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = new SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_SMSMemoryFullDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }


        /// <summary>
        /// Same search and teardown as remove_ShortMsgReceived, matching only helpers whose
        /// SMSMemoryFull delegate equals the handler.
        /// </summary>
        public void remove_SMSMemoryFull(SMS3ASuiteLib.ISMSReceiveNotify_SMSMemoryFullEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((index < count))
                    {
                        while (true)
                        {
                            SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = ((SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_SMSMemoryFullDelegate != null)
                                        && sinkHelper.m_SMSMemoryFullDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                            if ((index < count))
                            {
                                continue;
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
        /// Same scheme as add_ShortMsgReceived, storing the handler in the helper's ShortMsgSent
        /// slot.
        /// </summary>
        public void add_ShortMsgSent(SMS3ASuiteLib.ISMSReceiveNotify_ShortMsgSentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = new SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ShortMsgSentDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }


        /// <summary>
        /// Same search and teardown as remove_ShortMsgReceived, matching only helpers whose
        /// ShortMsgSent delegate equals the handler.
        /// </summary>
        public void remove_ShortMsgSent(SMS3ASuiteLib.ISMSReceiveNotify_ShortMsgSentEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((index < count))
                    {
                        while (true)
                        {
                            SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper sinkHelper = ((SMS3ASuiteLib.ISMSReceiveNotify_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_ShortMsgSentDelegate != null)
                                        && sinkHelper.m_ShortMsgSentDelegate.Equals(handler)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                            if ((index < count))
                            {
                                continue;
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
        /// Source object from the constructor; Init asks it for the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers for all three events together; their count decides when the connection
        /// point is released.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove; the add methods test it to
        /// decide whether to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// The cast throws InvalidCastException if the object is not a connection point container;
        /// nothing is subscribed until an add method runs.
        /// </summary>
        public ISMSReceiveNotify_EventProvider(object connectionPointContainer)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(connectionPointContainer));
        }

        /// <summary>
        /// Runs the instance's Finalize method through reflection, then tells the garbage collector
        /// not to finalize the object again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }

    #pragma warning restore 1591
}
