/*
 * Connects .NET event subscriptions to a COM object's connection point. Each add_ method advises a
 * new sink helper that carries one delegate. Each remove_ method finds the matching helper,
 * unadvises it by its cookie and drops it from the list. Init looks up the connection point
 * lazily, on the first add after construction or after the last sink is gone, and all fourteen
 * event kinds share that connection point and the helper list. Every add, remove and release runs
 * under a Monitor lock on this instance. When the last helper goes, or on Dispose, the connection
 * point is released and both fields return to null, so the next add starts over with Init.
 */
namespace BelbeLia {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using System.Threading;

internal sealed partial class _DDBooleanEvents_EventProvider : _DDBooleanEvents_Event, System.IDisposable
{
    /// <summary>
    /// Set once by the constructor and never replaced; Init queries it each time the connection
    /// point has to be found again.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Holds one sink helper per successful add, in subscription order, and may hold several for
    /// the same event kind or even the same delegate. Init creates it, and it is set to null
    /// together with m_ConnectionPoint, so whenever the connection point is non-null this list
    /// exists too, which ReleaseSinks relies on.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Null before the first add and again after the last sink is removed or released; the add_
    /// methods test it to decide whether Init must run.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
    
    /// <summary>
    /// Finds the connection point for the event interface and starts an empty helper list. Callers
    /// hold the lock and call it only when m_ConnectionPoint is null.
    /// </summary>
    private void Init()
    {
        System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
        // The 16 bytes form the interface ID whose connection point is requested; it goes by ref
        // because the container's method takes the GUID by reference.
        System.Guid guid = new System.Guid(new byte[] { 0x13, 0x50, 0x2E, 0x11, 0xCE, 0x79, 0xD5, 0x11, 0xBB, 0x68, 0x00, 0x60, 0x97, 0x6F, 0xED, 0x15 });
        // If this call throws, Init exits before either field is assigned, so m_ConnectionPoint
        // stays null and the next add attempts the lookup again.
        m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pCP);
        m_ConnectionPoint = pCP;
        // A new list is started only here, paired with a newly found connection point.
        this.m_aEventSinkHelpers = new System.Collections.ArrayList();
    }
    
    /// <summary>
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_ButtonClick(BelbeLia._DDBooleanEvents_ButtonClickEventHandler value)
    {
        // Locks on this instance, the same object every add, remove and ReleaseSinks call locks,
        // so list changes and Advise or Unadvise calls for all event kinds run one at a time.
        System.Threading.Monitor.Enter(this);
        try
        {
            // A null connection point means no sinks are registered: nothing has been added yet,
            // or the last sink was removed or released.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            // Each subscription gets its own helper, so adding the same delegate twice advises two
            // sinks and needs two removals.
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            // Advise runs before the helper is stored; if it throws, the helper never enters the
            // list, so the list only holds helpers that received a cookie.
            m_ConnectionPoint.Advise(esh, out cookie);
            // This cookie identifies the helper's registration and is what remove_ButtonClick and
            // ReleaseSinks pass back to Unadvise.
            esh.m_dwCookie = cookie;
            // Only the ButtonClick slot is set here; each remove method matches helpers by the
            // slot of its own event kind.
            esh.m_ButtonClickDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            // Exit sits in finally so the lock is released even when Init or Advise throws.
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_ButtonClick(BelbeLia._DDBooleanEvents_ButtonClickEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // A null list means nothing is subscribed, so the call does nothing; removing a
            // delegate that was never added also changes nothing.
            if ((m_aEventSinkHelpers != null))
            {
                // count is the list size before removal and decides whether this removal empties
                // the list: with three helpers, count is 3 and only the matched helper goes, while
                // with one helper, count is 1 and everything is torn down.
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // The null test skips helpers created by other add_ methods. Equals compares
                    // delegates by target and method, so a separately built delegate for the same
                    // handler still matches. Only the first match in list order is removed.
                    if (((esh.m_ButtonClickDelegate != null) 
                                && esh.m_ButtonClickDelegate.Equals(value)))
                    {
                        // Removing at i would shift later items, but every path after a removal
                        // breaks out of the loop, so the stale count is never used.
                        m_aEventSinkHelpers.RemoveAt(i);
                        // Detaches this one sink from the COM object using the cookie recorded
                        // when it was added.
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        // More than one helper before removal means others remain, so the
                        // connection point is kept for them.
                        if ((count > 1))
                        {
                            break;
                        }
                        // This was the last helper: the connection point is released and both
                        // fields are nulled. That returns the provider to its state before the
                        // first add, so the next add runs Init again.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_Click(BelbeLia._DDBooleanEvents_ClickEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // When Click is the first event subscribed, Init runs here, and the connection point
            // it finds is then shared with every other event kind.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            // Advise hands the new helper to the COM object as a sink and returns the registration
            // cookie through the out parameter.
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            esh.m_ClickDelegate = value;
            // Adding to the list is the last step, so a failure earlier in this block leaves the
            // list as it was.
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_Click(BelbeLia._DDBooleanEvents_ClickEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                // The scan runs in subscription order, so if the same Click delegate was added
                // twice, the earlier helper is removed first.
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Helpers whose Click slot is null were created for other events and are
                    // passed over.
                    if (((esh.m_ClickDelegate != null) 
                                && esh.m_ClickDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        // count includes helpers of every kind, so removing the last Click handler
                        // keeps the connection point while any other handler is still attached.
                        if ((count > 1))
                        {
                            break;
                        }
                        // Reached only when the list held exactly one helper, the one just
                        // unadvised.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_DblClick(BelbeLia._DDBooleanEvents_DblClickEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Runs Init only when no connection point is held; otherwise the new DblClick sink is
            // advised on the existing one.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // The DblClick slot set here is the field remove_DblClick compares against.
            esh.m_DblClickDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_DblClick(BelbeLia._DDBooleanEvents_DblClickEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Guards the case where nothing was ever added or everything has already been torn
            // down.
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_DblClickDelegate != null) 
                                && esh.m_DblClickDelegate.Equals(value)))
                    {
                        // The helper leaves the list before Unadvise runs; if Unadvise throws,
                        // finally still releases the lock and the helper stays out of the list.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Example: a single DblClick helper with nothing else subscribed gives
                        // count 1, so control falls through to this release rather than breaking
                        // above.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_KeyDown(BelbeLia._DDBooleanEvents_KeyDownEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // A provider whose last handler was removed reaches Init again here and looks up the
            // connection point anew.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // Stores the handler in the KeyDown slot, which remove_KeyDown later compares against.
            esh.m_KeyDownDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_KeyDown(BelbeLia._DDBooleanEvents_KeyDownEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // A null value never matches, because the stored delegate is non-null and
                    // Equals(null) is false, so the call then leaves everything unchanged.
                    if (((esh.m_KeyDownDelegate != null) 
                                && esh.m_KeyDownDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        // Example: with KeyDown and MouseMove handlers attached, count is 2;
                        // removing KeyDown breaks here and the MouseMove helper stays advised on
                        // the same connection point.
                        if ((count > 1))
                        {
                            break;
                        }
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_KeyPress(BelbeLia._DDBooleanEvents_KeyPressEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // The check and Init both run inside the lock, so two concurrent first subscriptions
            // do not both look up the connection point.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            // The cookie comes back from the COM side and is kept on the helper, because it is the
            // only handle Unadvise accepts.
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            esh.m_KeyPressDelegate = value;
            // The list keeps the helper reachable so the KeyPress subscription can later be found
            // and unadvised.
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_KeyPress(BelbeLia._DDBooleanEvents_KeyPressEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // With no list, there is no subscription to remove, so the loop is skipped.
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_KeyPressDelegate != null) 
                                && esh.m_KeyPressDelegate.Equals(value)))
                    {
                        // Exactly one helper is removed per call, even if several hold an equal
                        // KeyPress delegate.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Nulling the list as well as the connection point keeps the two fields in
                        // step for the null checks in the add and remove methods and in
                        // ReleaseSinks.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_KeyUp(BelbeLia._DDBooleanEvents_KeyUpEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Init, if it runs, also creates the helper list that the Add below writes to.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // Fills the KeyUp slot of this helper; its cookie is already set, so the helper is
            // complete before it is stored.
            esh.m_KeyUpDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_KeyUp(BelbeLia._DDBooleanEvents_KeyUpEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                // The bound is fixed before the loop, but the loop never continues after a
                // removal, so it stays valid.
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_KeyUpDelegate != null) 
                                && esh.m_KeyUpDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        // If other helpers remain, the connection point is kept for their cookies.
                        if ((count > 1))
                        {
                            break;
                        }
                        // Release happens after Unadvise, because that call goes through this same
                        // connection point.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_MouseDown(BelbeLia._DDBooleanEvents_MouseDownEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // A first MouseDown subscription on a new or emptied provider triggers the connection
            // point lookup here.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            // Each MouseDown handler gets its own registration with the COM object rather than
            // being combined into one delegate.
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            esh.m_MouseDownDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_MouseDown(BelbeLia._DDBooleanEvents_MouseDownEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    // Helpers are checked in the order they were added, and the scan stops at the
                    // first MouseDown match.
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_MouseDownDelegate != null) 
                                && esh.m_MouseDownDelegate.Equals(value)))
                    {
                        // The list shrinks before the teardown check, but that check uses count,
                        // the size taken before removal.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // With no helpers left, holding the connection point has no purpose, so it
                        // is released and cleared.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_MouseMove(BelbeLia._DDBooleanEvents_MouseMoveEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            // Shares the connection point with every other event kind; only the first subscription
            // of any kind pays for Init.
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // The MouseMove slot holds exactly one delegate per helper.
            esh.m_MouseMoveDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_MouseMove(BelbeLia._DDBooleanEvents_MouseMoveEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // A helper with a null MouseMove slot belongs to another event and is skipped.
                    if (((esh.m_MouseMoveDelegate != null) 
                                && esh.m_MouseMoveDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        // Leaves the connection point alive whenever the list held two or more
                        // helpers before this removal.
                        if ((count > 1))
                        {
                            break;
                        }
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_MouseUp(BelbeLia._DDBooleanEvents_MouseUpEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Init sets both m_ConnectionPoint and the list, so after this check both are usable.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // Stores the MouseUp handler on the advised helper before the helper is added to the
            // shared list.
            esh.m_MouseUpDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_MouseUp(BelbeLia._DDBooleanEvents_MouseUpEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // The list and the connection point are null or non-null together, so testing the list
            // here covers both.
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_MouseUpDelegate != null) 
                                && esh.m_MouseUpDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Once this runs, the next add of any kind has to look up the connection
                        // point again through Init.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_ReadyStateChange(BelbeLia._DDBooleanEvents_ReadyStateChangeEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Subscribing ReadyStateChange first sets up the shared connection point just as any
            // other event would.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            // If Advise fails, the new helper is discarded and no cookie is stored.
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            esh.m_ReadyStateChangeDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_ReadyStateChange(BelbeLia._DDBooleanEvents_ReadyStateChangeEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Only helpers whose ReadyStateChange slot equals value qualify; a mismatch
                    // leaves the list untouched.
                    if (((esh.m_ReadyStateChangeDelegate != null) 
                                && esh.m_ReadyStateChangeDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Example: one ReadyStateChange helper and nothing else gives count 1, so
                        // the provider is reset to its state before the first add.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_LinkClose(BelbeLia._DDBooleanEvents_LinkCloseEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Init runs only on the transition from no sinks to one sink.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // LinkClose is kept in its own slot, so removing it never touches a helper added for
            // another event.
            esh.m_LinkCloseDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_LinkClose(BelbeLia._DDBooleanEvents_LinkCloseEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Removes the first helper whose LinkClose delegate equals value and then
                    // stops.
                    if (((esh.m_LinkCloseDelegate != null) 
                                && esh.m_LinkCloseDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Teardown branch, reached only when this removal empties the list.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_LinkNotify(BelbeLia._DDBooleanEvents_LinkNotifyEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // The LinkNotify subscription reuses the connection point if any handler of any kind
            // is already attached.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // The helper now has both its cookie and its LinkNotify handler, ready to be tracked.
            esh.m_LinkNotifyDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_LinkNotify(BelbeLia._DDBooleanEvents_LinkNotifyEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // If no helper matches, the loop ends without changes and the connection point
                    // is left as it was.
                    if (((esh.m_LinkNotifyDelegate != null) 
                                && esh.m_LinkNotifyDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Releasing here and nulling the fields means a later Dispose finds
                        // nothing left to release.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_LinkOpen(BelbeLia._DDBooleanEvents_LinkOpenEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Ensures a connection point exists before Advise is called on it.
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // Records the LinkOpen handler on the helper that was just advised.
            esh.m_LinkOpenDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_LinkOpen(BelbeLia._DDBooleanEvents_LinkOpenEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    // Equality is by value, so the exact object passed to add_LinkOpen is not
                    // required.
                    if (((esh.m_LinkOpenDelegate != null) 
                                && esh.m_LinkOpenDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Reached only when the matched helper was the only entry in the list.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Delegate Add method
    /// </summary>
    /// <param name="value">Delegate to add</param>
    public void add_LinkError(BelbeLia._DDBooleanEvents_LinkErrorEventHandler value)
    {
        // Holds the lock through lookup, Advise and list update, so a concurrent remove sees
        // either none or all of this subscription.
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((m_ConnectionPoint == null))
            {
                Init();
            }
            BelbeLia._DDBooleanEvents_SinkHelper esh = new BelbeLia._DDBooleanEvents_SinkHelper();
            int cookie;
            m_ConnectionPoint.Advise(esh, out cookie);
            esh.m_dwCookie = cookie;
            // The LinkError slot is set last on the helper, right before the helper joins the
            // list.
            esh.m_LinkErrorDelegate = value;
            this.m_aEventSinkHelpers.Add(esh);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Delegate Remove method
    /// </summary>
    /// <param name="value">Delegate to remove</param>
    public void remove_LinkError(BelbeLia._DDBooleanEvents_LinkErrorEventHandler value)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Nothing to remove when the provider has no sinks.
            if ((m_aEventSinkHelpers != null))
            {
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    if (((esh.m_LinkErrorDelegate != null) 
                                && esh.m_LinkErrorDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                        if ((count > 1))
                        {
                            break;
                        }
                        // Last subscription gone: the connection point is released, and the
                        // provider is ready to start fresh on the next add.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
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
    /// Provides a wrapper for the event connection point container
    /// </summary>
    /// <param name="obj">managed object that exposes sinks</param>
    public _DDBooleanEvents_EventProvider(object obj)
    {
        // The object is cast to the container here, so an object that does not expose it fails at
        // construction; no connection point is looked up until the first add.
        m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) (obj));
    }
    
    /// <summary>
    /// Dispose the event provider
    /// </summary>
    public void Dispose()
    {
        // The cleanup runs through ReleaseSinks. Suppressing finalization afterwards keeps the garbage
        // collector from running it a second time for this instance.
        this.ReleaseSinks();
        System.GC.SuppressFinalize(this);
    }
    
    /// <summary>
    /// Unadvises every sink and releases the connection point, returning to the initial state.
    /// </summary>
    private void ReleaseSinks()
    {
        // Takes the same lock as the add and remove methods, so a release cannot interleave with a
        // subscription change.
        System.Threading.Monitor.Enter(this);
        try
        {
            // A null connection point means there is nothing to release, so Dispose before any
            // add, or a second Dispose, does nothing.
            if ((m_ConnectionPoint != null))
            {
                // Every stored helper is unadvised by its cookie, whatever event it carries; the
                // list is non-null here because Init sets it together with the connection point.
                int count = m_aEventSinkHelpers.Count;
                for (int i = 0; (i < count); i++)
                {
                    BelbeLia._DDBooleanEvents_SinkHelper esh = ((BelbeLia._DDBooleanEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                    m_ConnectionPoint.Unadvise(esh.m_dwCookie);
                }
                // Released only after all cookies are unadvised, since Unadvise goes through this
                // connection point.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                // The helpers are dropped with the list rather than removed one by one; a later
                // add starts a new list through Init.
                m_aEventSinkHelpers = null;
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
}
}
