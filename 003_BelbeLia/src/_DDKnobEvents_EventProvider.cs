/*
 * Exposes a set of .NET events backed by one COM connection point, found on the object passed to
 * the constructor. The first subscription to any event runs Init, which looks up that connection
 * point and creates the list of sink helpers. Each add then creates a new sink helper, registers
 * it with Advise, and stores the returned cookie and the handler in it. Each remove finds the
 * first helper whose field for that event equals the handler and unregisters it with Unadvise;
 * when that helper was the last one, it also releases the connection point and clears both fields,
 * so the next add looks it up again. All add and remove accessors lock on the instance, while
 * Dispose runs finalization through reflection and then suppresses the finalizer.
 */
namespace BelbeLia {
    using System.Runtime.InteropServices.ComTypes;
    using System;

    internal sealed partial class _DDKnobEvents_EventProvider : System.IDisposable, _DDKnobEvents_Event {
        
        //  Implementation
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sink helpers currently advised on the connection point, one per subscription, in the
        /// order they were added. It is null until the first successful Init and set back to null
        /// when the last helper is removed. A subscription's cookie lives only in its helper, so
        /// this list is the only record that lets a later remove call Unadvise with the right
        /// cookie.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// The connection point found by Init. Every add accessor tests it for null to decide
        /// whether Init must run first. It is released with Marshal.ReleaseComObject and nulled
        /// together with the helper list when the last subscription is removed.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        // Constructor
        public _DDKnobEvents_EventProvider(object container) {
            // The cast runs here rather than at first use, so an object that does not implement
            // IConnectionPointContainer fails at once with InvalidCastException. A null container
            // passes the cast and only fails later, with NullReferenceException inside Init on the
            // first add.
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Looks up the connection point for one fixed interface id and starts a new, empty helper
        /// list. It runs only from the add accessors, under the instance lock, and only while
        /// m_ConnectionPoint is null. That is the state at construction and after the last removal,
        /// when the list is also null, so replacing the list here drops no advised helper.
        /// </summary>
        private void Init() {
            Guid g;
            IConnectionPoint cp = null;
            // The interface id is built from a fixed 16-byte array in the layout the Guid(byte[])
            // constructor expects, so changing any byte selects a different connection point on
            // the container.
            g = new Guid(new System.Byte[] {
                    16,
                    80,
                    46,
                    17,
                    206,
                    121,
                    213,
                    17,
                    187,
                    104,
                    0,
                    96,
                    151,
                    111,
                    237,
                    21});
            // The ComTypes declaration has no HRESULT return value, so a container that does not
            // support this id raises a COMException here. Both fields are left untouched, and the
            // finally block of the calling add accessor still releases the lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out cp);
            // Assigned only after the lookup returns, so a failed lookup leaves m_ConnectionPoint
            // null and the next add tries Init again.
            this.m_ConnectionPoint = cp;
            // Created after the connection point is stored. If the lookup threw, the list stays
            // null and every remove accessor then returns without doing anything.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
            return;
        }
        
        // _DDKnobEvents_Event Members
        public event _DDKnobEvents_ClickEventHandler Click {
            // Each Click subscription gets its own sink helper and its own Advise cookie, even
            // when the same delegate is added twice. Two adds of one handler produce two helpers,
            // and each remove takes away only one of them.
            add {
                // Locking on the instance serialises every add and remove on this provider, so the
                // lazy Init, the list and the connection point change together. Dispose does not
                // take this lock.
                System.Threading.Monitor.Enter(this);
                try {
                    // Lazy start: nothing is advised until the first handler of any event arrives.
                    // After a full teardown, the next add looks the connection point up again.
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    // A new helper object for this one subscription; among its delegate fields,
                    // only the Click field is assigned in this accessor.
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    // Advise is called before the helper is stored, so if it throws, the helper is
                    // never added and the list holds only helpers the connection point accepted.
                    // The cookie it returns is the value Unadvise needs later to detach this exact
                    // sink.
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_ClickDelegate = value;
                    // Appending keeps the order of subscription, which is the order in which
                    // remove searches.
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    // The finally block releases the lock on every path, including exceptions from
                    // Init or Advise.
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Removes one subscription whose Click delegate equals value. Example with a Click
            // helper at index 0 and a KeyDown helper at index 1: len is 2, index 0 matches, it is
            // removed and unadvised, and because len was greater than 1 the loop stops and the
            // connection point is kept. A later KeyDown remove sees len 1, removes the last helper
            // and tears the connection point down.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    // Null means no Init has succeeded since construction or since the last
                    // teardown; remove then does nothing and throws nothing.
                    if ((this.m_aEventSinkHelpers != null)) {
                        // len is the count before any removal. The loop exits right after a
                        // RemoveAt, so the shift of later items never affects an index the loop
                        // still visits.
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                // Only helpers created by a Click add have this field assigned
                                // here, so helpers for other events are skipped. Delegate.Equals
                                // compares invocation lists, so a delegate newly built from the
                                // same method and target still matches. A null value matches
                                // nothing, and a handler that was never added leaves the list and
                                // the connection point as they were.
                                if (((helper.m_ClickDelegate != null) 
                                            && helper.m_ClickDelegate.Equals(value))) {
                                    // The helper leaves the list before Unadvise runs. If Unadvise
                                    // throws, the helper is no longer in the list while the
                                    // connection point stays assigned.
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // len still counts the helper just removed, so len greater
                                    // than 1 means at least one other subscription, of this or any
                                    // other event, still uses the connection point.
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // Reached only when the removed helper was the last one. The
                                    // wrapper's reference is released and both fields are nulled,
                                    // which returns the provider to its constructed state so the
                                    // next add runs Init again.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                // Move on when this helper did not match. The do-while runs at
                                // most len times, and the 0 < len test above keeps it from reading
                                // index 0 of an empty list.
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same steps as Click, but the handler goes into the helper's DblClick field. Removal
        /// matches only helpers whose DblClick field is set, so a handler added to another event is
        /// never removed through this accessor.
        /// </summary>
        public event _DDKnobEvents_DblClickEventHandler DblClick {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    // The add of any event can run Init; whichever event is subscribed first opens
                    // the connection point that all events share.
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_DblClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Searches in list order and removes only the first match. With the same handler added
            // three times, three removes are needed before no DblClick helper for it remains.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_DblClickDelegate != null) 
                                            && helper.m_DblClickDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // Another helper, for any event, is still advised, so the
                                    // connection point and the list stay in place.
                                    if ((len > 1)) {
                                        break;
                                    }
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// KeyDown add follows the shared steps: lock, lazy Init, new helper, Advise, store the
        /// cookie and delegate, append.
        /// </summary>
        public event _DDKnobEvents_KeyDownEventHandler KeyDown {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    // The cookie identifies this one sink to the connection point, and it is kept
                    // only in the helper, not in any separate table.
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_KeyDownDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // An empty but non-null list occurs when Init succeeded but the first Advise threw. In
            // that case the 0 < len test makes this remove a no-op.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_KeyDownDelegate != null) 
                                            && helper.m_KeyDownDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // This release follows the Unadvise of the final helper, so
                                    // the connection point is not released before that last call
                                    // has been made.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// KeyPress subscriptions use the helper's KeyPress field; otherwise add and remove behave
        /// as for the other events.
        /// </summary>
        public event _DDKnobEvents_KeyPressEventHandler KeyPress {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_KeyPressDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // A remove for a handler that was never added for KeyPress walks all len helpers,
            // matches none, and returns with the list and connection point unchanged.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_KeyPressDelegate != null) 
                                            && helper.m_KeyPressDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    // Breaking here without a teardown is what lets handlers of
                                    // other events keep working after one KeyPress handler is
                                    // removed.
                                    if ((len > 1)) {
                                        break;
                                    }
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// All events on one provider share the single connection point. For example, two KeyUp
        /// handlers and one Click handler mean three helpers and three cookies on it.
        /// </summary>
        public event _DDKnobEvents_KeyUpEventHandler KeyUp {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_KeyUpDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                // The cast relies on every list entry being a sink helper, which
                                // holds because the add accessors are the only code here that
                                // appends to the list.
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_KeyUpDelegate != null) 
                                            && helper.m_KeyUpDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // After this, m_ConnectionPoint is null, so the next add of
                                    // any event, KeyUp included, runs Init and gets a new empty
                                    // list.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// MouseDown add: if Advise throws, the exception leaves through the finally block with the
        /// lock released and the list unchanged.
        /// </summary>
        public event _DDKnobEvents_MouseDownEventHandler MouseDown {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_MouseDownDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Mouse event removes use the same first-match search. The delegate field being tested
            // decides which event a helper belongs to.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_MouseDownDelegate != null) 
                                            && helper.m_MouseDownDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // Tear-down path: the list had exactly one entry, the
                                    // MouseDown helper just removed.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// MouseMove subscriptions are advised one helper at a time, so each added handler costs
        /// one Advise call and one Unadvise call when it is removed.
        /// </summary>
        public event _DDKnobEvents_MouseMoveEventHandler MouseMove {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_MouseMoveDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Removal holds the instance lock for the whole search, so an add on another thread
            // cannot append while the indexes are in use.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                // A helper whose MouseMove field is null belongs to another event
                                // and is passed over.
                                if (((helper.m_MouseMoveDelegate != null) 
                                            && helper.m_MouseMoveDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// MouseUp add; after the first successful Init, the list and connection point stay
        /// non-null until a remove takes out the last helper.
        /// </summary>
        public event _DDKnobEvents_MouseUpEventHandler MouseUp {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_MouseUpDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // The remove guards against a null list but not against an Unadvise failure, which
            // propagates to the caller after the lock is released.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_MouseUpDelegate != null) 
                                            && helper.m_MouseUpDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // Releasing the wrapper drops the reference this provider
                                    // holds; the field is nulled right after so the released
                                    // object is not used again.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// ReadyStateChange add; as with every event, the handler is stored after Advise returns,
        /// in the same locked block.
        /// </summary>
        public event _DDKnobEvents_ReadyStateChangeEventHandler ReadyStateChange {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_ReadyStateChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        // Example with helpers [Change, ReadyStateChange, ReadyStateChange] after
                        // one handler was added twice: len is 3, index 0 is skipped, index 1
                        // matches and is removed. A second remove sees [Change, ReadyStateChange],
                        // so len is 2 and index 1 matches again.
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_ReadyStateChangeDelegate != null) 
                                            && helper.m_ReadyStateChangeDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // Only the very last subscription across all events reaches
                                    // this release.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Change add; the subscription order across events is the list order used by every remove.
        /// </summary>
        public event _DDKnobEvents_ChangeEventHandler Change {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_ChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        // The count is read once under the lock, so the loop bound cannot change
                        // while the search runs.
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_ChangeDelegate != null) 
                                            && helper.m_ChangeDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // After this reset, the connection point lookup and list
                                    // creation happen again on the next add of any event.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// LinkClose add; each call creates one helper and one connection, even when an equal
        /// handler is already present.
        /// </summary>
        public event _DDKnobEvents_LinkCloseEventHandler LinkClose {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_LinkCloseDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                // Matches on the LinkClose field only; equal handlers stored for
                                // other events do not count.
                                if (((helper.m_LinkCloseDelegate != null) 
                                            && helper.m_LinkCloseDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// LinkError add; Init can run here too if no other event has subscribed yet.
        /// </summary>
        public event _DDKnobEvents_LinkErrorEventHandler LinkError {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_LinkErrorDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_LinkErrorDelegate != null) 
                                            && helper.m_LinkErrorDelegate.Equals(value))) {
                                    // Removing from the list first means a later remove cannot
                                    // find this helper again, even if the Unadvise that follows
                                    // throws.
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// LinkNotify add; if Init throws, nothing has been advised yet and the provider stays in
        /// its constructed state.
        /// </summary>
        public event _DDKnobEvents_LinkNotifyEventHandler LinkNotify {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_LinkNotifyDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_LinkNotifyDelegate != null) 
                                            && helper.m_LinkNotifyDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // Last helper removed: the connection point is released and
                                    // both fields reset, just as any other event's remove would
                                    // do.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// LinkOpen add; the locked sequence is the same as for every other event, differing only
        /// in the helper field that holds the handler.
        /// </summary>
        public event _DDKnobEvents_LinkOpenEventHandler LinkOpen {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    _DDKnobEvents_SinkHelper helper = new _DDKnobEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_LinkOpenDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int len = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < len)) {
                            do  {
                                // A null value never matches, because the test requires the stored
                                // LinkOpen delegate to be non-null and then calls Equals on it.
                                _DDKnobEvents_SinkHelper helper = ((_DDKnobEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((helper.m_LinkOpenDelegate != null) 
                                            && helper.m_LinkOpenDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if ((len > 1)) {
                                        break;
                                    }
                                    // With the final helper gone, the connection point and list
                                    // are cleared so that a later add starts from scratch.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                i = (i + 1);
                            }
                            while ((i < len));
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Dispose neither takes the instance lock nor touches the helper list or the connection
        /// point itself.
        /// </summary>
        public void Dispose() {
            // object.Finalize is protected, so GetMethod needs Instance together with NonPublic to
            // find it. Invoking it through reflection dispatches virtually to the most derived
            // Finalize of this instance.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Tells the garbage collector not to run this object's finalizer, which has just been
            // invoked explicitly.
            System.GC.SuppressFinalize(this);
        }
    }
}
