/*
 * Hosts a COM ActiveX control inside Windows Forms through AxHost and passes its properties,
 * methods and mouse events through to .NET code. AxXMMVLvl keeps the COM interface in ocx, which
 * AttachInterfaces fills in. Each property and method checks ocx for null before forwarding to it,
 * and color values are converted between System.Drawing.Color and OLE colors on the way through.
 * For events, CreateSink connects an AxXMMVLvlEventMulticaster to the COM object's event
 * interface. When COM calls one of the multicaster's methods, it wraps the short level in an
 * event-args object and calls the matching RaiseOn method on the control. That method invokes the
 * delegate chain that the event's add and remove accessors maintain.
 */
namespace AxMMVARILib
{

	[System.ComponentModel.DesignTimeVisibleAttribute(true)]
	[System.Windows.Forms.AxHost.ClsidAttribute("{438ef93a-939d-4b6b-93a7-df09049b8514}")]
	[System.ComponentModel.DefaultEvent("OnLMouseDown")]
	public class AxXMMVLvl : AxHost
	{
		/// <summary>
		/// COM interface of the hosted object. It stays null until AttachInterfaces succeeds, and
		/// every property and method below throws InvalidActiveXStateException while it is null.
		/// </summary>
		private MMVARILib._DXMMVLvl ocx;
		/// <summary>
		/// Sink object handed to COM in CreateSink. It keeps a reference back to this control so it
		/// can raise events on it.
		/// </summary>
		private AxXMMVLvlEventMulticaster eventMulticaster;
		/// <summary>
		/// Connection that CreateSink returns and DetachSink disconnects. If CreateSink failed,
		/// this stays null, and the NullReferenceException from Disconnect is swallowed by
		/// DetachSink's catch.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		/// <summary>
		/// Each of these six fields holds the delegate chain for one event. A field is null while
		/// its event has no subscribers, and the RaiseOn methods test for that before invoking.
		/// </summary>
		private _DXMMVLvlEvents_OnLMouseDownEventHandler onLMouseDownHandler;
		private _DXMMVLvlEvents_OnLMouseUpEventHandler onLMouseUpHandler;
		private _DXMMVLvlEvents_OnLMouseMoveEventHandler onLMouseMoveHandler;
		private _DXMMVLvlEvents_OnRMouseDownEventHandler onRMouseDownHandler;
		private _DXMMVLvlEvents_OnRMouseUpEventHandler onRMouseUpHandler;
		private _DXMMVLvlEvents_OnRMouseMoveEventHandler onRMouseMoveHandler;

		/// <summary>
		/// The CLSID string passed to AxHost matches the ClsidAttribute on the class, and AxHost
		/// uses it to create the COM object.
		/// </summary>
		public AxXMMVLvl() : base("438ef93a-939d-4b6b-93a7-df09049b8514")
		{
        }
		/// <summary>
		/// Delegate.Combine and Delegate.Remove return a new chain rather than changing the old
		/// one. Removing the last handler sets the field back to null, and removing a handler that
		/// was never added leaves the chain unchanged. The other five events follow the same
		/// pattern.
		/// </summary>
		public event _DXMMVLvlEvents_OnLMouseDownEventHandler OnLMouseDown
		{
			add
			{
				this.onLMouseDownHandler = (_DXMMVLvlEvents_OnLMouseDownEventHandler)System.Delegate.Combine(this.onLMouseDownHandler, value);
			}
			remove
			{
				this.onLMouseDownHandler = (_DXMMVLvlEvents_OnLMouseDownEventHandler)System.Delegate.Remove(this.onLMouseDownHandler, value);
			}
		}
		public event _DXMMVLvlEvents_OnLMouseUpEventHandler OnLMouseUp
		{
			add
			{
				this.onLMouseUpHandler = (_DXMMVLvlEvents_OnLMouseUpEventHandler)System.Delegate.Combine(this.onLMouseUpHandler, value);
			}
			remove
			{
				this.onLMouseUpHandler = (_DXMMVLvlEvents_OnLMouseUpEventHandler)System.Delegate.Remove(this.onLMouseUpHandler, value);
			}
		}
		public event _DXMMVLvlEvents_OnLMouseMoveEventHandler OnLMouseMove
		{
			add
			{
				this.onLMouseMoveHandler = (_DXMMVLvlEvents_OnLMouseMoveEventHandler)System.Delegate.Combine(this.onLMouseMoveHandler, value);
			}
			remove
			{
				this.onLMouseMoveHandler = (_DXMMVLvlEvents_OnLMouseMoveEventHandler)System.Delegate.Remove(this.onLMouseMoveHandler, value);
			}
		}
		public event _DXMMVLvlEvents_OnRMouseDownEventHandler OnRMouseDown
		{
			add
			{
				this.onRMouseDownHandler = (_DXMMVLvlEvents_OnRMouseDownEventHandler)System.Delegate.Combine(this.onRMouseDownHandler, value);
			}
			remove
			{
				this.onRMouseDownHandler = (_DXMMVLvlEvents_OnRMouseDownEventHandler)System.Delegate.Remove(this.onRMouseDownHandler, value);
			}
		}
		public event _DXMMVLvlEvents_OnRMouseUpEventHandler OnRMouseUp
		{
			add
			{
				this.onRMouseUpHandler = (_DXMMVLvlEvents_OnRMouseUpEventHandler)System.Delegate.Combine(this.onRMouseUpHandler, value);
			}
			remove
			{
				this.onRMouseUpHandler = (_DXMMVLvlEvents_OnRMouseUpEventHandler)System.Delegate.Remove(this.onRMouseUpHandler, value);
			}
		}
		public event _DXMMVLvlEvents_OnRMouseMoveEventHandler OnRMouseMove
		{
			add
			{
				this.onRMouseMoveHandler = (_DXMMVLvlEvents_OnRMouseMoveEventHandler)System.Delegate.Combine(this.onRMouseMoveHandler, value);
			}
			remove
			{
				this.onRMouseMoveHandler = (_DXMMVLvlEvents_OnRMouseMoveEventHandler)System.Delegate.Remove(this.onRMouseMoveHandler, value);
			}
		}
		/// <summary>
		/// Reads and writes the COM object's Visible property. It is named CtlVisible so it does
		/// not collide with the host control's own Visible. Designer serialization is hidden, so
		/// the forms designer writes no code for it, which is also true of every other property
		/// here.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),System.Runtime.InteropServices.DispId(1)]
		public virtual bool CtlVisible
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return this.ocx.Visible;
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.Visible = value;
			}
		}

		/// <summary>
		/// COM stores the color as a UInt32 OLE color, and AxHost converts it both ways. For
		/// example, the OLE value 0x000000FF has red in its low byte and becomes Color red on get.
		/// Setting Color.Red sends 0x000000FF back to COM.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(5), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
		public virtual System.Drawing.Color OnColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OnColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.OnColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OnColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.OnColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Works the same way as OnColor, with DispId 6 and the COM OffColor property.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32"), System.Runtime.InteropServices.DispId(6)]
		public virtual System.Drawing.Color OffColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.OffColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.OffColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Works the same way as OnColor, forwarding to the COM LineColor property.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(7), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
		public virtual System.Drawing.Color LineColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.LineColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.LineColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Forwards to the COM object's BackColor. It is named CtlBackColor so it does not collide
		/// with the host control's own BackColor, which is a separate value.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32"), System.Runtime.InteropServices.DispId(8)]
		public virtual System.Drawing.Color CtlBackColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.BackColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.BackColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// The short value passes through unchanged in both directions, with no range check at this
		/// level.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(2)]
		public virtual short MaxLevel
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaxLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return this.ocx.MaxLevel;
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaxLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.MaxLevel = value;
			}
		}

		/// <summary>
		/// DispId -504 is the standard OLE stock property id for BorderStyle. The short value is
		/// forwarded as is.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(-504)]
		public virtual short BorderStyle
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return this.ocx.BorderStyle;
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BorderStyle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.BorderStyle = value;
			}
		}

		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(9), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
		public virtual System.Drawing.Color TxColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TxColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.TxColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TxColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.TxColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// DispId -515 is the standard OLE stock id for the window handle, which the control
		/// exposes here as a 32-bit int. Browsable(false) keeps it out of the property grid.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(false), System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32"), System.Runtime.InteropServices.DispId(-515)]
		public virtual int hWnd
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return this.ocx.hWnd;
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.hWnd = value;
			}
		}

		/// <summary>
		/// Works the same way as OnColor, forwarding to the COM OverColor property.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.DispId(3), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
		public virtual System.Drawing.Color OverColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.OverColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.OverColor = AxHost.GetOleColorFromColor(value);
			}
		}

		/// <summary>
		/// Works the same way as OnColor, forwarding to the COM UnlockColor property.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32"), System.Runtime.InteropServices.DispId(4)]
		public virtual System.Drawing.Color UnlockColor
		{
			get
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnlockColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
				return AxHost.GetColorFromOleColor(this.ocx.UnlockColor);
			}
			set
			{
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnlockColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.UnlockColor = AxHost.GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// Forwards to the COM object's Clear method. It throws InvalidActiveXStateException with
		/// MethodInvoke if the interface was never attached.
		/// </summary>
		public virtual void Clear()
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Clear", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			this.ocx.Clear();
		}


		/// <summary>
		/// Both arguments reach the COM Draw method unchanged, with no validation here. Any error
		/// the COM call raises goes straight to the caller.
		/// </summary>
		public virtual void Draw(int dwHandle, short nIndex)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Draw", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Draw(dwHandle, nIndex);
		}
    

		/// <summary>
		/// Forwards all three short arguments unchanged to the COM DrawCustom method, after the
		/// same null check as the other methods.
		/// </summary>
		public virtual void DrawCustom(short wSig, short wSq, short fOver)
		{
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawCustom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
			this.ocx.DrawCustom(wSig, wSq, fOver);
		}
		/// <summary>
		/// Builds the multicaster and registers it with the COM object's connection point for the
		/// _DXMMVLvlEvents interface. It reads ocx, so it relies on AttachInterfaces having already
		/// set it. Any exception is swallowed, so the control then works without events and none of
		/// the On... events fire.
		/// </summary>
		protected override void CreateSink()
		{
			try 
			{
				this.eventMulticaster = new AxXMMVLvlEventMulticaster(this);
				this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MMVARILib._DXMMVLvlEvents));
			}
			catch (System.Exception)
			{
			}
		}

		/// <summary>
		/// Disconnects the sink that CreateSink registered. Exceptions are swallowed, including the
		/// one thrown when no cookie was ever created.
		/// </summary>
		protected override void DetachSink()
		{
			try 
			{
				this.cookie.Disconnect();
			}
			catch (System.Exception)
			{
			}
		}

		/// <summary>
		/// GetOcx returns the underlying COM object, which is cast to the _DXMMVLvl interface. If
		/// the cast throws, the error is swallowed and ocx stays null, so later property and method
		/// calls fail with InvalidActiveXStateException instead.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try 
			{
				this.ocx = ((MMVARILib._DXMMVLvl) this.GetOcx());
			}
			catch (System.Exception)
			{
			}
		}
		
        /// <summary>
        /// Called by the multicaster when COM fires the event. If nobody has subscribed, the call
        /// does nothing. The other five RaiseOn methods work the same way for their own events.
        /// </summary>
        internal void RaiseOnOnLMouseDown(object sender, _DXMMVLvlEvents_OnLMouseDownEvent e)
        {
            if (onLMouseDownHandler != null)
            {
                onLMouseDownHandler(sender, e);
            }
        }
		
        internal void RaiseOnOnLMouseUp(object sender, _DXMMVLvlEvents_OnLMouseUpEvent e)
        {
            if (onLMouseUpHandler != null)
            {
                onLMouseUpHandler(sender, e);
            }
        }
		
        internal void RaiseOnOnLMouseMove(object sender, _DXMMVLvlEvents_OnLMouseMoveEvent e)
        {
            if (onLMouseMoveHandler != null)
            {
                onLMouseMoveHandler(sender, e);
            }
        }
		
        internal void RaiseOnOnRMouseDown(object sender, _DXMMVLvlEvents_OnRMouseDownEvent e)
        {
            if (onRMouseDownHandler != null)
            {
                onRMouseDownHandler(sender, e);
            }
        }
		
        internal void RaiseOnOnRMouseUp(object sender, _DXMMVLvlEvents_OnRMouseUpEvent e)
        {
            if (onRMouseUpHandler != null)
            {
                onRMouseUpHandler(sender, e);
            }
        }
		
        internal void RaiseOnOnRMouseMove(object sender, _DXMMVLvlEvents_OnRMouseMoveEvent e)
        {
            if (onRMouseMoveHandler != null)
            {
                onRMouseMoveHandler(sender, e);
            }
        }
	}
    
    
    
    /// <summary>
    /// Event arguments for OnLMouseDown. It carries only the level value that COM supplied, as a
    /// public, writable field.
    /// </summary>
    public class _DXMMVLvlEvents_OnLMouseDownEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnLMouseDownEvent(short level)
        {
            this.level = level;
        }
     }
    
    /// <summary>
    /// Same shape as the OnLMouseDown arguments: it carries only level, for OnLMouseUp.
    /// </summary>
    public class _DXMMVLvlEvents_OnLMouseUpEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnLMouseUpEvent(short level)
        {
            this.level = level;
        }
     }
    
    /// <summary>
    /// Same shape, carrying only level, for OnLMouseMove.
    /// </summary>
    public class _DXMMVLvlEvents_OnLMouseMoveEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnLMouseMoveEvent(short level)
        {
            this.level = level;
        }
     }
    
    /// <summary>
    /// Same shape, carrying only level, for OnRMouseDown.
    /// </summary>
    public class _DXMMVLvlEvents_OnRMouseDownEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnRMouseDownEvent(short level)
        {
            this.level = level;
        }
     }
    
    /// <summary>
    /// Same shape, carrying only level, for OnRMouseUp.
    /// </summary>
    public class _DXMMVLvlEvents_OnRMouseUpEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnRMouseUpEvent(short level)
        {
            this.level = level;
        }
     }
    
    /// <summary>
    /// Same shape, carrying only level, for OnRMouseMove.
    /// </summary>
    public class _DXMMVLvlEvents_OnRMouseMoveEvent
    {
		
		public short level;
        
        public _DXMMVLvlEvents_OnRMouseMoveEvent(short level)
        {
            this.level = level;
        }
     }
    
    
    /// <summary>
    /// ClassInterfaceType.None stops .NET from generating a class interface. COM therefore reaches
    /// this object only through the _DXMMVLvlEvents interface it implements, which is the one
    /// CreateSink registers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class AxXMMVLvlEventMulticaster : MMVARILib._DXMMVLvlEvents
    {
        
        /// <summary>
        /// Control that receives the raised events. It is set once in the constructor.
        /// </summary>
        private AxXMMVLvl parent;
        
        public AxXMMVLvlEventMulticaster(AxXMMVLvl parent)
        {
            this.parent = parent;
        }
        
		/// <summary>
		/// Called by COM with the level. It wraps the level in a new event-args object and passes
		/// parent as the sender, so handlers see the AxXMMVLvl control rather than this sink.
		/// </summary>
		public virtual void OnLMouseDown(short level)
        {
			_DXMMVLvlEvents_OnLMouseDownEvent e = new _DXMMVLvlEvents_OnLMouseDownEvent(level);
            parent.RaiseOnOnLMouseDown(parent, e);
        }
				/// <summary>
				/// Same pattern as OnLMouseDown: wraps level and raises OnLMouseUp on the parent.
				/// </summary>
				public virtual void OnLMouseUp(short level)
        {
			_DXMMVLvlEvents_OnLMouseUpEvent e = new _DXMMVLvlEvents_OnLMouseUpEvent(level);
            parent.RaiseOnOnLMouseUp(parent, e);
        }
				/// <summary>
				/// Same pattern: wraps level and raises OnLMouseMove on the parent.
				/// </summary>
				public virtual void OnLMouseMove(short level)
        {
			_DXMMVLvlEvents_OnLMouseMoveEvent e = new _DXMMVLvlEvents_OnLMouseMoveEvent(level);
            parent.RaiseOnOnLMouseMove(parent, e);
        }
				/// <summary>
				/// Same pattern for the right button: wraps level and raises OnRMouseDown on the
				/// parent.
				/// </summary>
				public virtual void OnRMouseDown(short level)
        {
			_DXMMVLvlEvents_OnRMouseDownEvent e = new _DXMMVLvlEvents_OnRMouseDownEvent(level);
            parent.RaiseOnOnRMouseDown(parent, e);
        }
				/// <summary>
				/// Same pattern: wraps level and raises OnRMouseUp on the parent.
				/// </summary>
				public virtual void OnRMouseUp(short level)
        {
			_DXMMVLvlEvents_OnRMouseUpEvent e = new _DXMMVLvlEvents_OnRMouseUpEvent(level);
            parent.RaiseOnOnRMouseUp(parent, e);
        }
				/// <summary>
				/// Same pattern: wraps level and raises OnRMouseMove on the parent.
				/// </summary>
				public virtual void OnRMouseMove(short level)
        {
			_DXMMVLvlEvents_OnRMouseMoveEvent e = new _DXMMVLvlEvents_OnRMouseMoveEvent(level);
            parent.RaiseOnOnRMouseMove(parent, e);
        }
    }
}
