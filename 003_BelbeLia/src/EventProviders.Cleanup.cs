/*
 * Tears down an event provider's COM event connections. Under a lock on the provider, each listed
 * sink is unadvised by the cookie stored on it. The runtime wrapper for the connection point is
 * then released, and both fields are set to null, so a second run finds nothing to release.
 */
namespace BelbeLia
{
    using System.Runtime.InteropServices;

    // The cleanup each provider's Dispose runs: every sink still advised is unadvised and the
    // connection point released. Dispose calls ReleaseSinks() directly, and reaches the finalizer
    // through Object.Finalize where the cleanup is one.

    internal sealed partial class _DD7SegmentEvents_EventProvider
    {
        private void ReleaseSinks()
        {
            // This is the same monitor that the add_* and remove_* methods enter, so this cannot
            // interleave with a half-done Advise or Unadvise.
            lock (this)
            {
                // The connection point is null when no handler was ever added, or when the last
                // remove already released everything.
                if (m_ConnectionPoint == null)
                    return;
                foreach (_DD7SegmentEvents_SinkHelper helper in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class _DDKnobEvents_EventProvider
    {
        /// <summary>
        /// Runs the same steps as ReleaseSinks, but from the finalizer rather than from Dispose.
        /// </summary>
        ~_DDKnobEvents_EventProvider()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    return;
                foreach (_DDKnobEvents_SinkHelper helper in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class _DDSlideEvents_EventProvider
    {
        ~_DDSlideEvents_EventProvider()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    return;
                foreach (_DDSlideEvents_SinkHelper helper in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
