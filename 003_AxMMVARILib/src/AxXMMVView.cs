/*
 * Hosts the view ActiveX control on a Windows Forms surface and passes its settings, drawing calls
 * and mouse events to managed code. AttachInterfaces stores the hosted object in ocx. Every member
 * reaches it through OcxGet, OcxSet or OcxCall, which name the calling member and the kind of
 * access when ocx is still null. The two colour tables also go through OleColor on write and
 * GetColorFromOleColor on read, so callers can use Color values while the control works in OLE
 * colours. CreateSink and DetachSink connect and disconnect the event multicaster, and the RaiseOn
 * methods pass each mouse event to its subscribers.
 */
namespace AxMMVARILib
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Windows Forms host for the view control (waterfall, spectrum or frequency error, as the
    /// program draws it), using the CLSID in this attribute. It has the members the program uses;
    /// each forwards to the control once AttachInterfaces has set ocx, and throws
    /// InvalidActiveXStateException before. An indexed property is an IndexedProperty.
    /// </summary>
    [AxHost.ClsidAttribute("{702cbf07-c159-44f2-b8a6-df8ea1001e08}")]
    [DefaultEvent("OnLMouseDown")]
    [DesignTimeVisible(true)]
    public class AxXMMVView : AxHost
    {
        
        /// <summary>
        /// Null until AttachInterfaces succeeds, and checked on every access, so members work from
        /// the first call after it is set.
        /// </summary>
        private MMVARILib._DXMMVView ocx;
        
        /// <summary>
        /// The sink that CreateSink advises on the connection point; it is built with a reference
        /// to this host.
        /// </summary>
        private AxXMMVViewEventMulticaster eventMulticaster;
        
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Uses the CLSID from the class attribute, without braces, so AxHost creates the view
        /// control.
        /// </summary>
        public AxXMMVView() : 
                base("702cbf07-c159-44f2-b8a6-df8ea1001e08")
        {
        }
        
        /// <summary>
        /// The attached control for the member named by the caller, for a get, a set or a call;
        /// before AttachInterfaces has set it, InvalidActiveXStateException names that member.
        /// </summary>
        private MMVARILib._DXMMVView OcxGet([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.PropertyGet);
        }
        
        private MMVARILib._DXMMVView OcxSet([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.PropertySet);
        }
        
        private MMVARILib._DXMMVView OcxCall([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.MethodInvoke);
        }
        
        /// <summary>
        /// The member name comes from CallerMemberName in the wrappers. Writing dwFreqHz early
        /// names "dwFreqHz" with PropertySet, and calling Draw early names "Draw" with
        /// MethodInvoke.
        /// </summary>
        private MMVARILib._DXMMVView Ocx(string member, ActiveXInvokeKind kind)
        {
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException(member, kind);
            }
            return ocx;
        }
        
        /// <summary>
        /// Turns whatever the caller assigned into the unsigned OLE colour the control takes.
        /// </summary>
        private static uint OleColor(object value)
        {
            if (value is Color)
            {
                // Color.Red becomes 255, because an OLE colour packs blue, green and red from high
                // byte to low.
                return AxHost.GetOleColorFromColor((Color)value);
            }
            // Any other value is converted numerically. An integer 255 gives 255, a null gives 0,
            // and a negative number or a string that is not a number makes Convert throw.
            return Convert.ToUInt32(value);
        }
        
        /// <summary>
        /// Plain properties follow one pattern: OcxGet for the getter and OcxSet for the setter.
        /// Values pass through with no range check here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bWaterAGC
        {
            get { return OcxGet().bWaterAGC; }
            set { OcxSet().bWaterAGC = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bShowSync
        {
            get { return OcxGet().bShowSync; }
            set { OcxSet().bShowSync = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bShowErrorMsg
        {
            get { return OcxGet().bShowErrorMsg; }
            set { OcxSet().bShowErrorMsg = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wWidthFreq
        {
            get { return OcxGet().wWidthFreq; }
            set { OcxSet().wWidthFreq = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int dwFreqHz
        {
            get { return OcxGet().dwFreqHz; }
            set { OcxSet().dwFreqHz = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double RadioFreq
        {
            get { return OcxGet().RadioFreq; }
            set { OcxSet().RadioFreq = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wCursorFreq
        {
            get { return OcxGet().wCursorFreq; }
            set { OcxSet().wCursorFreq = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<string> strMsg
        {
            // A new IndexedProperty is built on each read. Its lambdas reach the control only when
            // an index is read or written, and an early access names strMsg, because
            // CallerMemberName inside a lambda resolves to the enclosing property.
            get { return new IndexedProperty<string>(i => OcxGet().get_strMsg(i), (i, v) => OcxSet().set_strMsg(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<string> strErrorMsg
        {
            get { return new IndexedProperty<string>(i => OcxGet().get_strErrorMsg(i), (i, v) => OcxSet().set_strErrorMsg(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> wWaterLevel
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_wWaterLevel(i), (i, v) => OcxSet().set_wWaterLevel(i, v)); }
        }

        /// <summary>
        /// OLE colours, set as the control takes them (a UInteger) or as a Color; read back as a
        /// Color, boxed, so that Visual Basic assigns them to a Color.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<object> ColorWater
        {
            // Reading an index asks the control for its OLE value and converts it back, so 255
            // reads as a Color with red 255, green 0 and blue 0. Writing an index sends the value
            // through OleColor first.
            get { return new IndexedProperty<object>(i => AxHost.GetColorFromOleColor(OcxGet().get_ColorWater(i)), (i, v) => OcxSet().set_ColorWater(i, OleColor(v))); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<object> ColorFFT
        {
            // Same conversions as ColorWater, applied to the spectrum colour table.
            get { return new IndexedProperty<object>(i => AxHost.GetColorFromOleColor(OcxGet().get_ColorFFT(i)), (i, v) => OcxSet().set_ColorFFT(i, OleColor(v))); }
        }

        public virtual void Draw(int dwHandle)
        {
            // The handle is passed to the control unchanged; this host does not check it.
            OcxCall().Draw(dwHandle);
        }

        public virtual void DrawSmallWater(int dwHandle, short nIndex)
        {
            // Both the handle and the index go straight to the control; no range is checked here.
            OcxCall().DrawSmallWater(dwHandle, nIndex);
        }

        public virtual void DrawFreqErr(int dwHandle, short nIndex)
        {
            OcxCall().DrawFreqErr(dwHandle, nIndex);
        }

        /// <summary>
        /// Events are delegate fields on this host, so handlers can subscribe before the control
        /// exists. They fire only through the RaiseOn methods below.
        /// </summary>
        public event _DXMMVViewEvents_OnLMouseDownEventHandler OnLMouseDown;

        public event _DXMMVViewEvents_OnLMouseUpEventHandler OnLMouseUp;

        public event _DXMMVViewEvents_OnLMouseMoveEventHandler OnLMouseMove;

        public event _DXMMVViewEvents_OnRMouseDownEventHandler OnRMouseDown;

        public event _DXMMVViewEvents_OnRMouseMoveEventHandler OnRMouseMove;

        public event _DXMMVViewEvents_OnRMouseUpEventHandler OnRMouseUp;

        public event _DXMMVViewEvents_OnWindowsLMouseDownEventHandler OnWindowsLMouseDown;

        public event _DXMMVViewEvents_OnWindowsLMouseUpEventHandler OnWindowsLMouseUp;

        public event _DXMMVViewEvents_OnWindowsRMouseUpEventHandler OnWindowsRMouseUp;

        public event _DXMMVViewEvents_OnWindowsRMouseDownEventHandler OnWindowsRMouseDown;

        public event _DXMMVViewEvents_OnWindowsMouseMoveEventHandler OnWindowsMouseMove;

        public event _DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler OnWindowsLMouseDblClk;

        /// <summary>
        /// Connects the event sink to the control's connection point. Any failure is swallowed,
        /// which leaves cookie null and raises no events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created before the cookie. If connecting throws, it stays
                // unadvised and no mouse event arrives.
                this.eventMulticaster = new AxMMVARILib.AxXMMVViewEventMulticaster(this);
                // Advises the multicaster on the connection point for the view event interface;
                // the cookie keeps that advise so Disconnect can undo it.
                this.cookie = new AxHost.ConnectionPointCookie(ocx, this.eventMulticaster, typeof(MMVARILib._DXMMVViewEvents));
            }
            catch (Exception)
            {
            }
        }
        
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink failed, cookie is null and this throws. The empty catch swallows
                // that too, so detaching never raises.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// Sets ocx once the control exists. If the cast fails, ocx stays null and the members
        /// throw.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The explicit cast asks the hosted object for the view dispatch interface. An
                // InvalidCastException there is caught and ocx keeps its earlier value.
                this.ocx = ((MMVARILib._DXMMVView)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// Handlers run synchronously on the thread that calls this method, in subscription order,
        /// with sender and e unchanged. With no subscriber the event is dropped.
        /// </summary>
        internal void RaiseOnOnLMouseDown(object sender, _DXMMVViewEvents_OnLMouseDownEvent e)
        {
            if (this.OnLMouseDown != null)
            {
                this.OnLMouseDown(sender, e);
            }
        }

        internal void RaiseOnOnLMouseUp(object sender, _DXMMVViewEvents_OnLMouseUpEvent e)
        {
            if (this.OnLMouseUp != null)
            {
                this.OnLMouseUp(sender, e);
            }
        }

        internal void RaiseOnOnLMouseMove(object sender, _DXMMVViewEvents_OnLMouseMoveEvent e)
        {
            if (this.OnLMouseMove != null)
            {
                this.OnLMouseMove(sender, e);
            }
        }

        internal void RaiseOnOnRMouseDown(object sender, _DXMMVViewEvents_OnRMouseDownEvent e)
        {
            if (this.OnRMouseDown != null)
            {
                this.OnRMouseDown(sender, e);
            }
        }

        internal void RaiseOnOnRMouseMove(object sender, _DXMMVViewEvents_OnRMouseMoveEvent e)
        {
            if (this.OnRMouseMove != null)
            {
                this.OnRMouseMove(sender, e);
            }
        }

        internal void RaiseOnOnRMouseUp(object sender, _DXMMVViewEvents_OnRMouseUpEvent e)
        {
            if (this.OnRMouseUp != null)
            {
                this.OnRMouseUp(sender, e);
            }
        }

        /// <summary>
        /// The Windows mouse events form a separate set from the plain L and R ones, each with its
        /// own event type and its own delegate field here.
        /// </summary>
        internal void RaiseOnOnWindowsLMouseDown(object sender, _DXMMVViewEvents_OnWindowsLMouseDownEvent e)
        {
            if (this.OnWindowsLMouseDown != null)
            {
                this.OnWindowsLMouseDown(sender, e);
            }
        }

        internal void RaiseOnOnWindowsLMouseUp(object sender, _DXMMVViewEvents_OnWindowsLMouseUpEvent e)
        {
            if (this.OnWindowsLMouseUp != null)
            {
                this.OnWindowsLMouseUp(sender, e);
            }
        }

        internal void RaiseOnOnWindowsRMouseUp(object sender, _DXMMVViewEvents_OnWindowsRMouseUpEvent e)
        {
            if (this.OnWindowsRMouseUp != null)
            {
                this.OnWindowsRMouseUp(sender, e);
            }
        }

        internal void RaiseOnOnWindowsRMouseDown(object sender, _DXMMVViewEvents_OnWindowsRMouseDownEvent e)
        {
            if (this.OnWindowsRMouseDown != null)
            {
                this.OnWindowsRMouseDown(sender, e);
            }
        }

        internal void RaiseOnOnWindowsMouseMove(object sender, _DXMMVViewEvents_OnWindowsMouseMoveEvent e)
        {
            if (this.OnWindowsMouseMove != null)
            {
                this.OnWindowsMouseMove(sender, e);
            }
        }

        /// <summary>
        /// Like every RaiseOn method here, this checks for subscribers and then invokes them; a
        /// double click with no handler is dropped.
        /// </summary>
        internal void RaiseOnOnWindowsLMouseDblClk(object sender, _DXMMVViewEvents_OnWindowsLMouseDblClkEvent e)
        {
            if (this.OnWindowsLMouseDblClk != null)
            {
                this.OnWindowsLMouseDblClk(sender, e);
            }
        }
    }
}
