/*
 * Connects .NET delegates to the mouse events raised through a COM connection point on a container
 * object. The constructor keeps the container, and the first add_ call for any event runs Init,
 * which asks the container for one connection point by a fixed interface GUID and creates the
 * shared list of sink helpers. Each add_ call makes a new sink helper, advises it on that
 * connection point, stores the returned cookie and the one delegate on it, and appends it to the
 * list. Each remove_ call finds the first helper that holds an equal delegate for its event,
 * unadvises it by its cookie and drops it. When the last helper of any kind goes, the connection
 * point is released and both fields return to null, so a later add_ starts over through Init.
 * Every add_ and remove_ method locks on the instance itself, so they run one at a time.
 */
namespace MMVARILib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class _DXMMVViewEvents_EventProvider : _DXMMVViewEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and never replaced. Init asks it for the connection point,
        /// so it must stay usable for as long as any add_ call may need to run Init again.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscribed delegate, for all event kinds together, in the
        /// order they were added. It is null before the first add_ and again after the last helper
        /// is removed; Init creates it and the release step in the remove_ methods clears it,
        /// always together with m_ConnectionPoint.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no subscription is live. The add_ methods test this field to decide whether
        /// to run Init, while the remove_ methods test the helper list instead; both are set in
        /// Init and cleared in the same step, so the two tests agree.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from the add_ methods, inside the lock, and only while m_ConnectionPoint is
        /// null. It builds the interface GUID from a fixed 16-byte array, asks the container for
        /// that interface's connection point and starts an empty helper list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point1 = null;
            // The Guid(byte[]) constructor needs exactly 16 bytes; they name the outgoing
            // interface whose connection point is looked up next.
            Guid guid = new Guid(new byte[] { 15, 0x1d, 0xf8, 0xc5, 0x24, 0xbf, 0, 0x43, 0x92, 250, 0xdf, 0xb6, 0xde, 0x38, 0xc1, 1 });
            // If this lookup throws, the exception passes up through the calling add_ method,
            // whose finally block still releases the lock; both fields stay null, so the next add_
            // tries Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out point1);
            this.m_ConnectionPoint = point1;
            // Created only after the connection point was found, so the caller can call Advise and
            // then Add on the list without a null check.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes value to OnLMouseDown. Each call makes its own helper and its own Advise, so
        /// adding the same delegate twice gives two helpers with two cookies, and two
        /// remove_OnLMouseDown calls are needed to undo both.
        /// </summary>
        public void add_OnLMouseDown(_DXMMVViewEvents_OnLMouseDownEventHandler value)
        {
            // lockTaken tells the finally block whether Monitor.Enter really took the lock, so
            // Exit is called only when this thread holds it, even if an exception interrupts
            // Enter.
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                // Lazy start: the connection point is looked up on the first subscription of any
                // kind, and again after a remove_ call has released it.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A fresh helper for every subscription; it goes to Advise as the sink object that
                // the COM side calls back on.
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise returns a cookie that names this one connection; the same number must
                // later be passed to Unadvise to end exactly this subscription.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only this delegate field is set on the helper, and the remove_OnLMouseDown scan
                // finds the helper by this field alone.
                helper.m_OnLMouseDownDelegate = value;
                // Appended only after Advise returned, so if Advise throws the helper is never
                // listed and no cookie is kept for it.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Runs on every exit path, including a throw from Init, Advise or Add, so the
                // instance lock is never left held.
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Undoes one add_OnLMouseDown for a delegate equal to value. It scans the shared list from
        /// index 0 and removes only the first helper whose OnLMouseDown delegate equals value; a
        /// value that matches nothing, null included, leaves the list and the connection point
        /// unchanged.
        /// </summary>
        public void remove_OnLMouseDown(_DXMMVViewEvents_OnLMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                // Null when nothing is subscribed, so a remove_ call before any add_ or after the
                // last removal returns without doing anything.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is read before any removal, so it still includes the helper about to
                    // be removed; the test count <= 1 below therefore means that helper was the
                    // only one left in the list.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // The null test passes over helpers whose OnLMouseDown delegate is not
                            // set, such as those made by the other add_ methods. Delegate equality
                            // compares target and method, so a new delegate built from the same
                            // instance method matches the one stored earlier.
                            if ((helper.m_OnLMouseDownDelegate != null) && helper.m_OnLMouseDownDelegate.Equals(value))
                            {
                                // Taken out of the list before Unadvise, and the loop breaks right
                                // after, so the shifted indices of later helpers are never read.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: with helpers for OnLMouseDown and OnRMouseUp listed,
                                // removing the OnLMouseDown one sees count 2 and keeps the
                                // connection point; removing the OnRMouseUp one afterwards sees
                                // count 1, releases the connection point and clears both fields.
                                if (count <= 1)
                                {
                                    // Drops this wrapper's reference to the COM connection point;
                                    // the field is then set to null so nothing uses it again and
                                    // the next add_ runs Init.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            // Example: with count 3 and the match at index 2, indices 0 and 1 fail
                            // the test and index 2 is removed; with no match, index reaches 3 and
                            // the loop ends with nothing changed.
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnLMouseUp in its own helper. All event kinds share one connection
        /// point, so only the first add_ of any kind runs Init and later ones reuse what it found.
        /// </summary>
        public void add_OnLMouseUp(_DXMMVViewEvents_OnLMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // Each Advise adds one more live connection on the same connection point, so the
                // number of cookies in use equals the number of listed helpers.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnLMouseUpDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first helper whose OnLMouseUp delegate equals value and ends its connection
        /// by cookie. The list is shared, so count here counts helpers of every event kind, and the
        /// connection point is released only when the removed helper was the last of any kind.
        /// </summary>
        public void remove_OnLMouseUp(_DXMMVViewEvents_OnLMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // A helper is matched by its OnLMouseUp delegate only; the same
                            // delegate subscribed to another event lives in a separate helper, in
                            // another field, and is not touched here.
                            if ((helper.m_OnLMouseUpDelegate != null) && helper.m_OnLMouseUpDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Ends only the connection made for this helper; other helpers
                                // keep their own cookies and stay connected.
                                if (count <= 1)
                                {
                                    // count <= 1 holds only when the list had just this helper, so
                                    // no listener on another event is left on a released
                                    // connection point.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnLMouseMove through its own helper and cookie. The list keeps
        /// insertion order, which is the order every remove_ method scans in.
        /// </summary>
        public void add_OnLMouseMove(_DXMMVViewEvents_OnLMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    // Runs inside the lock, so two threads subscribing at once never both run Init
                    // or interleave their Add calls on the ArrayList.
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // The helper is advised before it is listed, so every helper in the list already
                // has a valid cookie when a remove_ method reads it.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnLMouseMoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes one OnLMouseMove subscription equal to value. When two helpers hold equal
        /// delegates, the earlier-added one goes first, because the scan starts at index 0 and
        /// stops at the first match.
        /// </summary>
        public void remove_OnLMouseMove(_DXMMVViewEvents_OnLMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Only helpers whose OnLMouseMove delegate is set can match; helpers
                            // for other events are read but never changed by this scan.
                            if ((helper.m_OnLMouseMoveDelegate != null) && helper.m_OnLMouseMoveDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise takes the cookie stored by add_OnLMouseMove, telling
                                // the connection point to stop calling back on that helper.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    // With both fields null again, the next add_ of any event
                                    // looks the connection point up anew through the container
                                    // kept by the constructor.
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnRMouseDown. After Init both the list and the connection point are
        /// non-null, so the Advise and Add below do not meet a null field while the lock is held.
        /// </summary>
        public void add_OnRMouseDown(_DXMMVViewEvents_OnRMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // pdwCookie is overwritten by Advise; the helper keeps the returned value for the
                // later Unadvise.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnRMouseDownDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnRMouseDown helper whose delegate equals value; a helper holding
        /// another event's delegate is only read during the scan.
        /// </summary>
        public void remove_OnRMouseDown(_DXMMVViewEvents_OnRMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Equals on a multicast delegate compares the whole invocation list,
                            // so a combined delegate only matches an equal combination, not one of
                            // its parts.
                            if ((helper.m_OnRMouseDownDelegate != null) && helper.m_OnRMouseDownDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: with helpers for OnRMouseDown, OnLMouseUp and
                                // OnWindowsMouseMove, count is 3, so removing the OnRMouseDown one
                                // keeps the connection point and leaves two helpers.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnRMouseMove. Helpers for every event go through this one connection
        /// point, so the single cookie on each helper is enough to undo exactly that subscription.
        /// </summary>
        public void add_OnRMouseMove(_DXMMVViewEvents_OnRMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // If Advise throws, the connection point found by Init stays set and the list
                // stays as it was, so the next add_ skips Init and reuses it.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnRMouseMoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes one OnRMouseMove subscription. Each call ends at most one connection, so a
        /// delegate added three times needs three calls before all its helpers are gone.
        /// </summary>
        public void remove_OnRMouseMove(_DXMMVViewEvents_OnRMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Matched only in the OnRMouseMove field; a matching delegate stored
                            // for OnRMouseUp or another event is left in place.
                            if ((helper.m_OnRMouseMoveDelegate != null) && helper.m_OnRMouseMoveDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Released only when the list had exactly one helper before
                                    // this removal; with more, the remaining helpers keep using
                                    // the same connection point.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnRMouseUp, adding one helper and one connection regardless of how
        /// many helpers other events already have.
        /// </summary>
        public void add_OnRMouseUp(_DXMMVViewEvents_OnRMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // The cookie is only meaningful to this connection point; after a release and a
                // fresh Init, only helpers advised afterwards hold cookies for the new one.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnRMouseUpDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnRMouseUp helper equal to value; the lock keeps an add_ on another
        /// thread from changing the list while it is scanned by index.
        /// </summary>
        public void remove_OnRMouseUp(_DXMMVViewEvents_OnRMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Stops at the first equal delegate, so one call removes one helper
                            // even when several hold equal OnRMouseUp delegates.
                            if ((helper.m_OnRMouseUpDelegate != null) && helper.m_OnRMouseUpDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Both fields are cleared together so the add_ test on the
                                    // connection point and the remove_ test on the list keep
                                    // agreeing.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsLMouseDown. The helper gets only this delegate and its
        /// cookie and is then listed with the helpers of every other event.
        /// </summary>
        public void add_OnWindowsLMouseDown(_DXMMVViewEvents_OnWindowsLMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise runs before the delegate is stored on the helper; the helper is only
                // listed once both the cookie and the delegate are set.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnWindowsLMouseDownDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes one OnWindowsLMouseDown subscription equal to value and ends its connection;
        /// nothing happens when the list is null or holds no match.
        /// </summary>
        public void remove_OnWindowsLMouseDown(_DXMMVViewEvents_OnWindowsLMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Helpers made by the other add_ methods do not have this field set
                            // and fail the null test, so they are never removed here.
                            if ((helper.m_OnWindowsLMouseDownDelegate != null) && helper.m_OnWindowsLMouseDownDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Example: a single OnWindowsLMouseDown helper gives count 1,
                                    // so removing it releases the connection point and sets both
                                    // fields to null.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsLMouseUp. Calling it while the connection point is null, at
        /// start or after a full release, first runs Init.
        /// </summary>
        public void add_OnWindowsLMouseUp(_DXMMVViewEvents_OnWindowsLMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Stored after the cookie; the helper only carries what the matching remove_
                // method needs, this delegate to find it and the cookie to unadvise it.
                helper.m_OnWindowsLMouseUpDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnWindowsLMouseUp helper equal to value. count counts helpers of every
        /// event kind, not just this one.
        /// </summary>
        public void remove_OnWindowsLMouseUp(_DXMMVViewEvents_OnWindowsLMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnWindowsLMouseUpDelegate != null) && helper.m_OnWindowsLMouseUpDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Runs while the lock is held, so no add_ can advise a new helper
                                // on this connection point between the removal and a possible
                                // release below.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Released only when no helper of any kind remains, since the
                                    // list counted every event kind before this removal.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsRMouseUp with its own helper and cookie, on the shared
        /// connection point.
        /// </summary>
        public void add_OnWindowsRMouseUp(_DXMMVViewEvents_OnWindowsRMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // Each subscription gets its own cookie, even for an equal delegate already
                // listed.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnWindowsRMouseUpDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnWindowsRMouseUp helper equal to value; remaining helpers keep their
        /// order after RemoveAt shifts them down.
        /// </summary>
        public void remove_OnWindowsRMouseUp(_DXMMVViewEvents_OnWindowsRMouseUpEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Helpers whose OnWindowsRMouseUp delegate is not set are skipped, so
                            // a value equal to a delegate stored for another event does not match
                            // here.
                            if ((helper.m_OnWindowsRMouseUpDelegate != null) && helper.m_OnWindowsRMouseUpDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Taken only when this removal emptied the list; both fields
                                    // go back to null so a later add_ rebuilds them through Init.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsRMouseDown. Lookup, advise and listing all happen under one
        /// lock, so another thread never sees a helper listed without its cookie.
        /// </summary>
        public void add_OnWindowsRMouseDown(_DXMMVViewEvents_OnWindowsRMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // The returned cookie is stored on the helper before it is listed, so any remove_
                // that finds it can unadvise it.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnWindowsRMouseDownDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnWindowsRMouseDown helper whose delegate equals value; at most one
        /// helper and one connection end per call.
        /// </summary>
        public void remove_OnWindowsRMouseDown(_DXMMVViewEvents_OnWindowsRMouseDownEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Only helpers with this delegate set can match; the list is read by
                            // index, which is stable while the lock is held.
                            if ((helper.m_OnWindowsRMouseDownDelegate != null) && helper.m_OnWindowsRMouseDownDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Example: with an OnWindowsRMouseDown helper and an
                                    // OnLMouseDown helper, count is 2, so removing the first keeps
                                    // the connection point for the second.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsMouseMove. The helper is advised before it is listed, so
        /// every listed helper holds a live cookie.
        /// </summary>
        public void add_OnWindowsMouseMove(_DXMMVViewEvents_OnWindowsMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise is called on the connection point found by Init, which may have been
                // looked up by an add_ for a different event.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnWindowsMouseMoveDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnWindowsMouseMove helper equal to value. A remove_ call for a
        /// delegate that was never added scans the whole list and changes nothing.
        /// </summary>
        public void remove_OnWindowsMouseMove(_DXMMVViewEvents_OnWindowsMouseMoveEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Matched only in the OnWindowsMouseMove field; helpers of other
                            // events are left untouched even when they hold an equal delegate.
                            if ((helper.m_OnWindowsMouseMoveDelegate != null) && helper.m_OnWindowsMouseMoveDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // count still includes the removed helper, so this runs
                                    // exactly when the list had one helper and is now empty.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Subscribes value to OnWindowsLMouseDblClk, the last of the event kinds served by this
        /// class; like the others it adds one helper and one connection.
        /// </summary>
        public void add_OnWindowsLMouseDblClk(_DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DXMMVViewEvents_SinkHelper helper = new _DXMMVViewEvents_SinkHelper();
                int pdwCookie = 0;
                // If Init found the connection point earlier for another event, this call reuses
                // it without another lookup.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnWindowsLMouseDblClkDelegate = value;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first OnWindowsLMouseDblClk helper equal to value and unadvises it by its
        /// cookie; nothing happens when no helper matches.
        /// </summary>
        public void remove_OnWindowsLMouseDblClk(_DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler value)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DXMMVViewEvents_SinkHelper helper = (_DXMMVViewEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // The null test guards the Equals call, so helpers without this
                            // delegate never throw here and are passed over.
                            if ((helper.m_OnWindowsLMouseDblClkDelegate != null) && helper.m_OnWindowsLMouseDblClkDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // After this release, helpers can only be added again through
                                    // Init, which looks the connection point up anew through the
                                    // stored container.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

    /// <summary>
    /// Only stores the container; no COM call happens until the first add_ method runs Init. The
    /// cast throws InvalidCastException when container does not support IConnectionPointContainer.
    /// </summary>
    public _DXMMVViewEvents_EventProvider(object container)
    {
      this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
    }

        /// <summary>
        /// Calls Cleanup, then GC.SuppressFinalize so the runtime skips finalization of this
        /// object.
        /// </summary>
        public void Dispose()
        {
            // If Cleanup throws, SuppressFinalize is not reached.
            this.Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
