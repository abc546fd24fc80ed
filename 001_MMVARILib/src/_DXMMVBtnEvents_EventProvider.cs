/*
 * Bridges .NET subscriptions for the left- and right-button click events to a COM connection
 * point. The constructor stores the source object as an IConnectionPointContainer, and the first
 * add_ call runs Init, which finds the connection point and creates the sink helper list. Each
 * add_ call advises a new sink helper that carries one delegate and records its cookie. Each
 * remove_ call unadvises the first helper holding an equal delegate and, when that helper was the
 * only one, releases the connection point so that a later add_ starts over. All add and remove
 * calls lock on this instance.
 */
namespace MMVARILib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    
    sealed internal partial class _DXMMVBtnEvents_EventProvider : _DXMMVBtnEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Source object set by the constructor; Init asks it for the connection point whenever
        /// m_ConnectionPoint is null.
        /// </summary>
        IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sink helpers currently advised, one per subscription; null before the first Init and
        /// again after the last helper is removed.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point the helpers are advised on; while it is null, the next add_ call runs
        /// Init.
        /// </summary>
        IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Finds the connection point for the interface id built from the 16 bytes below and starts
        /// an empty helper list. It is called only under the lock and only when the connection
        /// point is null, and it replaces any existing list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            System.Guid tmp_guid;
            byte[] bytes = new byte[16];
            bytes[0] = 208;
            bytes[1] = 36;
            bytes[2] = 98;
            bytes[3] = 99;
            bytes[4] = 22;
            bytes[5] = 47;
            bytes[6] = 230;
            bytes[7] = 79;
            bytes[8] = 178;
            bytes[9] = 201;
            bytes[10] = 239;
            bytes[11] = 6;
            bytes[12] = 215;
            bytes[13] = 112;
            bytes[14] = 202;
            bytes[15] = 44;
            tmp_guid = new System.Guid(bytes);
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp_guid, out pCP);
            {
                m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            }
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_OnLButtonClick(_DXMMVBtnEvents_OnLButtonClickEventHandler a)
        {
            _DXMMVBtnEvents_SinkHelper tmp_sinkHelper;
            int tmp_cookie;
            bool tmp_bGotLock = false;
            try
            {
                // Entering with a ref flag lets the finally block exit the lock only if it was
                // actually taken.
                System.Threading.Monitor.Enter(this, ref tmp_bGotLock);
                if ((m_ConnectionPoint == null))
                {
                    // Creates the connection point and list on first use, and again after the last
                    // subscription was removed.
                    Init();
                }
                tmp_sinkHelper = new _DXMMVBtnEvents_SinkHelper();
                tmp_cookie = 0;
                // Advise hands the helper to the COM source, which returns the cookie later needed
                // to Unadvise exactly this helper.
                m_ConnectionPoint.Advise(tmp_sinkHelper, out tmp_cookie);
                tmp_sinkHelper.m_dwCookie = tmp_cookie;
                // Only the left-click delegate field is set on this helper, and
                // remove_OnLButtonClick matches on that field.
                tmp_sinkHelper.m_OnLButtonClickDelegate = a;
                m_aEventSinkHelpers.Add(tmp_sinkHelper);
            }
            finally
            {
                if (tmp_bGotLock) System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one subscription, the first helper whose left-click delegate equals a; does
        /// nothing if the list is null or no helper matches.
        /// </summary>
        public void remove_OnLButtonClick(_DXMMVBtnEvents_OnLButtonClickEventHandler a)
        {
            int tmp_index;
            int tmp_cnt;
            _DXMMVBtnEvents_SinkHelper tmp_sinkHelper;
            bool tmp_bGotLock = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref tmp_bGotLock);
                if ((m_aEventSinkHelpers == null))
                {
                    return;
                }
                // The count is read once before the loop, and the loop breaks right after any
                // RemoveAt, so the list is never indexed after it shrinks.
                tmp_cnt = m_aEventSinkHelpers.Count;
                tmp_index = 0;
                if ((0 < tmp_cnt))
                {
                    do
                    {
                        tmp_sinkHelper = ((_DXMMVBtnEvents_SinkHelper)(m_aEventSinkHelpers[tmp_index]));
                        if (((null != tmp_sinkHelper.m_OnLButtonClickDelegate) 
                                    && tmp_sinkHelper.m_OnLButtonClickDelegate.Equals(a)))
                        {
                            m_aEventSinkHelpers.RemoveAt(tmp_index);
                            m_ConnectionPoint.Unadvise(tmp_sinkHelper.m_dwCookie);
                            // With two helpers tmp_cnt is 2, so after removing one the connection
                            // point stays open for the other; with one helper tmp_cnt is 1 and the
                            // code goes on to tear down.
                            if ((1 < tmp_cnt))
                            {
                                break;
                            }
                            // With the last subscription gone, the connection point is released
                            // and both fields are nulled, so the next add_ call runs Init again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                        tmp_index = (tmp_index + 1);
                    }
                    while ((tmp_index < tmp_cnt));
                }
            }
            finally
            {
                if (tmp_bGotLock) System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_OnLButtonClick, except that the new helper carries only the
        /// right-click delegate.
        /// </summary>
        public void add_OnRButtonClick(_DXMMVBtnEvents_OnRButtonClickEventHandler a)
        {
            _DXMMVBtnEvents_SinkHelper tmp_sinkHelper;
            int tmp_cookie;
            bool tmp_bGotLock = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref tmp_bGotLock);
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                tmp_sinkHelper = new _DXMMVBtnEvents_SinkHelper();
                tmp_cookie = 0;
                m_ConnectionPoint.Advise(tmp_sinkHelper, out tmp_cookie);
                tmp_sinkHelper.m_dwCookie = tmp_cookie;
                tmp_sinkHelper.m_OnRButtonClickDelegate = a;
                m_aEventSinkHelpers.Add(tmp_sinkHelper);
            }
            finally
            {
                if (tmp_bGotLock) System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as remove_OnLButtonClick, matching on the right-click delegate field instead.
        /// </summary>
        public void remove_OnRButtonClick(_DXMMVBtnEvents_OnRButtonClickEventHandler a)
        {
            int tmp_index;
            int tmp_cnt;
            _DXMMVBtnEvents_SinkHelper tmp_sinkHelper;
            bool tmp_bGotLock = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref tmp_bGotLock);
                if ((m_aEventSinkHelpers == null))
                {
                    return;
                }
                tmp_cnt = m_aEventSinkHelpers.Count;
                tmp_index = 0;
                if ((0 < tmp_cnt))
                {
                    do
                    {
                        tmp_sinkHelper = ((_DXMMVBtnEvents_SinkHelper)(m_aEventSinkHelpers[tmp_index]));
                        if (((null != tmp_sinkHelper.m_OnRButtonClickDelegate) 
                                    && tmp_sinkHelper.m_OnRButtonClickDelegate.Equals(a)))
                        {
                            m_aEventSinkHelpers.RemoveAt(tmp_index);
                            m_ConnectionPoint.Unadvise(tmp_sinkHelper.m_dwCookie);
                            if ((1 < tmp_cnt))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                        tmp_index = (tmp_index + 1);
                    }
                    while ((tmp_index < tmp_cnt));
                }
            }
            finally
            {
                if (tmp_bGotLock) System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The cast throws InvalidCastException if a does not implement IConnectionPointContainer;
        /// no connection point is looked up until the first add_ call.
        /// </summary>
        public _DXMMVBtnEvents_EventProvider(object a)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(a));
        }
        
        /// <summary>
        /// Runs Cleanup, then calls SuppressFinalize so that no finalizer runs for this instance.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            System.GC.SuppressFinalize(this);
        }
    }
}
