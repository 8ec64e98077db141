/*
 * Bridges COM connection-point events to .NET delegates. Each handler added for LinkClose,
 * LinkError, LinkNotify or LinkOpen gets its own _DDLEDMeterEvents_SinkHelper, which is advised on
 * the source's connection point and stored with its cookie and that one delegate. Init looks up
 * the connection point lazily on the first add, using the container given to the constructor. The
 * connection point is released again when the last sink is removed or when Dispose runs. Every
 * add, remove and Dispose call locks on the provider instance, so the sink list, the connection
 * point and the cookies change together.
 */
namespace BelbeLia
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class _DDLEDMeterEvents_EventProvider : _DDLEDMeterEvents_Event, IDisposable
    {
        /// <summary>
        /// Holds one _DDLEDMeterEvents_SinkHelper per added handler, each with its Advise cookie.
        /// It is null until Init runs and is set back to null when the connection point is
        /// released, which is how the remove methods tell that there is nothing to remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add. A null value here makes the next add call Init, so after
        /// Dispose, or after the last sink is removed, a later add looks the connection point up
        /// again.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Kept for the provider's lifetime so Init can run again after the connection point has
        /// been released.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer. No connection point is looked up here, so a provider that
        /// never gets a handler makes no Advise call.
        /// </summary>
        public _DDLEDMeterEvents_EventProvider(object RCWFromVBParam)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) RCWFromVBParam;
        }

        public void add_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler RHSDelegateParam)
        {
            // Locking on the instance makes the lazy Init, the Advise and the list update one step
            // with respect to the other add, remove and Dispose methods.
            Monitor.Enter(this);
            try
            {
                _DDLEDMeterEvents_SinkHelper helper;
                if (this.m_ConnectionPoint == null)
                {
                    // Init also creates the sink list, so the Add below never sees a null list.
                    this.Init();
                }
                // A fresh helper is made per handler, so adding the same delegate twice gives two
                // sinks with two cookies, and each needs its own remove call.
                helper = new _DDLEDMeterEvents_SinkHelper();
                int pdwCookie = 0;
                // If Advise throws, the helper is never added to the list, and the finally block
                // still releases the lock.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // This cookie is what Unadvise needs later in the remove methods and in Dispose.
                helper.m_dwCookie = pdwCookie;
                // Only this one delegate field is set on the helper. Each remove method checks
                // only its own field, so only remove_LinkClose finds this sink.
                helper.m_LinkCloseDelegate = RHSDelegateParam;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_LinkClose, but the helper carries only the LinkError delegate.
        /// </summary>
        public void add_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                _DDLEDMeterEvents_SinkHelper helper;
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new _DDLEDMeterEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LinkErrorDelegate = RHSDelegateParam;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_LinkClose, but the helper carries only the LinkNotify delegate.
        /// </summary>
        public void add_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                _DDLEDMeterEvents_SinkHelper helper;
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new _DDLEDMeterEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LinkNotifyDelegate = RHSDelegateParam;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_LinkClose, but the helper carries only the LinkOpen delegate.
        /// </summary>
        public void add_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                _DDLEDMeterEvents_SinkHelper helper;
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new _DDLEDMeterEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LinkOpenDelegate = RHSDelegateParam;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvises every sink by its cookie, then releases the connection point and drops the
        /// list, all under the same lock as add and remove. If no handler was ever added, or the
        /// last one was already removed, the connection point is null and only SuppressFinalize
        /// runs, so a second call does nothing more.
        /// </summary>
        public void Dispose()
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        _DDLEDMeterEvents_SinkHelper helper = (_DDLEDMeterEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        // Each cookie is the one Advise returned when that helper was added.
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    }
                    // Releases the runtime callable wrapper's reference to the connection point.
                    // Nulling both fields afterwards lets a later add start over through Init.
                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
            // Runs outside the lock and tells the runtime not to run a finalizer for this object.
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Finds the connection point for the event interface identified by eventsIid and starts an
        /// empty sink list. It is called only from the add methods, while they hold the lock and
        /// only when m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point;
            Guid eventsIid = new Guid(new byte[] { 25, 80, 46, 17, 206, 121, 213, 17, 187, 104, 0, 96, 151, 111, 237, 21 });
            // FindConnectionPoint reports failure as an HRESULT, which interop turns into an
            // exception. A source without this interface therefore makes the add fail before any
            // helper is created.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventsIid, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Searches the sinks in list order for the first one whose LinkClose delegate equals the
        /// given one, with delegate equality comparing target and method. It unadvises and removes
        /// that sink, then stops, so later matches stay. Sinks added for the other three events
        /// have a null LinkClose field and are skipped.
        /// </summary>
        public void remove_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                // A null list means no connection point is held, so the call does nothing, as it
                // also does for a delegate that was never added.
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    // The list can be empty when Init ran but Advise then threw. The loop below
                    // reads element 0 before any bound check, so it must not run in that case.
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        _DDLEDMeterEvents_SinkHelper helper = (_DDLEDMeterEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LinkCloseDelegate == null) || !helper.m_LinkCloseDelegate.Equals(RHSDelegateParam))
                        {
                            index++;
                            if (index < count)
                            {
                                continue;
                            }
                            break;
                        }
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // count was read before RemoveAt, so count > 1 means other sinks remain.
                        // Example: with two sinks and the match at index 1, index 0 is skipped,
                        // then RemoveAt(1) and Unadvise run, count is 2, and the connection point
                        // is kept. With one sink, count is 1, the list is now empty, and the
                        // connection point is released below.
                        if (count > 1)
                        {
                            break;
                        }
                        // Releasing here and nulling both fields puts the provider back in its
                        // pre-Init state, so the next add calls Init again.
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                        this.m_ConnectionPoint = null;
                        this.m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release steps as remove_LinkClose, matching on the LinkError delegate
        /// only.
        /// </summary>
        public void remove_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        _DDLEDMeterEvents_SinkHelper helper = (_DDLEDMeterEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LinkErrorDelegate == null) || !helper.m_LinkErrorDelegate.Equals(RHSDelegateParam))
                        {
                            index++;
                            if (index < count)
                            {
                                continue;
                            }
                            break;
                        }
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count > 1)
                        {
                            break;
                        }
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                        this.m_ConnectionPoint = null;
                        this.m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release steps as remove_LinkClose, matching on the LinkNotify delegate
        /// only.
        /// </summary>
        public void remove_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        _DDLEDMeterEvents_SinkHelper helper = (_DDLEDMeterEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LinkNotifyDelegate == null) || !helper.m_LinkNotifyDelegate.Equals(RHSDelegateParam))
                        {
                            index++;
                            if (index < count)
                            {
                                continue;
                            }
                            break;
                        }
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count > 1)
                        {
                            break;
                        }
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                        this.m_ConnectionPoint = null;
                        this.m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search and release steps as remove_LinkClose, matching on the LinkOpen delegate
        /// only.
        /// </summary>
        public void remove_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler RHSDelegateParam)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        _DDLEDMeterEvents_SinkHelper helper = (_DDLEDMeterEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LinkOpenDelegate == null) || !helper.m_LinkOpenDelegate.Equals(RHSDelegateParam))
                        {
                            index++;
                            if (index < count)
                            {
                                continue;
                            }
                            break;
                        }
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count > 1)
                        {
                            break;
                        }
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                        this.m_ConnectionPoint = null;
                        this.m_aEventSinkHelpers = null;
                        break;
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
    }
}
