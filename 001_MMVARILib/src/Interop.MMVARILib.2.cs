/*
 * Bridges COM connection-point events of a source object to .NET events. Each handler added to one
 * of the _DMMVARIEvents_Event events is wrapped in its own _DMMVARIEvents_SinkHelper, advised on
 * the source's connection point, and kept in a list so it can later be unadvised. The connection
 * point is looked up lazily on the first subscription and shared by every event. It is released
 * when the last helper in the list is removed, and the next subscription looks it up again. All
 * add and remove accessors lock on the provider instance, and the file also defines a sink helper
 * that forwards two _DXMMVBtnEvents callbacks to stored delegates.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
namespace MMVARILib
{
    #region Event Classes
    //************************
    //_DMMVARIEvents
    //************************
    internal sealed partial class _DMMVARIEvents_EventProvider : _DMMVARIEvents_Event, IDisposable
    {
        /// <summary>
        /// Source object given to the constructor; it is asked for the event connection point each
        /// time Init runs.
        /// </summary>
        IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per live subscription, across all events of this provider, in
        /// subscription order. It is null until the first subscription and again after the last
        /// removal, in step with m_ConnectionPoint.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Looks up the connection point for the events interface and starts an empty helper list.
        /// Add accessors call it inside their lock whenever m_ConnectionPoint is null. If
        /// FindConnectionPoint throws, neither field has been assigned yet, so the next
        /// subscription simply tries again.
        /// </summary>
        void Init()
        {
            IConnectionPoint tmp = null;
            // The interface id is built from its 16 raw bytes and passed by ref, as
            // FindConnectionPoint requires.
            Guid eventsGuid = new Guid(new byte[] { 0x81, 0x09, 0x71, 0x77, 0xE2, 0x37, 0xA5, 0x42, 0xB8, 0x9E, 0x37, 0x63, 0x8E, 0xE1, 0x07, 0x79 });
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out tmp);
            m_ConnectionPoint = tmp;
            // The list is created after the connection point is stored, so once Init returns both
            // fields are non-null together, which the add accessors rely on when they call Advise
            // and Add.
            m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// The cast runs here, so a container that does not implement IConnectionPointContainer
        /// fails at construction with InvalidCastException. A null container passes the cast and
        /// only fails when Init first calls FindConnectionPoint.
        /// </summary>
        public _DMMVARIEvents_EventProvider(Object container)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        #region _DMMVARIEvents_Event Members

        /// <summary>
        /// OnDrawWave sets the template that every event below repeats; only the helper delegate
        /// field set on add and tested on remove differs.
        /// </summary>
        public event _DMMVARIEvents_OnDrawWaveEventHandler OnDrawWave
        {
            add
            {
                // Every accessor of every event locks this same provider instance, so the shared
                // list and connection point are never changed by two subscriptions at once.
                lock (this)
                {
                    // This is null on the first subscription and again after the last helper was
                    // removed, so Init runs in both cases.
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    // Each subscription gets its own helper and its own Advise call, even for a
                    // handler that is already subscribed. Adding one delegate twice creates two
                    // helpers and needs two removes.
                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // Advise writes the connection cookie straight into the helper's field, and
                    // remove later passes that cookie to Unadvise. If Advise throws, the helper
                    // never reaches the list, so nothing is left to unadvise.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    // Only this event's delegate field is filled, and only after Advise has
                    // returned; the other delegate fields of the helper stay as the helper's
                    // constructor left them.
                    helper.m_OnDrawWaveDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    // The list is null when nothing is subscribed, so removing a handler that was
                    // never added, or after the last removal, does nothing.
                    if (m_aEventSinkHelpers != null)
                    {
                        // This counts helpers of all events, not only OnDrawWave, and is taken
                        // before anything is removed.
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            // Helpers created for other events leave this field null and are
                            // skipped. Delegate Equals compares target and method, so a new
                            // delegate made from the same method on the same object matches an
                            // earlier subscription. A handler that matches nothing leaves
                            // everything unchanged.
                            if (helper.m_OnDrawWaveDelegate != null && helper.m_OnDrawWaveDelegate.Equals((object)value) == true)
                            {
                                // RemoveAt shifts later items down, which cannot disturb the scan
                                // because the loop breaks right after. Only the first matching
                                // helper is removed.
                                m_aEventSinkHelpers.RemoveAt(i);
                                // The helper leaves the list before Unadvise runs; if Unadvise
                                // throws, the list no longer holds that helper.
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // len is the count before RemoveAt, so len <= 1 means the list is
                                // now empty. Example: with one OnDrawWave and one OnError helper,
                                // len is 2 here and the connection point stays. Removing OnError
                                // afterwards sees len 1 and releases it.
                                if (len <= 1)
                                {
                                    // Drops this provider's reference to the connection point, and
                                    // both fields are cleared, so the next add goes through Init
                                    // and looks the connection point up afresh.
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }

                }
            }
        }

        /// <summary>
        /// Connection point shared by all events of this provider; every helper is advised on it
        /// and unadvised from it with its own cookie. Null before the first subscription and after
        /// the last removal.
        /// </summary>
        IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// OnDrawFFT repeats the OnDrawWave accessors, with m_OnDrawFFTDelegate as the helper field
        /// set on add and matched on remove.
        /// </summary>
        public event _DMMVARIEvents_OnDrawFFTEventHandler OnDrawFFT
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // The same connection point serves every event, so OnDrawWave and OnDrawFFT
                    // subscribers share one advise target while each helper holds a separate
                    // cookie.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnDrawFFTDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            // The scan walks helpers of every event. Example: an OnDrawWave helper
                            // at index 0 is passed over because its m_OnDrawFFTDelegate is null,
                            // and a match at index 1 is removed.
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnDrawFFTDelegate != null && helper.m_OnDrawFFTDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnGetTxChar: each add creates a helper whose only set delegate is m_OnGetTxCharDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnGetTxCharEventHandler OnGetTxChar
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    // Zero is only a starting value; Advise overwrites it through the out argument
                    // on the next line.
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnGetTxCharDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        // As in every remove accessor, len decides teardown for the whole
                        // provider, not for this event alone.
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnGetTxCharDelegate != null && helper.m_OnGetTxCharDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The connection point is released only when this removal empties
                                // the list, whichever events the earlier helpers belonged to.
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnPTT: same add and remove steps, keyed on m_OnPTTDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnPTTEventHandler OnPTT
        {
            add
            {
                lock (this)
                {
                    // After a full teardown by some earlier removal, this check is what
                    // reconnects: Init finds the connection point again and makes a new list.
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnPTTDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            // Removing an OnPTT handler while only other events have helpers finds
                            // no match, so the helpers and the connection point are left in place.
                            if (helper.m_OnPTTDelegate != null && helper.m_OnPTTDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnTxState: same pattern, keyed on m_OnTxStateDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnTxStateEventHandler OnTxState
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // The helper is advised with no delegate yet; m_OnTxStateDelegate is stored on
                    // the next line, still inside the lock.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnTxStateDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            // The null test comes first so helpers for other events are skipped
                            // without calling Equals.
                            if (helper.m_OnTxStateDelegate != null && helper.m_OnTxStateDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnPlayBack: same pattern, keyed on m_OnPlayBackDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnPlayBackEventHandler OnPlayBack
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnPlayBackDelegate = value;
                    // Appending keeps the list in subscription order, so for duplicate handlers
                    // the earliest subscription is the one remove finds first.
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnPlayBackDelegate != null && helper.m_OnPlayBackDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: a single OnPlayBack subscriber gives len 1, so removing
                                // it also releases the connection point and nulls both fields.
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnSpeed: same pattern, keyed on m_OnSpeedDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnSpeedEventHandler OnSpeed
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        // Init runs under the lock taken above, so two threads adding at once
                        // cannot both look up the connection point.
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnSpeedDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            // With the same handler added twice, one remove clears only the first
                            // helper; the second subscription stays advised until another remove.
                            if (helper.m_OnSpeedDelegate != null && helper.m_OnSpeedDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnClockAdjust: same pattern, keyed on m_OnClockAdjustDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnClockAdjustEventHandler OnClockAdjust
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // Each Advise yields a distinct cookie, which is why every helper keeps its
                    // own m_dwCookie rather than sharing one.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnClockAdjustDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnClockAdjustDelegate != null && helper.m_OnClockAdjustDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                // The cookie passed here is the one Advise wrote into this helper,
                                // so only this subscription is disconnected.
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnTiming: same pattern, keyed on m_OnTimingDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnTimingEventHandler OnTiming
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // If the connection point came from Init on this call, this is the first
                    // Advise made on it.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnTimingDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnTimingDelegate != null && helper.m_OnTimingDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // When len is 2 or more, only this helper is unadvised and the
                                // connection point stays for the remaining ones.
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnTxCarrier: same pattern, keyed on m_OnTxCarrierDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnTxCarrierEventHandler OnTxCarrier
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnTxCarrierDelegate = value;
                    // From here on the helper counts toward len in every remove accessor, so it
                    // keeps the shared connection point alive.
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnTxCarrierDelegate != null && helper.m_OnTxCarrierDelegate.Equals((object)value) == true)
                            {
                                // The index i is valid for RemoveAt because the list has not
                                // changed since Count was read; each change happens under the same
                                // lock.
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnRxCarrier: same pattern, keyed on m_OnRxCarrierDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnRxCarrierEventHandler OnRxCarrier
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // Every event's add accessor advises on this one connection point, so helpers
                    // for different events are all registered on it.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnRxCarrierDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnRxCarrierDelegate != null && helper.m_OnRxCarrierDelegate.Equals((object)value) == true)
                            {
                                // Only the first matching helper goes; the loop stops right after.
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnNET: same pattern, keyed on m_OnNETDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnNETEventHandler OnNET
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // Out-parameter cookie as in the other events; a helper is never listed
                    // without a cookie from a successful Advise.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnNETDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnNETDelegate != null && helper.m_OnNETDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // A removal that empties the list ends the provider's connection;
                                // the next add of any event starts over through Init.
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnMode: same pattern, keyed on m_OnModeDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnModeEventHandler OnMode
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnModeDelegate = value;
                    // The list entry is what lets remove find this subscription again; helpers are
                    // never looked up any other way.
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnModeDelegate != null && helper.m_OnModeDelegate.Equals((object)value) == true)
                            {
                                // Removal order is list-first, then Unadvise, then possible
                                // release, matching every other event.
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnRxChar: same pattern, keyed on m_OnRxCharDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnRxCharEventHandler OnRxChar
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    // Helpers are passed to Advise as the event interface object that the
                    // connection point will call back.
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnRxCharDelegate = value;
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnRxCharDelegate != null && helper.m_OnRxCharDelegate.Equals((object)value) == true)
                            {
                                // A subscription's helper is unadvised exactly once, here, when
                                // its delegate is matched.
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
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
            }
        }
        /// <summary>
        /// OnError: same pattern, keyed on m_OnErrorDelegate.
        /// </summary>
        public event _DMMVARIEvents_OnErrorEventHandler OnError
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }

                    _DMMVARIEvents_SinkHelper helper = new _DMMVARIEvents_SinkHelper();
                    helper.m_dwCookie = 0;
                    m_ConnectionPoint.Advise((_DMMVARIEvents_SinkHelper)helper, out helper.m_dwCookie);
                    helper.m_OnErrorDelegate = value;
                    // Like every add accessor, this one leaves the list and connection point both
                    // non-null on return.
                    m_aEventSinkHelpers.Add((object)helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int len = m_aEventSinkHelpers.Count;
                        for (int i = 0; i < len; i++)
                        {
                            _DMMVARIEvents_SinkHelper helper = (_DMMVARIEvents_SinkHelper)m_aEventSinkHelpers[i];
                            if (helper.m_OnErrorDelegate != null && helper.m_OnErrorDelegate.Equals((object)value) == true)
                            {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (len <= 1)
                                {
                                    // After this release, m_ConnectionPoint is null again, so any
                                    // event's add runs Init before its next Advise.
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }

                }
            }
        }

        #endregion
        #region IDisposable Members

        /// <summary>
        /// Runs Cleanup, then calls GC.SuppressFinalize so the runtime does not also run a
        /// finalizer for this instance after an explicit Dispose.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }

        #endregion
    }
    //******
    //_DXMMVBtnEvents
    //****
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DXMMVBtnEvents_SinkHelper : _DXMMVBtnEvents
    {
        /// <summary>
        /// Delegate invoked by OnLButtonClick; null unless a subscriber set it. The class is hidden
        /// in the type library and has no class interface, so COM reaches it only through
        /// _DXMMVBtnEvents.
        /// </summary>
        public _DXMMVBtnEvents_OnLButtonClickEventHandler m_OnLButtonClickDelegate;
        /// <summary>
        /// Delegate invoked by OnRButtonClick, null unless set; a helper can carry either delegate,
        /// both or neither.
        /// </summary>
        public _DXMMVBtnEvents_OnRButtonClickEventHandler m_OnRButtonClickDelegate;
        /// <summary>
        /// Public so a provider can pass it as the out argument of IConnectionPoint.Advise, as the
        /// provider above does with its own helper, and later hand it to Unadvise. Starts at 0.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called through _DXMMVBtnEvents by the event source. It forwards to the stored delegate
        /// and does nothing when that delegate is null.
        /// </summary>
        public void OnLButtonClick()
        {
            if (m_OnLButtonClickDelegate != null)
                m_OnLButtonClickDelegate();
        }

        /// <summary>
        /// Same as OnLButtonClick for the right-click delegate; a helper set only for left clicks
        /// ignores this callback.
        /// </summary>
        public void OnRButtonClick()
        {
            if (m_OnRButtonClickDelegate != null)
                m_OnRButtonClickDelegate();
        }

        /// <summary>
        /// Internal, so only this assembly creates helpers. Each starts with cookie 0 and both
        /// delegates null, so both callbacks do nothing until a delegate is assigned.
        /// </summary>
        internal _DXMMVBtnEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnLButtonClickDelegate = null;
            m_OnRButtonClickDelegate = null;
        }

    }

    #endregion Event Classes

    
}
