/*
 * Connects a COM object's outgoing event interface to .NET delegates, with one add/remove pair per
 * event kind. The constructor stores the object as a connection point container, and the first add
 * call looks up the connection point by a fixed interface ID and creates the sink list. Each add
 * creates a separate sink helper, advises it with the connection point, and records its cookie and
 * delegate in that helper. Each remove finds the first helper holding an equal delegate and
 * unadvises its cookie; when that helper was the last one, it releases the connection point and
 * resets the state so a later add starts over. All add and remove calls serialize on a monitor
 * held on the provider instance.
 */
namespace BelbeLia{
  internal sealed partial class _DD7SegmentEvents_EventProvider : _DD7SegmentEvents_Event, System.IDisposable
  {
    /// <summary>
    /// Container passed to the constructor. It is kept for the provider's lifetime and queried
    /// again whenever the connection point has to be looked up anew after a teardown.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Sink helpers currently advised, in the order they were added, shared by every event kind. It
    /// is null before the first add and again after the last sink is removed. It is created
    /// together with m_ConnectionPoint in Init and cleared together with it in the remove methods.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Connection point found in Init. Null means no sink is attached: each add method tests it to
    /// decide whether to call Init first, and the remove methods set it back to null after
    /// releasing it.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

    #region Constructor

    /// <summary>
    /// pcpc must implement IConnectionPointContainer, or the cast throws InvalidCastException here
    /// rather than on the first add. No COM call is made yet because the connection point is looked
    /// up lazily.
    /// </summary>
    public _DD7SegmentEvents_EventProvider(object pcpc)
    {
      m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pcpc;
    }

    #endregion

    #region Initialization

    /// <summary>
    /// Called only by the add methods, while they hold the monitor and only when m_ConnectionPoint
    /// is null, so the lookup and the list creation happen once per period in which sinks are
    /// attached.
    /// </summary>
    private void Init()
    {
      System.Runtime.InteropServices.ComTypes.IConnectionPoint pcpTemp = null;

      {
        // Interface ID of the event interface whose connection point is requested;
        // FindConnectionPoint matches on it.
        System.Guid g = new System.Guid(0x112e5016, 0x79ce, 0x11d5, 0xbb, 0x68, 0x0, 0x60, 0x97, 0x6f, 0xed, 0x15);
        
        // Through the ComTypes interface a failing HRESULT surfaces as an exception, which
        // propagates out of the calling add method. Both fields then stay null, and the next add
        // tries the lookup again.
        m_ConnectionPointContainer.FindConnectionPoint(ref g, out pcpTemp);

        m_ConnectionPoint = pcpTemp;

        // Created only after the lookup returned, so the list exists whenever a connection point
        // has been stored by this method.
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }
    }

    #endregion

#region IDD7SegmentEvents Implementation

        // Delegates

        public void add_Overflow(_DD7SegmentEvents_OverflowEventHandler d)
        {
            // Locks on the provider itself so that registration cannot interleave with another add
            // or remove on this instance. The finally block releases the lock even if Init or
            // Advise throws.
            System.Threading.Monitor.Enter(this);

            try
            {
                // The first subscription of any event kind, or the first one after the last sink
                // was removed, triggers the lookup.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Each subscription gets its own helper, so two add calls with the same delegate
                // produce two independent sinks with two cookies.
                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // Advise hands the helper to the COM object and returns the cookie that identifies
                // this connection. If Advise throws, the helper never reaches the list, so no
                // later remove tries to unadvise it.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                // The cookie is kept on the helper because Unadvise in the matching remove needs
                // exactly this value.
                sh.m_dwCookie = cookie;
                
                sh.m_OverflowDelegate = d;
                
                // The helper is listed only after Advise succeeded, which keeps the list in step
                // with the connections the COM object holds.
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                // Pairs with the Enter above on every path, including exceptions from Init, Advise
                // or Add.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one registration of d. A call before any add, or after all sinks are gone, finds
        /// a null list and returns without any COM call. A delegate that was never added is ignored
        /// silently.
        /// </summary>
        public void remove_Overflow(_DD7SegmentEvents_OverflowEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // The count is taken before removal, so a value of 1 means the helper being
                    // removed is the last one. Example: with two sinks registered, removing one
                    // sees 2 and keeps the connection point; removing the other sees 1 and tears
                    // it down.
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Helpers created for other event kinds leave this field null and are
                        // skipped. Delegate equality compares target and method, so a new delegate
                        // built from the same method and object matches the stored one.
                        if (sh.m_OverflowDelegate != null && sh.m_OverflowDelegate.Equals(d))
                        {
                            // The list is changed inside the loop, which is sound only because the
                            // loop is left right after through break.
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            // Tells the COM object to drop this connection, using the cookie saved
                            // when the helper was advised in add_Overflow.
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // When the last sink goes, the connection point reference is released
                            // and both fields are nulled, so the next add calls Init again and
                            // rebuilds them. Sinks of every event kind count toward this, since
                            // they share one list.
                            if (nEventSinks == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            
                            // Only the first match is removed, so a delegate added twice must be
                            // removed twice.
                            break;                            
                        }
                    }
                }
            }
            finally
            {
                    // Releases the monitor whether or not a match was found.
                    System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same registration flow as add_Overflow, with the delegate stored in the
        /// helper's click slot; the helper still joins the list shared by every event kind.
        /// </summary>
        public void add_Click(_DD7SegmentEvents_ClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                // A Click subscription made after Overflow subscriptions reuses the existing
                // connection point instead of looking it up again.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // Opens a new connection on each call, even if an identical delegate is already
                // registered.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Only this slot is set. The helper's other delegate fields stay null, so remove
                // methods of other kinds skip it.
                sh.m_ClickDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Uses the same search-and-remove logic as remove_Overflow, matching on the click slot.
        /// </summary>
        public void remove_Click(_DD7SegmentEvents_ClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Example: with the list holding an Overflow helper and then a Click
                        // helper, index 0 fails the null test here and index 1 is removed.
                        if (sh.m_ClickDelegate != null && sh.m_ClickDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Teardown happens only if this click helper was the sole entry left.
                            // Helpers of other kinds that remain keep the connection point alive.
                            if (nEventSinks == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            
                            // Stops after the first match, since the index and the cached count
                            // are no longer valid once an entry has been removed.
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
        /// Registers a double-click handler through its own advised helper, initializing the
        /// connection point first if none is held.
        /// </summary>
        public void add_DblClick(_DD7SegmentEvents_DblClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // If Advise throws, the exception leaves through the finally block and the list is
                // unchanged.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                sh.m_DblClickDelegate = d;
                
                // The list is non-null here because Init runs whenever m_ConnectionPoint is null,
                // and both fields are nulled together.
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one double-click handler. A null list means nothing is attached, and the
        /// method returns without touching the COM object.
        /// </summary>
        public void remove_DblClick(_DD7SegmentEvents_DblClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Matches on the double-click slot only; a delegate registered under
                        // another event kind is not found here, even if it is the same object.
                        if (sh.m_DblClickDelegate != null && sh.m_DblClickDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // nEventSinks still holds the count from before RemoveAt, so 1 here
                            // means the list is now empty.
                            if (nEventSinks == 1)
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
        /// Registers a key-down handler. The lock keeps this check of m_ConnectionPoint and the
        /// later Add consistent with concurrent removes that may null both fields.
        /// </summary>
        public void add_KeyDown(_DD7SegmentEvents_KeyDownEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // The cookie comes back through an out parameter and is stored on the helper
                // before the helper is listed.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Each helper carries exactly one non-null delegate slot when created by these add
                // methods.
                sh.m_KeyDownDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one key-down handler, matching the first helper in insertion order whose
        /// key-down slot equals d.
        /// </summary>
        public void remove_KeyDown(_DD7SegmentEvents_KeyDownEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        if (sh.m_KeyDownDelegate != null && sh.m_KeyDownDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Releasing the connection point here drops the runtime's reference to
                            // it; a later add obtains a fresh one from the container.
                            if (nEventSinks == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            
                            // Leaves the loop at once, so later helpers with the same delegate
                            // stay advised.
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
        /// Registers a key-press handler, following the same lazy-init, advise, record and list
        /// steps as the other add methods.
        /// </summary>
        public void add_KeyPress(_DD7SegmentEvents_KeyPressEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // Requires m_ConnectionPoint to be non-null, which the Init call above guarantees
                // unless it threw.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                sh.m_KeyPressDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one key-press handler. When no helper matches, the loop runs to the end and
        /// the state is left as it was.
        /// </summary>
        public void remove_KeyPress(_DD7SegmentEvents_KeyPressEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // The null test comes first so that helpers for other event kinds never
                        // have Equals called on a null slot.
                        if (sh.m_KeyPressDelegate != null && sh.m_KeyPressDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Only this path clears the shared state. Removing a non-last sink
                            // leaves m_ConnectionPoint and the list in place for the remaining
                            // sinks.
                            if (nEventSinks == 1)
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
        /// Registers a key-up handler, advising a new helper under the provider-wide lock.
        /// </summary>
        public void add_KeyUp(_DD7SegmentEvents_KeyUpEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // The delegate is assigned after Advise has returned, on the helper object the COM
                // side already holds.
                sh.m_KeyUpDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one key-up handler. The connection point is released only if this removal
        /// empties the list.
        /// </summary>
        public void remove_KeyUp(_DD7SegmentEvents_KeyUpEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Delegate equality rather than reference identity decides the match here.
                        if (sh.m_KeyUpDelegate != null && sh.m_KeyUpDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            if (nEventSinks == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            
                            // Exiting after the first removal keeps the index from running past
                            // the shortened list.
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
        /// Registers a mouse-down handler. Each registration costs one Advise call and one cookie
        /// on the COM object.
        /// </summary>
        public void add_MouseDown(_DD7SegmentEvents_MouseDownEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Sets only the mouse-down slot on this helper.
                sh.m_MouseDownDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouse-down handler, scanning the shared list from the oldest entry.
        /// </summary>
        public void remove_MouseDown(_DD7SegmentEvents_MouseDownEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Skips helpers whose mouse-down slot is null, which covers every helper
                        // created by another add method.
                        if (sh.m_MouseDownDelegate != null && sh.m_MouseDownDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Example: with three helpers listed, removing one sees 3 and returns
                            // after Unadvise; only a removal that starts from 1 releases the
                            // connection point.
                            if (nEventSinks == 1)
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
        /// Registers a mouse-move handler; the first subscription of any kind pays for the
        /// FindConnectionPoint lookup.
        /// </summary>
        public void add_MouseMove(_DD7SegmentEvents_MouseMoveEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // The stored delegate is what remove_MouseMove later compares against.
                sh.m_MouseMoveDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouse-move handler; a call on a provider with no attached sinks does
        /// nothing.
        /// </summary>
        public void remove_MouseMove(_DD7SegmentEvents_MouseMoveEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        if (sh.m_MouseMoveDelegate != null && sh.m_MouseMoveDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            // The cookie identifies this helper's connection alone, so other sinks
                            // on the same connection point stay advised.
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            if (nEventSinks == 1)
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
        /// Registers a mouse-up handler through a freshly advised helper.
        /// </summary>
        public void add_MouseUp(_DD7SegmentEvents_MouseUpEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                // Advise runs inside the lock, so no concurrent remove can release the connection
                // point between the null check and this call.
                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                sh.m_MouseUpDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouse-up handler, removing at most one helper per call.
        /// </summary>
        public void remove_MouseUp(_DD7SegmentEvents_MouseUpEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        if (sh.m_MouseUpDelegate != null && sh.m_MouseUpDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // After teardown, m_aEventSinkHelpers is null, so a following remove
                            // of any kind returns at its null check.
                            if (nEventSinks == 1)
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
        /// Registers a ready-state-change handler using the same shared connection point as the
        /// other event kinds.
        /// </summary>
        public void add_ReadyStateChange(_DD7SegmentEvents_ReadyStateChangeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Stores the handler in the ready-state-change slot of this helper.
                sh.m_ReadyStateChangeDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one ready-state-change handler. Removing in a different order from the adds
        /// is allowed, because each helper carries its own cookie.
        /// </summary>
        public void remove_ReadyStateChange(_DD7SegmentEvents_ReadyStateChangeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Matches on the ready-state-change slot only.
                        if (sh.m_ReadyStateChangeDelegate != null && sh.m_ReadyStateChangeDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            if (nEventSinks == 1)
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
        /// Registers a link-close handler, advising a new helper and recording its cookie.
        /// </summary>
        public void add_LinkClose(_DD7SegmentEvents_LinkCloseEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Sets the link-close slot; the helper's other slots stay null.
                sh.m_LinkCloseDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one link-close handler from the shared list.
        /// </summary>
        public void remove_LinkClose(_DD7SegmentEvents_LinkCloseEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        if (sh.m_LinkCloseDelegate != null && sh.m_LinkCloseDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Teardown occurs only when this removal leaves the list empty,
                            // whatever event kinds were registered before.
                            if (nEventSinks == 1)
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
        /// Registers a link-error handler. An exception from Init or Advise leaves the provider
        /// state as it was before the call.
        /// </summary>
        public void add_LinkError(_DD7SegmentEvents_LinkErrorEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Sets the link-error slot on the advised helper.
                sh.m_LinkErrorDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one link-error handler, stopping at the first equal delegate.
        /// </summary>
        public void remove_LinkError(_DD7SegmentEvents_LinkErrorEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Other event kinds' helpers fail the null test and are passed over.
                        if (sh.m_LinkErrorDelegate != null && sh.m_LinkErrorDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            if (nEventSinks == 1)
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
        /// Registers a link-notify handler with its own connection cookie.
        /// </summary>
        public void add_LinkNotify(_DD7SegmentEvents_LinkNotifyEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Sets the link-notify slot on the advised helper.
                sh.m_LinkNotifyDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one link-notify handler; nothing happens if the list is null or holds no
        /// match.
        /// </summary>
        public void remove_LinkNotify(_DD7SegmentEvents_LinkNotifyEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        if (sh.m_LinkNotifyDelegate != null && sh.m_LinkNotifyDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            // Because the count was read before RemoveAt, 1 here means that the
                            // last sink of any kind has just been removed.
                            if (nEventSinks == 1)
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
        /// Registers a link-open handler, the last event kind handled by this provider.
        /// </summary>
        public void add_LinkOpen(_DD7SegmentEvents_LinkOpenEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                _DD7SegmentEvents_SinkHelper sh = new _DD7SegmentEvents_SinkHelper();
                
                int cookie = 0;

                m_ConnectionPoint.Advise(sh, out cookie);
                
                sh.m_dwCookie = cookie;
                // Sets the link-open slot on the advised helper.
                sh.m_LinkOpenDelegate = d;
                
                m_aEventSinkHelpers.Add(sh);
                
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one link-open handler with the same scan, unadvise and optional teardown as
        /// the other remove methods.
        /// </summary>
        public void remove_LinkOpen(_DD7SegmentEvents_LinkOpenEventHandler d)
        {
            System.Threading.Monitor.Enter(this);

            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int nEventSinks = m_aEventSinkHelpers.Count;
                    
                    for (int i = 0; i < nEventSinks; i++)
                    {
                        _DD7SegmentEvents_SinkHelper sh = (_DD7SegmentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        
                        // Matches on the link-open slot only.
                        if (sh.m_LinkOpenDelegate != null && sh.m_LinkOpenDelegate.Equals(d))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            
                            m_ConnectionPoint.Unadvise(sh.m_dwCookie);
                            
                            if (nEventSinks == 1)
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
#endregion

        #region IDisposable Members
        /// <summary>
        /// Hands cleanup to ReleaseSinks, then suppresses finalization for this instance. Unlike
        /// the add and remove methods, this method takes no lock itself.
        /// </summary>
        public void Dispose()
        {
            ReleaseSinks();
            System.GC.SuppressFinalize(this);
        }
        #endregion
    }
}
