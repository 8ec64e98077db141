/*
 * Exposes a COM connection point as .NET events. Each add_ method subscribes one delegate for one
 * event of _DDSlideEvents_Event, and each remove_ method takes one off. The first add looks up the
 * connection point from the container passed to the constructor. Every added delegate gets its own
 * _DDSlideEvents_SinkHelper, which is advised separately and kept with its cookie in a shared
 * list. A remove finds the first helper holding an equal delegate and unadvises it; if that was
 * the last helper, it releases the connection point so a later add starts over through Init. All
 * add and remove calls lock on the provider instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
using System.Reflection;

namespace BelbeLia
{
    // This class can be used to provide an implementation of the _DDSlideEvents Event interface
    // It handles the multi-threading issues and the Connection Point delegation
    internal sealed partial class _DDSlideEvents_EventProvider : _DDSlideEvents_Event, IDisposable
    {
        // Private implementation members

        // Connection point container where the connection point resides
        private IConnectionPointContainer m_ConnectionPointContainer;

        // Holds the ArrayList of SinkHelper objects for this Connection Point
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point found by Init. It is null before the first add and again after the last
        /// handler is removed, and add_ methods use that null to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point and starts an empty helper list. Callers run it under the
        /// instance lock and only while m_ConnectionPoint is null, so it never replaces a
        /// connection point that still has helpers advised on it.
        /// </summary>
        private void Init()
        {
            IConnectionPoint cp = null;
            // Interface id of the outgoing event interface requested from the container;
            // FindConnectionPoint takes it by reference, hence the local variable.
            Guid tmp = new Guid(new Byte[] { 0x0d, 0x50, 0x2e, 0x11, 0xce, 0x79, 0xd5, 0x11, 0xbb, 0x68, 0x00, 0x60, 0x97, 0x6f, 0xed, 0x15 });
            // If the lookup throws, m_ConnectionPoint stays null and the exception reaches the
            // add_ caller, so the next add tries the lookup again.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out cp);
            m_ConnectionPoint = cp;
            // A new list on every Init pairs with remove_ nulling both fields together, so after
            // Init completes the list and the connection point are both set, and after the last
            // removal both are null.
            m_aEventSinkHelpers = new ArrayList();
        }
        // Methods for adding and removing event handlers

        public void add_Click(_DDSlideEvents_ClickEventHandler pDelegate)
        {
            // Locking on the instance serializes every add_ and remove_ on this provider, so the
            // lazy Init, the Advise call and the list update happen as one step per caller.
            lock (this)
            {
                // True on the first subscription to any event, or on the first one after the last
                // removal.
                if (m_ConnectionPoint == null)
                    Init();
                // Each delegate gets its own sink helper and its own connection, even when the
                // same delegate is added twice: two adds of one handler make two helpers and two
                // cookies, and it takes two removes to drop both.
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper as a sink and returns the cookie that later
                // identifies this connection to Unadvise. If Advise throws, the helper is never
                // added to the list, so nothing is left behind to remove.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the Click slot is set, so this helper answers only to remove_Click; its
                // other delegate fields stay null and the other remove_ methods skip it.
                pSinkHelper.m_ClickDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_Click(_DDSlideEvents_ClickEventHandler pDelegate)
        {
            lock (this)
            {
                // Null when nothing has been added yet or the last handler was already removed;
                // removing in that state does nothing.
                if (m_aEventSinkHelpers == null)
                    return;

                // The count is taken before removal. That works because the loop breaks right
                // after its single RemoveAt, so the index never runs past the shortened list.
                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // Delegate equality compares target and method, so a fresh delegate built from
                    // the same method on the same object matches. Only the first equal helper is
                    // taken, so a handler added twice needs two removes.
                    if (pSinkHelper.m_ClickDelegate != null && pSinkHelper.m_ClickDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        // The cookie stored at add time tells the source which connection to drop;
                        // the helper has already been taken out of the list by this point.
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // helperCount is the size before removal, so 1 means the list is now
                        // empty. Example: a Click handler A and a KeyDown handler B make a list of
                        // two. Removing A sees 2 and keeps the connection point; removing B then
                        // sees 1 and releases it.
                        if (helperCount == 1)
                        {
                            // Releasing the wrapper and nulling both fields returns the provider
                            // to its starting state, so the next add_ for any event goes through
                            // Init again.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }

            }
        }
        public void add_KeyDown(_DDSlideEvents_KeyDownEventHandler pDelegate)
        {
            lock (this)
            {
                // The connection point and list are shared by every event, so a KeyDown added
                // after a Click reuses the existing connection point without calling Init.
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_KeyDownDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_KeyDown(_DDSlideEvents_KeyDownEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // The list can be non-null and empty when Init ran but Advise then threw. In that
                // case helperCount is 0, the loop does nothing, and the connection point stays
                // held.
                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // The null check skips helpers made for other events, whose KeyDown slot was
                    // never set. A null pDelegate therefore never matches anything.
                    if (pSinkHelper.m_KeyDownDelegate != null && pSinkHelper.m_KeyDownDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_KeyPress(_DDSlideEvents_KeyPressEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                // Example: a third add overall, for KeyPress, finds m_ConnectionPoint already set,
                // skips Init, and appends a third helper whose only non-null delegate is this one.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_KeyPressDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_KeyPress(_DDSlideEvents_KeyPressEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // When no KeyPress helper holds an equal delegate, the loop runs out without a
                    // break, and the list, the connections and the connection point are all left
                    // unchanged.
                    if (pSinkHelper.m_KeyPressDelegate != null && pSinkHelper.m_KeyPressDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_KeyUp(_DDSlideEvents_KeyUpEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_KeyUpDelegate = pDelegate;

                // The list is what ties cookies to delegates; removal has no other way to find the
                // cookie of a connection.
                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_KeyUp(_DDSlideEvents_KeyUpEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_KeyUpDelegate != null && pSinkHelper.m_KeyUpDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // Only the removal that empties the list releases the connection point.
                        // Removing a KeyUp handler while handlers for other events remain leaves
                        // those connections advised.
                        if (helperCount == 1)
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
        public void add_MouseDown(_DDSlideEvents_MouseDownEventHandler pDelegate)
        {
            lock (this)
            {
                // Add methods test m_ConnectionPoint while remove methods test the list. Both
                // become null together in remove_, so either check sees the same state.
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_MouseDownDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_MouseDown(_DDSlideEvents_MouseDownEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_MouseDownDelegate != null && pSinkHelper.m_MouseDownDelegate.Equals(pDelegate))
                    {
                        // RemoveAt comes before Unadvise. If Unadvise throws, the helper is
                        // already gone from the list and the lock is released as the exception
                        // leaves the method.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_MouseMove(_DDSlideEvents_MouseMoveEventHandler pDelegate)
        {
            lock (this)
            {
                // Because the lookup is lazy, constructing the provider does nothing beyond the
                // cast; the container is first queried here.
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_MouseMoveDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_MouseMove(_DDSlideEvents_MouseMoveEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    // The cast holds because the list is private and only the add_ methods of this
                    // class put items into it, each one a _DDSlideEvents_SinkHelper.
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_MouseMoveDelegate != null && pSinkHelper.m_MouseMoveDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_MouseUp(_DDSlideEvents_MouseUpEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                // A new helper per add keeps each cookie tied to one delegate, which is what lets
                // a remove drop a single handler without touching the others.
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_MouseUpDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_MouseUp(_DDSlideEvents_MouseUpEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Example: with helpers [Click A, MouseUp C, MouseUp C], removing C matches index
                // 1 and unadvises that cookie. The loop stops there, so the second C connection
                // stays advised until another remove.
                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_MouseUpDelegate != null && pSinkHelper.m_MouseUpDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_ReadyStateChangeDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // Matching uses the ReadyStateChange slot only, so a ReadyStateChange handler
                    // cannot be removed through another event's remove_ method, even when it is
                    // the same delegate object.
                    if (pSinkHelper.m_ReadyStateChangeDelegate != null && pSinkHelper.m_ReadyStateChangeDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_Change(_DDSlideEvents_ChangeEventHandler pDelegate)
        {
            lock (this)
            {
                // All events share one connection point because Init looks up a single outgoing
                // interface, and every event of it comes through that one connection.
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_ChangeDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_Change(_DDSlideEvents_ChangeEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_ChangeDelegate != null && pSinkHelper.m_ChangeDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // When this Change helper was the only entry left, the connection point is
                        // released even though other event types may be added again later; those
                        // later adds simply rerun Init.
                        if (helperCount == 1)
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
        public void add_LinkClose(_DDSlideEvents_LinkCloseEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                // The cookie is stored on the helper straight away, because the list entry is the
                // only place remove_LinkClose can find it.
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                pSinkHelper.m_LinkCloseDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_LinkClose(_DDSlideEvents_LinkCloseEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // The comparison runs in list order, so among equal LinkClose delegates the
                    // earliest-added connection is the one removed first.
                    if (pSinkHelper.m_LinkCloseDelegate != null && pSinkHelper.m_LinkCloseDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_LinkError(_DDSlideEvents_LinkErrorEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Only the LinkError slot is filled, which keeps this helper invisible to every
                // remove_ method except remove_LinkError.
                pSinkHelper.m_LinkErrorDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_LinkError(_DDSlideEvents_LinkErrorEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_LinkErrorDelegate != null && pSinkHelper.m_LinkErrorDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        // A LinkError removal that leaves helpers for other events keeps
                        // m_ConnectionPoint and the list alive for them.
                        if (helperCount == 1)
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
        public void add_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // Like every add_, this appends to the end of the list, so list order is
                // subscription order across all events.
                pSinkHelper.m_LinkNotifyDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    // If pDelegate was never added, no helper matches, the loop finishes, and no
                    // Unadvise or release happens.
                    if (pSinkHelper.m_LinkNotifyDelegate != null && pSinkHelper.m_LinkNotifyDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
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
        public void add_LinkOpen(_DDSlideEvents_LinkOpenEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _DDSlideEvents_SinkHelper pSinkHelper = new _DDSlideEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(pSinkHelper, out cookie);
                pSinkHelper.m_dwCookie = cookie;
                // The lock is already held here, so no other add_ or remove_ can see the helper in
                // the list before its cookie and delegate are set.
                pSinkHelper.m_LinkOpenDelegate = pDelegate;

                m_aEventSinkHelpers.Add(pSinkHelper);
            }
        }
        public void remove_LinkOpen(_DDSlideEvents_LinkOpenEventHandler pDelegate)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int helperCount = m_aEventSinkHelpers.Count;
                for (int i = 0; i < helperCount; i++)
                {
                    _DDSlideEvents_SinkHelper pSinkHelper = (_DDSlideEvents_SinkHelper)m_aEventSinkHelpers[i];
                    if (pSinkHelper.m_LinkOpenDelegate != null && pSinkHelper.m_LinkOpenDelegate.Equals(pDelegate))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(pSinkHelper.m_dwCookie);
                        if (helperCount == 1)
                        {
                            // After this release, m_ConnectionPoint no longer refers to the COM
                            // object, so nothing in the class calls it again until Init finds a
                            // new one.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }

            }
        }
        /// <summary>
        /// Only stores the container. The cast throws InvalidCastException here when the object
        /// does not implement IConnectionPointContainer, before any handler is added.
        /// </summary>
        public _DDSlideEvents_EventProvider(Object container)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs the finalization path by hand, then tells the runtime not to run it again.
        /// </summary>
        public void Dispose()
        {
            // Reflection finds Finalize as declared on object and invokes it on this instance. A
            // reflection call to a virtual method dispatches to the most derived override, so the
            // instance's own finalizer, if one exists, is what runs.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Without this call, the runtime would run the finalizer a second time when the object
            // is collected.
            GC.SuppressFinalize(this);
        }
    }
}
