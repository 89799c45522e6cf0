/*
 * Turns subscriptions to COM connection-point events into advise and unadvise calls, so each
 * managed handler added to one of the events becomes its own sink registration. The constructor
 * only stores the connection point container, and the first add call runs Init, which finds the
 * connection point and starts a shared list of sink helpers. Every add creates a helper, advises
 * it, stores the returned cookie and this event's delegate on it, and appends it to the list.
 * Every remove scans the same list, when there is one, for the first helper whose delegate for
 * that event equals the argument, and unadvises it. Once no helper for any event is left, the
 * remove releases the connection point and clears both fields, so a later add starts over through
 * Init. All adds and removes lock on the provider instance, and Dispose invokes Finalize through
 * reflection and then suppresses finalization.
 */
#pragma warning disable 1591

namespace MiriTra {

    /// <summary>
    /// Provides managed events for the '_DZalvinorSIPUserAgentOCXEvents' connection point
    /// </summary>
    internal sealed partial class _DZalvinorSIPUserAgentOCXEvents_EventProvider : _DZalvinorSIPUserAgentOCXEvents_Event, System.IDisposable {
        /// <summary>
        /// The container passed to the constructor. It is kept for the life of the provider so that
        /// Init can look the connection point up again after the last handler has been removed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per add call, in subscription order, for all events together. It
        /// is null before the first add and after the last remove, and it is created and cleared
        /// together with m_ConnectionPoint.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Shared by every event on this provider; every helper in the list is advised on it. It is
        /// set by Init and cleared only when the last helper is removed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for this event interface on the container and starts an
        /// empty helper list. Only the add methods call it, and only while m_ConnectionPoint is
        /// null, which is before the first subscription and after the last one has been removed.
        /// </summary>
        private void Init() {
            // pCP starts as null, but FindConnectionPoint assigns it through its out parameter
            // before returning normally. The null remains only on paths where the call throws, and
            // pCP is not read on those paths.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // This identifier is the key FindConnectionPoint uses to pick the connection point out
            // of the container.
            System.Guid tmp = new System.Guid(new byte[] { 149, 170, 127, 116, 0, 93, 161, 78, 159, 31, 3, 93, 42, 136, 253, 164 });
            // The ComTypes declaration turns a failing HRESULT into an exception. A container
            // without this connection point throws here, before either field is changed, and the
            // caller's add fails with the lock released.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            // The field is written only after FindConnectionPoint has returned. A failed lookup
            // therefore leaves m_ConnectionPoint null, and the next add tries Init again.
            this.m_ConnectionPoint = pCP;
            // Init runs only while the connection point is null, and in the shown code the list is
            // null at those times as well, so no live helper is dropped here.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call advises a new sink helper on the shared connection point and records it, so
        /// every subscribed handler owns exactly one advise cookie. The method runs under the
        /// monitor on this instance, the same lock the remove methods take, so add and remove calls
        /// do not interleave.
        /// </summary>
        public void add_OnFailToTransfer(_DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler eventSink) {
            // sinkHelper and cookie belong to this call only. Nothing from an earlier add is
            // reused, so two adds of the same delegate yield two list entries with different
            // cookies.
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                // Monitor.Enter sets lockTaken only once the lock is held, so the finally block
                // exits the monitor only if it was actually entered.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // The connection point is null before the first subscription and after the last
                // removal; Init then looks it up again and starts a new list.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                // The helper is created after Init. When Init throws, no helper exists yet and
                // nothing has to be undone.
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                // Zero is only a starting value. Advise writes the real cookie through its out
                // parameter, and if Advise throws, neither the cookie nor the helper is used
                // again.
                cookie = 0;
                // Advise has to succeed before the helper is recorded. If it throws, nothing is
                // added to the list, and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Unadvise accepts only this cookie, so it is kept on the helper for the remove
                // method.
                sinkHelper.m_dwCookie = cookie;
                // Only this event's delegate field is set on the helper. Each remove method finds
                // its own helpers through this field.
                sinkHelper.m_OnFailToTransferDelegate = eventSink;
                // List order is the order the remove methods search in, so among duplicate
                // subscriptions the oldest one is detached first.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                // Exit runs on every path out of the try, including exceptions from Init, Advise
                // or ArrayList.Add, so a failed subscription does not leave the provider locked
                // for other threads.
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnFailToTransfer handler. The connection point is released only when no
        /// helper for any event remains.
        /// </summary>
        public void remove_OnFailToTransfer(_DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler eventSink) {
            // cookie and index are assigned only inside the null check below, so a call on a
            // provider that has no list never reads them.
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // The list is null before the first add and after the last helper is removed. In
                // either case there is nothing to detach, so the call returns without touching the
                // connection point.
                if (this.m_aEventSinkHelpers != null) {
                    // The local named cookie holds the helper count here, not an Advise cookie.
                    // Every helper for every event shares this one list, so the scan also passes
                    // over helpers that belong to other events. Their delegate field for this
                    // event does not match, and they are skipped.
                    cookie = this.m_aEventSinkHelpers.Count;
                    // The scan starts at the front of the shared list, where position 0 holds the
                    // oldest surviving helper of any event.
                    index = 0;
                    // An empty list (count 0) skips the do-while loop, which would otherwise read
                    // position 0 and throw.
                    if ((0 < cookie)) {
                        do {
                            // The cast holds because the add methods append only helper objects to
                            // this list. The helper at the current index is read before any
                            // removal, so a match removes exactly the entry just inspected.
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Matching uses Delegate.Equals, so a separately created delegate over
                            // the same target and method also matches. A null eventSink never
                            // matches, because the stored delegate has to be non-null and Equals
                            // with null is false, so removing null changes nothing.
                            if (((sinkHelper.m_OnFailToTransferDelegate != null) 
                                        && sinkHelper.m_OnFailToTransferDelegate.Equals(eventSink))) {
                                // The helper leaves the list before Unadvise is called. If
                                // Unadvise throws, the exception passes through the finally block
                                // with the lock released and the list already shorter by one.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie stored at add time identifies this helper's own
                                // advise connection; no other helper holds the same one.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // cookie still holds the count taken before RemoveAt, so a value
                                // above one means at least one helper is still advised, possibly
                                // for a different event, and the connection point has to stay. For
                                // example, with 3 helpers, removing one leaves 2 and the method
                                // returns here. With 1 helper the list is now empty and execution
                                // falls through to the release below.
                                if ((1 < cookie)) {
                                    break;
                                }
                                // This is reached only when the helper just removed was the last
                                // one for any event. The wrapper for the connection point is
                                // released and both fields are set to null. The next add call then
                                // finds a null connection point and runs Init, which looks the
                                // connection point up again and starts a fresh list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                // ReleaseComObject above lowers the reference count of the runtime
                                // callable wrapper. With the field cleared, no code in this class
                                // calls through that wrapper again.
                                this.m_ConnectionPoint = null;
                                // While the list is null, every remove method skips its scan
                                // entirely until an add call rebuilds the list through Init.
                                this.m_aEventSinkHelpers = null;
                                // Each call removes only the first match in list order. A delegate
                                // added twice was advised twice with two cookies, and it takes two
                                // remove calls to detach both.
                                break;
                            }
                            // index advances only on a miss, and every match breaks out of the
                            // loop. The loop therefore never reads past the end, even though its
                            // bound is the count from before RemoveAt.
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                // If Unadvise throws after RemoveAt, control reaches this finally with the helper
                // already gone from the list. When that helper was the only one, the list is left
                // empty but not null and the connection point is still held, so a later add reuses
                // it without Init.
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToRegisterEx handler through its own advised helper. It follows the
        /// same locking, lazy Init and ordering rules as add_OnFailToTransfer.
        /// </summary>
        public void add_OnFailToRegisterEx(_DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                // Every add and remove method for every event enters this same monitor. For
                // example, an OnFailToRegisterEx add on one thread and an OnIncomingCall remove on
                // another run one after the other, and never overlap their reads of the two
                // fields.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Init is chosen by a null test on the connection point, not on the list. After a
                // release both fields are null. After a failed first Advise the list exists and so
                // does the connection point, so Init is skipped.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // This field is what ties the helper to this event: remove_OnFailToRegisterEx
                // compares m_OnFailToRegisterExDelegate and passes over helpers where it is null.
                sinkHelper.m_OnFailToRegisterExDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches the first helper whose OnFailToRegisterEx delegate equals eventSink. When that
        /// helper was the last one of any event, the connection point is released and both fields
        /// are cleared.
        /// </summary>
        public void remove_OnFailToRegisterEx(_DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The count covers helpers of every event, not just OnFailToRegisterEx. With
                    // helpers [OnIncomingCall X, OnFailToRegisterEx Y] the count is 2; the scan
                    // passes over position 0 and matches Y at position 1.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToRegisterExDelegate != null) 
                                        && sinkHelper.m_OnFailToRegisterExDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Continuing the example, count 2 was read before RemoveAt, so 1 <
                                // 2 holds. The method stops with X still advised on the connection
                                // point.
                                if ((1 < cookie)) {
                                    break;
                                }
                                // Reached when the count was 1, which means the matched
                                // OnFailToRegisterEx helper was the single entry in the whole
                                // list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToReRegisterEx handler. A handler passed twice gets two helpers and
        /// two cookies, not one.
        /// </summary>
        public void add_OnFailToReRegisterEx(_DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    // If Init throws, for example because the container has no matching connection
                    // point, the exception leaves this method before any helper is created. Both
                    // fields stay null for the next attempt.
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise is called on the connection point that Init found, with the helper as the
                // sink object. The cookie it returns is the value the source accepts later in
                // Unadvise for this registration.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToReRegisterExDelegate = eventSink;
                // Appending keeps subscription order. Two adds of delegate D give [D#1, D#2]; the
                // first remove_OnFailToReRegisterEx finds D#1 at index 0 and leaves D#2 advised.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnFailToReRegisterEx subscription per call. A handler that was never
        /// added leaves the list and the connection point unchanged.
        /// </summary>
        public void remove_OnFailToReRegisterEx(_DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Here the local holds a count, not a cookie. The advise cookie is read
                    // separately from sinkHelper.m_dwCookie below.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // The null test comes first, so Equals is called only on a stored
                            // delegate. A helper whose OnFailToReRegisterEx field is null falls
                            // through to the index increment.
                            if (((sinkHelper.m_OnFailToReRegisterExDelegate != null) 
                                        && sinkHelper.m_OnFailToReRegisterExDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // After a miss, the next helper is read. With 4 helpers and the only
                            // match at index 3, the loop reads 0, 1, 2 and 3, removes at 3 and
                            // breaks. With no match it reads all four and stops when index reaches
                            // 4.
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSessionLostEvent handler. If this is the first subscription, or the
        /// first after everything was removed, Init runs before Advise.
        /// </summary>
        public void add_OnSessionLostEvent(_DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                // Each call allocates its own helper even when the same handler is already
                // subscribed, so the source ends up holding one sink per add.
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is saved before the helper enters the list. Every helper that
                // remove_OnSessionLostEvent can find therefore already carries the value Unadvise
                // needs.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSessionLostEventDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnSessionLostEvent handler. Helpers for other events keep the connection
        /// point alive, and only emptying the whole list releases it.
        /// </summary>
        public void remove_OnSessionLostEvent(_DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // A null list means nothing is subscribed for any event, and m_ConnectionPoint is
                // then null as well. Removing an OnSessionLostEvent handler in that state returns
                // without touching either field.
                if (this.m_aEventSinkHelpers != null) {
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSessionLostEventDelegate != null) 
                                        && sinkHelper.m_OnSessionLostEventDelegate.Equals(eventSink))) {
                                // RemoveAt shifts every later entry down by one. The loop never
                                // reads the list again in this call, because it always breaks
                                // after a match.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // ReleaseComObject lowers the reference count of the runtime
                                // callable wrapper for the connection point. The field is cleared
                                // next, so this instance keeps no path to the released wrapper.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToHold handler. If Advise throws, the list is left unchanged and
        /// the lock is still released.
        /// </summary>
        public void add_OnSuccessToHold(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // The first add on a fresh provider, for any event, takes this branch. For
                // example, subscribing OnSuccessToHold before anything else runs Init here, and a
                // later OnFailToHold add finds the connection point set and skips it.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // If Advise throws, the new helper is simply dropped: it has no cookie, it is not
                // in the list, and the exception leaves through the finally block.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSuccessToHoldDelegate = eventSink;
                // ArrayList.Add places the helper at index Count. With two earlier helpers of
                // other events, this one lands at index 2.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnSuccessToHold subscription equal to eventSink. A null argument
        /// matches nothing.
        /// </summary>
        public void remove_OnSuccessToHold(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // This count snapshot is both the loop bound and the release test. With 3
                    // helpers and OnSuccessToHold at index 2, the loop inspects 0 and 1 without a
                    // match before removing index 2.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToHoldDelegate != null) 
                                        && sinkHelper.m_OnSuccessToHoldDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // In that example the count was 3. The method stops after
                                // Unadvise, and the two other helpers remain advised on the same
                                // connection point.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnTryingToHold handler with its own cookie, under the same lock as every
        /// other add and remove.
        /// </summary>
        public void add_OnTryingToHold(_DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise registers the helper with the COM source and returns a cookie through the
                // out argument. Two Advise calls for the same handler give two cookies, one per
                // helper.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // This is the field that remove_OnTryingToHold compares when it looks for this
                // subscription.
                sinkHelper.m_OnTryingToHoldDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnTryingToHold handler. When the list was down to this single helper, the
        /// connection point is released and both fields become null.
        /// </summary>
        public void remove_OnTryingToHold(_DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take two subscriptions of the same handler T for OnTryingToHold and nothing
                    // else. The list is [T#1, T#2] and the count is 2.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnTryingToHoldDelegate != null) 
                                        && sinkHelper.m_OnTryingToHoldDelegate.Equals(eventSink))) {
                                // In that case T#1 at index 0 matches first and is removed,
                                // leaving [T#2].
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // The count read was 2, so the method returns here. A second
                                // remove of T then reads a count of 1 and goes on to release the
                                // connection point.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToHold handler through a new helper that is appended to the shared
        /// list.
        /// </summary>
        public void add_OnFailToHold(_DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // The helper is registered with the COM source once Advise succeeds. Keeping it in
                // the list as well lets remove_OnFailToHold find its cookie later.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // This delegate and the cookie are all the state remove_OnFailToHold needs: the
                // delegate to match and the cookie to pass to Unadvise.
                sinkHelper.m_OnFailToHoldDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnFailToHold subscription. Duplicates need one call each, oldest
        /// first.
        /// </summary>
        public void remove_OnFailToHold(_DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Removing OnFailToHold before any add, or after everything has been removed,
                // reaches this test with a null list and returns at once.
                if (this.m_aEventSinkHelpers != null) {
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    // The list is non-null but empty only in two cases. Either Init succeeded and
                    // the first Advise then threw, or Unadvise threw during the last removal. This
                    // guard handles both without reading an element.
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToHoldDelegate != null) 
                                        && sinkHelper.m_OnFailToHoldDelegate.Equals(eventSink))) {
                                // The helper leaves the list first. From here on no other remove
                                // can find it, even if Unadvise fails.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToUnHold handler. The connection point is looked up lazily
        /// through Init when it is null.
        /// </summary>
        public void add_OnSuccessToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // If the connection point rejects the sink, Advise throws and this call does
                // nothing more. A connection point that Init found just now stays stored in
                // m_ConnectionPoint, with an empty list.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSuccessToUnHoldDelegate = eventSink;
                // With the list [A, B] before this call, the new OnSuccessToUnHold helper becomes
                // the third entry. It is the last one any remove scan reaches.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnSuccessToUnHold handler. With no list present, the call does nothing.
        /// </summary>
        public void remove_OnSuccessToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take a list [S1, S2, S3] of OnSuccessToUnHold helpers with the same
                    // delegate: the count is 3, and S1 at index 0 matches.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToUnHoldDelegate != null) 
                                        && sinkHelper.m_OnSuccessToUnHoldDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Here 1 < 3, so the method returns with [S2, S3] still advised.
                                // Two more calls remove S2 and then S3, and only the last of them
                                // releases the connection point.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnTryingToUnHold handler. The cookie from Advise is kept on the helper for
        /// the later Unadvise.
        /// </summary>
        public void add_OnTryingToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                // The lock is entered before the null test. Two threads adding their first
                // handlers cannot both see a null connection point and run Init twice.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // m_dwCookie is read only by the remove methods. They pass it to Unadvise on the
                // same connection point that this Advise used.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTryingToUnHoldDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first matching OnTryingToUnHold subscription. The connection point survives
        /// as long as any other helper remains.
        /// </summary>
        public void remove_OnTryingToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The count includes helpers for every other event too. Only helpers whose
                    // m_OnTryingToUnHoldDelegate is non-null and equal to eventSink are
                    // candidates.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            // For a multicast eventSink, Delegate.Equals compares the whole
                            // invocation list, so a combined delegate matches only a helper that
                            // stored an equal combination.
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnTryingToUnHoldDelegate != null) 
                                        && sinkHelper.m_OnTryingToUnHoldDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise asks the source to drop this one registration. The
                                // cookies of the other helpers stay valid on the same connection
                                // point.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToUnHold handler with its own advised sink.
        /// </summary>
        public void add_OnFailToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise is called while the monitor is held, so it cannot overlap with an
                // Unadvise from any remove method on this provider.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToUnHoldDelegate = eventSink;
                // A helper's index in the list is its subscription order across all events. For
                // example, after adds of OnIncomingCall, OnFailToUnHold and OnFailToUnHold, the
                // list is [IC, FU1, FU2].
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnFailToUnHold handler, using Delegate.Equals for the match. Removing the
        /// last helper of any event releases the connection point.
        /// </summary>
        public void remove_OnFailToUnHold(_DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Continuing that example, the count is 3. The scan passes over IC at index 0,
                    // whose OnFailToUnHold field this class never assigns, and matches FU1 at
                    // index 1.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToUnHoldDelegate != null) 
                                        && sinkHelper.m_OnFailToUnHoldDelegate.Equals(eventSink))) {
                                // After RemoveAt(1) the list is [IC, FU2]. FU2 has moved to index
                                // 1 but is not examined, because the method stops after this
                                // match.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnIncomingDiagnostic handler. Each call costs one Advise on the connection
        /// point.
        /// </summary>
        public void add_OnIncomingDiagnostic(_DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Once set, the connection point stays non-null from one add to the next. Only the
                // first subscription after construction or a release pays for FindConnectionPoint.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Every OnIncomingDiagnostic subscription costs a separate Advise. N adds mean N
                // cookies, and the source holds N sink registrations from this provider.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnIncomingDiagnosticDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnIncomingDiagnostic subscription per call, and only one whose
        /// stored delegate is non-null and equal.
        /// </summary>
        public void remove_OnIncomingDiagnostic(_DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // With a null eventSink the scan still runs over all entries. Equals(null) on
                    // any stored delegate is false, so the call reads every helper and removes
                    // none.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnIncomingDiagnosticDelegate != null) 
                                        && sinkHelper.m_OnIncomingDiagnosticDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // Reached only when the list had this single helper, which has
                                // just been passed to Unadvise.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnOutgoingDiagnostic handler. Init runs first when the connection point
        /// was never found or has been released.
        /// </summary>
        public void add_OnOutgoingDiagnostic(_DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // The add methods differ only in which delegate field they set. The lock, the lazy
                // Init and the order of Advise and Add are identical, so a change to this pattern
                // has to be made in all of them to keep the shared list consistent.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The helper carries both the cookie and this delegate. Nothing else in the
                // provider maps a handler to its registration.
                sinkHelper.m_OnOutgoingDiagnosticDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnOutgoingDiagnostic handler. An empty or null list leaves everything as it
        /// was.
        /// </summary>
        public void remove_OnOutgoingDiagnostic(_DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The count is read once under the lock, and no other add or remove can change
                    // the list until the lock is released. The value therefore stays accurate
                    // until RemoveAt.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnOutgoingDiagnosticDelegate != null) 
                                        && sinkHelper.m_OnOutgoingDiagnosticDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // With the list [OD1, X] and eventSink equal to OD1, the count is
                                // 2 and the match is at index 0. The method stops here and keeps
                                // X.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnDTMFDigit handler through a new helper with its own cookie.
        /// </summary>
        public void add_OnDTMFDigit(_DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Init runs inside the lock, so FindConnectionPoint is never called concurrently
                // for the same provider.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Storing a null eventSink here still produces an advised, listed helper. No
                // remove can match it, because each remove requires the stored delegate to be
                // non-null.
                sinkHelper.m_OnDTMFDigitDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnDTMFDigit subscription equal to eventSink. If it was the only helper
        /// left, the connection point is released.
        /// </summary>
        public void remove_OnDTMFDigit(_DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // A list holding only helpers for other events, say [A, B], gives a count of
                    // 2. Each is read and passed over, index reaches 2, and the call ends with
                    // nothing removed.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnDTMFDigitDelegate != null) 
                                        && sinkHelper.m_OnDTMFDigitDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie stored by add_OnDTMFDigit is the value passed here.
                                // After this call that cookie no longer identifies a registration
                                // on the connection point.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnPlayWaveDone handler. If Advise fails, nothing is recorded.
        /// </summary>
        public void add_OnPlayWaveDone(_DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                // The helper is constructed inside the lock, after the connection point is known
                // to exist, so one is created only when Advise is about to be attempted.
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnPlayWaveDoneDelegate = eventSink;
                // The list length counts successful adds minus removes for all events since the
                // last Init. For example, after 3 adds and 1 remove it holds 2 helpers.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnPlayWaveDone handler. Other events' helpers are skipped during the scan.
        /// </summary>
        public void remove_OnPlayWaveDone(_DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // This count also decides the release later. The connection point goes only
                    // when the count is 1 and the match is found, that is, when the list becomes
                    // empty.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnPlayWaveDoneDelegate != null) 
                                        && sinkHelper.m_OnPlayWaveDoneDelegate.Equals(eventSink))) {
                                // RemoveAt at the matched index keeps the relative order of the
                                // remaining helpers, so later removes still find the oldest
                                // duplicates first.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnMsgNOTIFY handler. A duplicate handler gets a second helper.
        /// </summary>
        public void add_OnMsgNOTIFY(_DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // A null connection point after earlier subscriptions means the last remove
                // released it. This add then looks it up again instead of using the released
                // wrapper.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise runs before the list is touched, so a throw here cannot leave a list
                // entry without a cookie.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnMsgNOTIFYDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnMsgNOTIFY subscription. Call it once per add to detach all of
        /// them.
        /// </summary>
        public void remove_OnMsgNOTIFY(_DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Two adds of handler N and one of handler M for OnMsgNOTIFY, in that order,
                    // give [N#1, N#2, M] and a count of 3.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnMsgNOTIFYDelegate != null) 
                                        && sinkHelper.m_OnMsgNOTIFYDelegate.Equals(eventSink))) {
                                // Removing M in that list passes over indices 0 and 1, where N
                                // does not equal M, and removes index 2, giving [N#1, N#2].
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // The count read was 3, so the connection point is kept. It is
                                // released only by the remove that finds a count of 1.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnTryingToUnRegister handler under the shared monitor.
        /// </summary>
        public void add_OnTryingToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                // The monitor is held through Init, Advise and Add, so other threads using this
                // provider see the three steps as one change.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this field is assigned. Helpers are told apart by which delegate field
                // their add method set.
                sinkHelper.m_OnTryingToUnRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnTryingToUnRegister handler. The release of the connection point depends
        /// on the total count of helpers, not on the count for this event.
        /// </summary>
        public void remove_OnTryingToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToUnRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // For example, with [TU, OTHER], where TU is this event's helper, the count is
                    // 2. Removing TU leaves OTHER and keeps the connection point, though no
                    // OnTryingToUnRegister handler remains.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnTryingToUnRegisterDelegate != null) 
                                        && sinkHelper.m_OnTryingToUnRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise receives the cookie that Advise returned for this same
                                // helper in add_OnTryingToUnRegister.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToUnRegister handler with its own advise cookie.
        /// </summary>
        public void add_OnFailToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // The helper is passed to Advise as the sink object, so the COM source holds a
                // reference to it until the matching Unadvise.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToUnRegisterDelegate = eventSink;
                // From here the subscription is visible to the scan of every remove method, but
                // only remove_OnFailToUnRegister compares the field set above.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first matching OnFailToUnRegister subscription. An unknown handler or null
        /// changes nothing.
        /// </summary>
        public void remove_OnFailToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToUnRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // A count of 1 whose only helper belongs to another event reads index 0,
                    // misses and ends. The release below needs both a count of 1 and a match.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToUnRegisterDelegate != null) 
                                        && sinkHelper.m_OnFailToUnRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // With a count of 1 and a match, the list is now empty. The
                                // wrapper is released and both fields are cleared before the
                                // break.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToUnRegister handler. Init restores the connection point when it
        /// has been released.
        /// </summary>
        public void add_OnSuccessToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                // A new helper is made per subscription, so no helper is shared between two adds.
                // Each one gets one delegate field set and one cookie.
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie comes only from Advise and is passed back unchanged to Unadvise, with
                // no arithmetic on it.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSuccessToUnRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnSuccessToUnRegister handler. The helper leaves the list before Unadvise
        /// runs.
        /// </summary>
        public void remove_OnSuccessToUnRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Among [SU1, SU2], where both hold the same handler, the count is 2 and SU1
                    // at index 0 matches first.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToUnRegisterDelegate != null) 
                                        && sinkHelper.m_OnSuccessToUnRegisterDelegate.Equals(eventSink))) {
                                // Only SU1 is removed. SU2 stays advised and listed until a second
                                // remove.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnTryingToRegister handler through a new helper added at the end of the
        /// list.
        /// </summary>
        public void add_OnTryingToRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // The connection point is non-null here. Either it was already set, or Init has
                // just set it; had Init thrown, this line would not be reached.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTryingToRegisterDelegate = eventSink;
                // Adding at the end keeps the oldest subscription at the lowest index, which is
                // the one the remove scans meet first.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnTryingToRegister subscription. Emptying the list releases the
        /// connection point.
        /// </summary>
        public void remove_OnTryingToRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Zero is possible here only for a non-null empty list, which the following
                    // guard handles without reading an element.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnTryingToRegisterDelegate != null) 
                                        && sinkHelper.m_OnTryingToRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // On a miss the scan moves on and never revisits earlier positions.
                            // Entries move only after a match, and by then the loop has ended.
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToRegister handler. Each add has to be matched by one remove to
        /// detach it fully.
        /// </summary>
        public void add_OnFailToRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // This test is repeated in every add method, so whichever event is subscribed
                // first after construction or a release triggers the lookup.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToRegisterDelegate = eventSink;
                // Once added, the helper is counted by every remove method. It keeps the
                // connection point alive even while only other events are being unsubscribed.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnFailToRegister handler, the oldest matching one first.
        /// </summary>
        public void remove_OnFailToRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take [FR, FR] holding the same handler. The first remove reads a count of 2
                    // and keeps the connection point, and the second reads 1 and releases it.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToRegisterDelegate != null) 
                                        && sinkHelper.m_OnFailToRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // Unadvise has already run for the matched helper, so the
                                // connection point is released only after its last listed
                                // registration is withdrawn.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToRegister handler with its own cookie.
        /// </summary>
        public void add_OnSuccessToRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise is the call that can fail after a successful Init. Its exception passes
                // through the finally block, which releases the monitor.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate reference is stored as passed in. remove_OnSuccessToRegister
                // compares later arguments against it with Equals.
                sinkHelper.m_OnSuccessToRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnSuccessToRegister subscription equal to eventSink. The connection
        /// point stays while any helper remains.
        /// </summary>
        public void remove_OnSuccessToRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The do-while body runs at least once, which is why the count is tested
                    // against zero first. With a count of 0, the indexer would throw
                    // ArgumentOutOfRangeException.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToRegisterDelegate != null) 
                                        && sinkHelper.m_OnSuccessToRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Any count above 1 keeps the connection point, even if every
                                // other helper belongs to a different event.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToConnect handler. Init runs when the connection point is null.
        /// </summary>
        public void add_OnFailToConnect(_DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Saving the cookie on the helper ties the registration to this object, so removal
                // needs no separate table of cookies.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToConnectDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnFailToConnect handler. With no list present, the call returns at once.
        /// </summary>
        public void remove_OnFailToConnect(_DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // With [A, FC, B] the count is 3. Index 0 misses and index 1 matches;
                    // RemoveAt(1) leaves [A, B], and the method returns with the connection point
                    // kept.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToConnectDelegate != null) 
                                        && sinkHelper.m_OnFailToConnectDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // This release runs for OnFailToConnect only when it was the sole
                                // remaining helper. In the example above, A and B would each have
                                // had to be removed first.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnConnecting handler through its own advised helper.
        /// </summary>
        public void add_OnConnecting(_DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // Init is entered at most once per null period, because the monitor keeps other
                // adds waiting until this one has set the connection point.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnConnectingDelegate = eventSink;
                // The add ends with the helper both advised and listed. If Advise throws, neither
                // happens.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnConnecting subscription. Removing the last helper of any event
        /// clears both fields.
        /// </summary>
        public void remove_OnConnecting(_DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The count snapshot is taken after the null check. With the lock held, it
                    // cannot change between here and the release decision below.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnConnectingDelegate != null) 
                                        && sinkHelper.m_OnConnectingDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // Released here after removing the last OnConnecting helper, and
                                // only if no helper for any other event was listed when the count
                                // was read.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnIncomingCallRingingStart handler. If Advise throws, the list is
        /// unchanged.
        /// </summary>
        public void add_OnIncomingCallRingingStart(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnIncomingCallRingingStartDelegate = eventSink;
                // The new entry sits after all existing helpers. With five earlier subscriptions
                // it is at index 5.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnIncomingCallRingingStart handler, matched with Delegate.Equals.
        /// </summary>
        public void remove_OnIncomingCallRingingStart(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // When eventSink was never added, the whole list is scanned and nothing
                    // changes. A count of 5 means five reads and no Unadvise.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnIncomingCallRingingStartDelegate != null) 
                                        && sinkHelper.m_OnIncomingCallRingingStartDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise is called with the lock still held, so no add can
                                // advise a new helper on the connection point in the middle of
                                // this removal.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnIncomingCallRingingStop handler with a new helper and cookie.
        /// </summary>
        public void add_OnIncomingCallRingingStop(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Each helper's cookie is set once, here, right after Advise. Nothing else in this
                // class writes m_dwCookie.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnIncomingCallRingingStopDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first matching OnIncomingCallRingingStop subscription. Any other helpers
        /// keep the connection point.
        /// </summary>
        public void remove_OnIncomingCallRingingStop(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // The local is named cookie but counts helpers. For a list [RS] with one
                    // OnIncomingCallRingingStop helper, it is 1, which later selects the release
                    // path.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnIncomingCallRingingStopDelegate != null) 
                                        && sinkHelper.m_OnIncomingCallRingingStopDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // With that one-helper list, 1 < 1 is false, so execution
                                // continues to release the connection point and clear both fields.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnDisconnectCall handler. Adding the same handler twice advises twice.
        /// </summary>
        public void add_OnDisconnectCall(_DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                // After a remove has emptied the list and released the connection point, an
                // OnDisconnectCall add takes this branch and advises on a newly found connection
                // point.
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDisconnectCallDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnDisconnectCall handler per call.
        /// </summary>
        public void remove_OnDisconnectCall(_DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take duplicates [DC, DC] for the same handler. This call removes index 0,
                    // sees 1 < 2 and stops; one more call empties the list.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnDisconnectCallDelegate != null) 
                                        && sinkHelper.m_OnDisconnectCallDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // The second of those calls reaches this line, because the count
                                // it read was 1.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnCallTransferAccepted handler under the shared monitor.
        /// </summary>
        public void add_OnCallTransferAccepted(_DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise runs under the provider's monitor. A slow or blocking Advise therefore
                // delays every other add and remove on this instance until it returns.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnCallTransferAcceptedDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnCallTransferAccepted subscription. When it was the only helper,
        /// the connection point is released.
        /// </summary>
        public void remove_OnCallTransferAccepted(_DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // An eventSink equal to the delegate of a helper added for a different event
                    // does not match here, because only m_OnCallTransferAcceptedDelegate is
                    // compared.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnCallTransferAcceptedDelegate != null) 
                                        && sinkHelper.m_OnCallTransferAcceptedDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // index is only ever increased by one from zero, so the scan visits
                            // positions 0 through count - 1 in order.
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnProvisionalResponse handler through its own advised helper.
        /// </summary>
        public void add_OnProvisionalResponse(_DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is attached to this helper and no other. Two handlers need two adds
                // and produce two helpers.
                sinkHelper.m_OnProvisionalResponseDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnProvisionalResponse handler. Null or unknown handlers change nothing.
        /// </summary>
        public void remove_OnProvisionalResponse(_DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Even when the provider holds many helpers, each remove performs at most one
                    // Unadvise and at most one release.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnProvisionalResponseDelegate != null) 
                                        && sinkHelper.m_OnProvisionalResponseDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // If Unadvise above throws, this release is skipped. The
                                // connection point stays stored, with an empty list, until a later
                                // add and remove cycle.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnRedirectionResponse handler. Init runs first when needed.
        /// </summary>
        public void add_OnRedirectionResponse(_DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Nothing checks for an existing helper with an equal delegate, so duplicates are
                // recorded as separate entries.
                sinkHelper.m_OnRedirectionResponseDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnRedirectionResponse subscription equal to eventSink.
        /// </summary>
        public void remove_OnRedirectionResponse(_DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // With [RR] only and eventSink equal to its delegate, the count is 1 and the
                    // match is at index 0. The list becomes empty and the connection point is
                    // released.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnRedirectionResponseDelegate != null) 
                                        && sinkHelper.m_OnRedirectionResponseDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnRequestFailureResponse handler with its own cookie.
        /// </summary>
        public void add_OnRequestFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // Advise is attempted even when the same delegate is already subscribed, and the
                // source gets a second, independent sink.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRequestFailureResponseDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnRequestFailureResponse handler. Emptying the list releases the connection
        /// point.
        /// </summary>
        public void remove_OnRequestFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Scanning begins at index 0 on every call, so a handler added early is found
                    // in fewer steps than one added late.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnRequestFailureResponseDelegate != null) 
                                        && sinkHelper.m_OnRequestFailureResponseDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Any surviving helper, whatever its event, keeps this test true
                                // when the count was 2 or more.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnServerFailureResponse handler. If Advise fails, nothing is recorded.
        /// </summary>
        public void add_OnServerFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Setting only this delegate field is what makes the helper belong to
                // OnServerFailureResponse when a remove method scans for it.
                sinkHelper.m_OnServerFailureResponseDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnServerFailureResponse subscription, oldest match first.
        /// </summary>
        public void remove_OnServerFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take [SF1, X, SF2], where SF1 and SF2 hold the same handler: the count is 3,
                    // and SF1 at index 0 is removed first, leaving [X, SF2].
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnServerFailureResponseDelegate != null) 
                                        && sinkHelper.m_OnServerFailureResponseDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // In that example 1 < 3 holds. A second call then reads a count of
                                // 2, passes over X at index 0, removes SF2 at index 1 and also
                                // stops here, leaving X as the only helper.
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnGeneralFailureResponse handler through a new helper.
        /// </summary>
        public void add_OnGeneralFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The helper is what the remove path looks up: it finds the helper by delegate and
                // then reads back the cookie saved here.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnGeneralFailureResponseDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnGeneralFailureResponse handler. Helpers for other events are skipped
        /// during the scan.
        /// </summary>
        public void remove_OnGeneralFailureResponse(_DZalvinorSIPUserAgentOCXEvents_OnGeneralFailureResponseEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnGeneralFailureResponseDelegate != null) 
                                        && sinkHelper.m_OnGeneralFailureResponseDelegate.Equals(eventSink))) {
                                // The list shrinks by exactly one per matching call. Calls that
                                // find no match leave its count unchanged.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // This branch ends with both fields null, the state the add
                                // methods test to decide whether Init must run again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToConnect handler under the shared monitor.
        /// </summary>
        public void add_OnSuccessToConnect(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                // The connection point used here is the one shared by all events on this provider;
                // there is no connection point per event.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSuccessToConnectDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first matching OnSuccessToConnect subscription. The connection point is
        /// released only when the list becomes empty.
        /// </summary>
        public void remove_OnSuccessToConnect(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // A count of 0 skips the loop, a count of 1 can only lead to a release, and a
                    // larger count can only lead to a removal without a release.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToConnectDelegate != null) 
                                        && sinkHelper.m_OnSuccessToConnectDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnIncomingCall handler with its own advised sink.
        /// </summary>
        public void add_OnIncomingCall(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnIncomingCallDelegate = eventSink;
                // After this method returns, the list entry is the only reference to the helper
                // that this class keeps.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnIncomingCall handler per call. A duplicate needs a second call.
        /// </summary>
        public void remove_OnIncomingCall(_DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take an OnIncomingCall handler added once and removed twice. The first call
                    // removes it. The second scans whatever remains and changes nothing, or
                    // returns at once if the list was cleared.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnIncomingCallDelegate != null) 
                                        && sinkHelper.m_OnIncomingCallDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnVoiceMailMsg handler. Init restores the connection point when it has
        /// been released.
        /// </summary>
        public void add_OnVoiceMailMsg(_DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnVoiceMailMsgDelegate = eventSink;
                // After this line the helper is both registered with the source and listed, which
                // is the state every remove method expects of list entries.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one OnVoiceMailMsg subscription. With no list present, the call does
        /// nothing.
        /// </summary>
        public void remove_OnVoiceMailMsg(_DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnVoiceMailMsgDelegate != null) 
                                        && sinkHelper.m_OnVoiceMailMsgDelegate.Equals(eventSink))) {
                                // ArrayList.RemoveAt shifts every entry after the index down by
                                // one, so its cost grows with the number of later helpers.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnTryingToReRegister handler through a new helper and cookie.
        /// </summary>
        public void add_OnTryingToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is copied onto the helper before the list add, so no list entry has a
                // cookie that did not come from Advise.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTryingToReRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnTryingToReRegister handler. The last helper of any event takes the
        /// connection point with it.
        /// </summary>
        public void remove_OnTryingToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnTryingToReRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Take OnTryingToReRegister helper T and OnFailToReRegister helper F, giving
                    // the list [T, F] and a count of 2. Removing T here keeps F and the connection
                    // point.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnTryingToReRegisterDelegate != null) 
                                        && sinkHelper.m_OnTryingToReRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFailToReRegister handler. If Advise fails, the list is untouched.
        /// </summary>
        public void add_OnFailToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFailToReRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnFailToReRegister subscription equal to eventSink.
        /// </summary>
        public void remove_OnFailToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // Continuing that example, the list is [F] when this method removes F. The
                    // count is 1, the match is at index 0, and the release path below runs.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnFailToReRegisterDelegate != null) 
                                        && sinkHelper.m_OnFailToReRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                // After this, both fields are null, and the next add for any event
                                // runs Init and gets a fresh list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes an OnSuccessToReRegister handler with its own cookie.
        /// </summary>
        public void add_OnSuccessToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler eventSink) {
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            int cookie;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null) {
                    this.Init();
                }
                sinkHelper = new _DZalvinorSIPUserAgentOCXEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // As with every add, this delegate is the only value remove_OnSuccessToReRegister
                // compares. The helper's other delegate fields are not assigned here.
                sinkHelper.m_OnSuccessToReRegisterDelegate = eventSink;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Detaches one OnSuccessToReRegister handler. Once the list is empty, both fields are
        /// cleared for the next Init.
        /// </summary>
        public void remove_OnSuccessToReRegister(_DZalvinorSIPUserAgentOCXEvents_OnSuccessToReRegisterEventHandler eventSink) {
            int cookie;
            int index;
            _DZalvinorSIPUserAgentOCXEvents_SinkHelper sinkHelper;
            bool lockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null) {
                    // A null list here means every helper, including any for this event, has
                    // already been removed.
                    cookie = this.m_aEventSinkHelpers.Count;
                    index = 0;
                    if ((0 < cookie)) {
                        do {
                            sinkHelper = ((_DZalvinorSIPUserAgentOCXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnSuccessToReRegisterDelegate != null) 
                                        && sinkHelper.m_OnSuccessToReRegisterDelegate.Equals(eventSink))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < cookie)) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cookie));
                    }
                }
            }
            finally {
                if (lockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The argument has to implement IConnectionPointContainer, or the cast throws
        /// InvalidCastException. No connection point is looked up here; that waits until the first
        /// add call.
        /// </summary>
        public _DZalvinorSIPUserAgentOCXEvents_EventProvider(object connectionPoint) {
            // Only the container reference is stored. A container that lacks the connection point
            // is detected later, when the first add runs Init and FindConnectionPoint throws.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(connectionPoint));
        }

        /// <summary>
        /// Runs the Finalize member of this partial class, then GC.SuppressFinalize takes the
        /// object off the finalization queue so the same cleanup is not run again on the finalizer
        /// thread.
        /// </summary>
        public void Dispose() {
            // Object.Finalize is protected, so GetMethod needs Instance together with NonPublic to
            // find it. MethodInfo.Invoke on a virtual method dispatches on the runtime type of
            // this, so whichever Finalize override that type has is the one that runs.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // SuppressFinalize comes after the invoke. If the invoked Finalize throws, the
            // exception leaves Dispose before this call, and the object stays registered for
            // finalization.
            System.GC.SuppressFinalize(this);
        }
    }
}
