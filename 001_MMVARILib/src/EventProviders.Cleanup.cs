/*
 * Tears down the COM event connection of three event providers, for the modem, view and button
 * sources, using the same finalizer and Cleanup in each. Cleanup holds a lock on the provider. If
 * no connection point is held, it returns at once. Otherwise it unadvises every sink helper by its
 * cookie, releases the connection point and nulls both fields, so any later call returns at the
 * first check.
 */
namespace MMVARILib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The cleanup that Dispose and the finalizer of each partial event provider share: every sink
    /// still advised is detached and the connection point released, so a later add starts over
    /// with Init.
    /// </summary>
    internal sealed partial class _DMMVARIEvents_EventProvider
    {
        /// <summary>
        /// Runs when the garbage collector finalizes a provider, so a provider that is simply
        /// dropped still unadvises its sinks through Cleanup.
        /// </summary>
        ~_DMMVARIEvents_EventProvider()
        {
            Cleanup();
        }

        private void Cleanup()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (_DMMVARIEvents_SinkHelper helper in m_aEventSinkHelpers)
                {
                    // Each helper's cookie identifies its advise on this connection point;
                    // Unadvise stops the source calling that helper.
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                }
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class _DXMMVViewEvents_EventProvider
    {
        /// <summary>
        /// Same steps as the modem provider, applied to the view event sinks.
        /// </summary>
        ~_DXMMVViewEvents_EventProvider()
        {
            Cleanup();
        }

        private void Cleanup()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (_DXMMVViewEvents_SinkHelper helper in m_aEventSinkHelpers)
                {
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                }
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class _DXMMVBtnEvents_EventProvider
    {
        ~_DXMMVBtnEvents_EventProvider()
        {
            Cleanup();
        }

        private void Cleanup()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (_DXMMVBtnEvents_SinkHelper helper in m_aEventSinkHelpers)
                {
                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                }
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
