/*
 * Bridges COM connection-point events to .NET delegates for two event interfaces. The sink helpers
 * implement the event interfaces. Each callback checks one delegate field and calls it if it is
 * set. The provider runs the subscription path for the mouse-event interface. The first handler
 * added looks up a connection point on the wrapped container. Each handler added creates its own
 * sink, advises it, and records the sink with its cookie. Removing a handler unadvises the first
 * sink whose matching field equals that handler. When that sink was the only one recorded, the
 * connection point is released and the shared state is reset. All access to the connection point
 * and the sink list happens under a lock on the provider instance.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Threading;

namespace MMVARILib
{	
	/// <summary>
	/// COM calls this object through the mouse-event interface. Each instance has at most one
	/// delegate field set, by the provider's add accessor, so every callback whose field is null
	/// returns without doing anything.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _DXMMVLvlEvents_SinkHelper : _DXMMVLvlEvents
	{
		/// <summary>
		/// Only the field matching the event the sink was created for is ever assigned. The other
		/// five stay null for the sink's lifetime.
		/// </summary>
		public _DXMMVLvlEvents_OnLMouseDownEventHandler m_OnLMouseDownDelegate;
		public _DXMMVLvlEvents_OnLMouseUpEventHandler m_OnLMouseUpDelegate;
		public _DXMMVLvlEvents_OnLMouseMoveEventHandler m_OnLMouseMoveDelegate;
		public _DXMMVLvlEvents_OnRMouseDownEventHandler m_OnRMouseDownDelegate;
		public _DXMMVLvlEvents_OnRMouseUpEventHandler m_OnRMouseUpDelegate;
		public _DXMMVLvlEvents_OnRMouseMoveEventHandler m_OnRMouseMoveDelegate;

		/// <summary>
		/// Cookie returned by IConnectionPoint.Advise for this sink. The provider passes it to
		/// Unadvise when the handler is removed.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// The short argument is forwarded unchanged. If no handler is set, the callback is a
		/// no-op. The other five mouse callbacks below follow the same pattern.
		/// </summary>
		public void OnLMouseDown(short x)
		{
			if (m_OnLMouseDownDelegate != null)
			{
				m_OnLMouseDownDelegate(x);
				return;
			}
		}

		public void OnLMouseUp(short x)
		{
			if (m_OnLMouseUpDelegate != null)
			{
				m_OnLMouseUpDelegate(x);
				return;
			}
		}

		public void OnLMouseMove(short x)
		{
			if (m_OnLMouseMoveDelegate != null)
			{
				m_OnLMouseMoveDelegate(x);
				return;
			}
		}

		public void OnRMouseDown(short x)
		{
			if (m_OnRMouseDownDelegate != null)
			{
				m_OnRMouseDownDelegate(x);
				return;
			}
		}

		public void OnRMouseUp(short x)
		{
			if (m_OnRMouseUpDelegate != null)
			{
				m_OnRMouseUpDelegate(x);
				return;
			}
		}

		public void OnRMouseMove(short x)
		{
			if (m_OnRMouseMoveDelegate != null)
			{
				m_OnRMouseMoveDelegate(x);
				return;
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly, here the provider, creates sinks. The cookie
		/// and all delegates start cleared until Advise returns and a handler is attached.
		/// </summary>
		internal _DXMMVLvlEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnLMouseDownDelegate = null;
			m_OnLMouseUpDelegate = null;
			m_OnLMouseMoveDelegate = null;
			m_OnRMouseDownDelegate = null;
			m_OnRMouseUpDelegate = null;
			m_OnRMouseMoveDelegate = null;
			return;
		}
    }

    /// <summary>
    /// Exposes the six mouse events as ordinary .NET events over a COM object. Nothing is connected
    /// until the first add, and the container must be supplied through the constructor before that.
    /// </summary>
    sealed internal class _DXMMVLvlEvents_EventProvider : _DXMMVLvlEvents_Event, IDisposable
    {
    	/// <summary>
    	/// Set once by the constructor. Init uses it to locate the event connection point.
    	/// </summary>
    	private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    	/// <summary>
    	/// One sink per added handler, in add order. It is null before the first add and again
    	/// after the last recorded sink is removed.
    	/// </summary>
    	private ArrayList m_aEventSinkHelpers;
    	/// <summary>
    	/// Null means not connected. Every add checks this field and calls Init when it is null.
    	/// </summary>
    	private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Builds the interface id from the 16 bytes below, asks the container for its connection
		/// point, and starts a fresh, empty sink list. This runs again after a full teardown, so
		/// any sinks recorded earlier are discarded.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid iid;
			byte[] iidBytes = new byte[16];
			iidBytes[0] = 102;
			iidBytes[1] = 249;
			iidBytes[2] = 86;
			iidBytes[3] = 80;
			iidBytes[4] = 205;
			iidBytes[5] = 203;
			iidBytes[6] = 150;
			iidBytes[7] = 77;
			iidBytes[8] = 177;
			iidBytes[9] = 239;
			iidBytes[10] = 123;
			iidBytes[11] = 216;
			iidBytes[12] = 95;
			iidBytes[13] = 250;
			iidBytes[14] = 228;
			iidBytes[15] = 91;
			iid = new Guid(iidBytes);
			// If the container throws here, m_ConnectionPoint stays null, and the next add tries
			// Init again.
			this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
			this.m_ConnectionPoint = connectionPoint;
			this.m_aEventSinkHelpers = new ArrayList();
			return;
		}

		/// <summary>
		/// Every add and remove accessor for the six events follows this shape. Only the delegate
		/// field each one reads or writes differs.
		/// </summary>
		public event _DXMMVLvlEvents_OnLMouseDownEventHandler OnLMouseDown
		{
			add
			{
                // Locking on the provider serializes adds and removes, so Init, the list and the
                // connection point are never changed by two threads at once.
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					// A new sink per handler means adding the same handler twice gives two advised
					// sinks, and it is invoked twice per event.
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					// Advise runs before the delegate is stored. A callback that arrives in
					// between finds a null field and is dropped.
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnLMouseDownDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					// A null list means nothing is connected, so removing a handler that was never
					// added, or removing after teardown, does nothing.
					if (this.m_aEventSinkHelpers != null)
					{
						// count is the size before removal. The loop breaks right after RemoveAt,
						// so the shifted indices are never read.
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								// Delegate equality matches the same target and method. For
								// example, removing a handler added twice removes only the first
								// of its two sinks.
								if (sinkHelper.m_OnLMouseDownDelegate != null && ((Delegate)sinkHelper.m_OnLMouseDownDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									// A count of 1 means the list is now empty. The connection
									// point is released, and both fields are nulled so the next
									// add reconnects through Init. Sinks registered for other
									// mouse events also count toward this total.
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
		}

		/// <summary>
		/// Same subscribe and unsubscribe logic as OnLMouseDown, keyed on m_OnLMouseUpDelegate.
		/// </summary>
		public event _DXMMVLvlEvents_OnLMouseUpEventHandler OnLMouseUp
		{
			add
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnLMouseUpDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_aEventSinkHelpers != null)
					{
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								if (sinkHelper.m_OnLMouseUpDelegate != null && ((Delegate)sinkHelper.m_OnLMouseUpDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}

			}
		}

		/// <summary>
		/// Same logic as OnLMouseDown, keyed on m_OnLMouseMoveDelegate.
		/// </summary>
		public event _DXMMVLvlEvents_OnLMouseMoveEventHandler OnLMouseMove
		{
			add
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnLMouseMoveDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_aEventSinkHelpers != null)
					{
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								if (sinkHelper.m_OnLMouseMoveDelegate != null && ((Delegate)sinkHelper.m_OnLMouseMoveDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}

			}
		}

		/// <summary>
		/// Same logic as OnLMouseDown, keyed on m_OnRMouseDownDelegate.
		/// </summary>
		public event _DXMMVLvlEvents_OnRMouseDownEventHandler OnRMouseDown
		{
			add
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnRMouseDownDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_aEventSinkHelpers != null)
					{
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								if (sinkHelper.m_OnRMouseDownDelegate != null && ((Delegate)sinkHelper.m_OnRMouseDownDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}

			}
		}

		/// <summary>
		/// Same logic as OnLMouseDown, keyed on m_OnRMouseUpDelegate.
		/// </summary>
		public event _DXMMVLvlEvents_OnRMouseUpEventHandler OnRMouseUp
		{
			add
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnRMouseUpDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_aEventSinkHelpers != null)
					{
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								if (sinkHelper.m_OnRMouseUpDelegate != null && ((Delegate)sinkHelper.m_OnRMouseUpDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;	
				}
				finally
				{
                    Monitor.Exit((object)this);
				}

			}
		}

		/// <summary>
		/// Same logic as OnLMouseDown, keyed on m_OnRMouseMoveDelegate.
		/// </summary>
		public event _DXMMVLvlEvents_OnRMouseMoveEventHandler OnRMouseMove
		{
			add
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_ConnectionPoint == null)
					{
						this.Init();
					}
					_DXMMVLvlEvents_SinkHelper sinkHelper = new _DXMMVLvlEvents_SinkHelper();
					int cookie = 0;
					this.m_ConnectionPoint.Advise((object)sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_OnRMouseMoveDelegate = value;
					this.m_aEventSinkHelpers.Add((object)sinkHelper);
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
			remove
			{
                Monitor.Enter((object)this);
				try
				{
					if (this.m_aEventSinkHelpers != null)
					{
						int count = this.m_aEventSinkHelpers.Count;
						int i = 0;
						if (0 < count)
						{
							do
							{
								_DXMMVLvlEvents_SinkHelper sinkHelper = (_DXMMVLvlEvents_SinkHelper)this.m_aEventSinkHelpers[i];
								if (sinkHelper.m_OnRMouseMoveDelegate != null && ((Delegate)sinkHelper.m_OnRMouseMoveDelegate).Equals((object)(value)))
								{
									this.m_aEventSinkHelpers.RemoveAt(i);
									this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
									if (count <= 1)
									{
										Marshal.ReleaseComObject((object)this.m_ConnectionPoint);
										this.m_ConnectionPoint = null;
										this.m_aEventSinkHelpers = null;
										break;
									}
									break;
								}
								i++;
							}
							while (i < count);
						}
					}
					return;
				}
				finally
				{
                    Monitor.Exit((object)this);
				}
			}
		}

		/// <summary>
		/// The cast throws InvalidCastException if the object does not expose
		/// IConnectionPointContainer. No connection is made until a handler is added.
		/// </summary>
		public _DXMMVLvlEvents_EventProvider(object container)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
			return;
		}

		/// <summary>
		/// Looks up the non-public instance method named Finalize by reflection and invokes it. It
		/// then suppresses finalization so the runtime does not run the finalizer again. If the
		/// lookup returned null, the Invoke call would throw NullReferenceException.
		/// </summary>
		public void Dispose()
		{
			MethodInfo finalizer = this.GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic);
			finalizer.Invoke(this, null);
			GC.SuppressFinalize((object)this);
			return;
		}
    }

	/// <summary>
	/// Sink for the second event interface. It works the same way: COM calls each method, and it
	/// forwards the call only when the matching delegate field is set.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _DMMVARIEvents_SinkHelper : _DMMVARIEvents
	{
		/// <summary>
		/// One field per callback of the second interface. Whoever creates and advises the sink
		/// decides which of these fields are assigned.
		/// </summary>
		public _DMMVARIEvents_OnDrawWaveEventHandler m_OnDrawWaveDelegate;
		public _DMMVARIEvents_OnDrawFFTEventHandler m_OnDrawFFTDelegate;
		public _DMMVARIEvents_OnGetTxCharEventHandler m_OnGetTxCharDelegate;
		public _DMMVARIEvents_OnPTTEventHandler m_OnPTTDelegate;
		public _DMMVARIEvents_OnTxStateEventHandler m_OnTxStateDelegate;
		public _DMMVARIEvents_OnPlayBackEventHandler m_OnPlayBackDelegate;
		public _DMMVARIEvents_OnSpeedEventHandler m_OnSpeedDelegate;
		public _DMMVARIEvents_OnClockAdjustEventHandler m_OnClockAdjustDelegate;
		public _DMMVARIEvents_OnTimingEventHandler m_OnTimingDelegate;
		public _DMMVARIEvents_OnTxCarrierEventHandler m_OnTxCarrierDelegate;
		public _DMMVARIEvents_OnRxCarrierEventHandler m_OnRxCarrierDelegate;
		public _DMMVARIEvents_OnNETEventHandler m_OnNETDelegate;
		public _DMMVARIEvents_OnModeEventHandler m_OnModeDelegate;
		public _DMMVARIEvents_OnRxCharEventHandler m_OnRxCharDelegate;
		public _DMMVARIEvents_OnErrorEventHandler m_OnErrorDelegate;

		/// <summary>
		/// Holds the Advise cookie so the same registration can later be passed to Unadvise.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// pWFx and pWFy are passed by reference, so values the handler writes go back to the COM
		/// caller. With no handler set, they keep the caller's values.
		/// </summary>
		public void OnDrawWave(short X, ref int pWFx, ref int pWFy)
		{
			if (m_OnDrawWaveDelegate != null)
			{
				m_OnDrawWaveDelegate(X, ref pWFx, ref pWFy);
				return;
			}
		}

		public void OnDrawFFT(short X, ref int pFFTy)
		{
			if (m_OnDrawFFTDelegate != null)
			{
				m_OnDrawFFTDelegate(X, ref pFFTy);
				return;
			}
		}

		/// <summary>
		/// The handler can write a character into pChar for the caller to read back. If no handler
		/// is set, pChar is left as the caller passed it.
		/// </summary>
		public void OnGetTxChar(ref short pChar)
		{
			if (m_OnGetTxCharDelegate != null)
			{
				m_OnGetTxCharDelegate(ref pChar);
				return;
			}
		}

		public void OnPTT(short SetTx)
		{
			if (m_OnPTTDelegate != null)
			{
				m_OnPTTDelegate(SetTx);
				return;
			}
		}

		public void OnTxState(short OnOff)
		{
			if (m_OnTxStateDelegate != null)
			{
				m_OnTxStateDelegate(OnOff);
				return;
			}
		}

		public void OnPlayBack(short OnOff)
		{
			if (m_OnPlayBackDelegate != null)
			{
				m_OnPlayBackDelegate(OnOff);
				return;
			}
		}

		public void OnSpeed(short OnOff, double Offset)
		{
			if (m_OnSpeedDelegate != null)
			{
				m_OnSpeedDelegate(OnOff, Offset);
				return;
			}
		}

		/// <summary>
		/// Offset is passed by reference, so the handler can change the value the caller continues
		/// with.
		/// </summary>
		public void OnClockAdjust(ref int Offset)
		{
			if (m_OnClockAdjustDelegate != null)
			{
				m_OnClockAdjustDelegate(ref Offset);
				return;
			}
		}

		public void OnTiming(short Ch, int x, short y)
		{
			if (m_OnTimingDelegate != null)
			{
				m_OnTimingDelegate(Ch, x, y);
				return;
			}
		}

		public void OnTxCarrier(short OnOff)
		{
			if (m_OnTxCarrierDelegate != null)
			{
				m_OnTxCarrierDelegate(OnOff);
				return;
			}
		}

		public void OnRxCarrier(short Status, short Power)
		{
			if (m_OnRxCarrierDelegate != null)
			{
				m_OnRxCarrierDelegate(Status, Power);
				return;
			}
		}

		public void OnNET(short OnOff)
		{
			if (m_OnNETDelegate != null)
			{
				m_OnNETDelegate(OnOff);
				return;
			}
		}

		/// <summary>
		/// Mode is passed through as received, which can include null. Acq and IsMPSK are forwarded
		/// as raw shorts.
		/// </summary>
		public void OnMode(short Acq, short IsMPSK, string Mode)
		{
			if (m_OnModeDelegate != null)
			{
				m_OnModeDelegate(Acq, IsMPSK, Mode);
				return;
			}
		}

		public void OnRxChar(short Acq, string c, short RevFlag)
		{
			if (m_OnRxCharDelegate != null)
			{
				m_OnRxCharDelegate(Acq, c, RevFlag);
				return;
			}
		}

		public void OnError(short ErrCode)
		{
			if (m_OnErrorDelegate != null)
			{
				m_OnErrorDelegate(ErrCode);
				return;
			}
		}

		/// <summary>
		/// Starts with no cookie and all fifteen delegates null, so every callback is a no-op until
		/// a field is assigned.
		/// </summary>
		internal _DMMVARIEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OnDrawWaveDelegate = null;
			this.m_OnDrawFFTDelegate = null;
			this.m_OnGetTxCharDelegate = null;
			this.m_OnPTTDelegate = null;
			this.m_OnTxStateDelegate = null;
			this.m_OnPlayBackDelegate = null;
			this.m_OnSpeedDelegate = null;
			this.m_OnClockAdjustDelegate = null;
			this.m_OnTimingDelegate = null;
			this.m_OnTxCarrierDelegate = null;
			this.m_OnRxCarrierDelegate = null;
			this.m_OnNETDelegate = null;
			this.m_OnModeDelegate = null;
			this.m_OnRxCharDelegate = null;
			this.m_OnErrorDelegate = null;
			return;
		}
    }
}
