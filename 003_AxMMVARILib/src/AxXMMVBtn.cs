/*
 * Hosts the ActiveX button control identified by the GUID in the attributes inside Windows Forms,
 * exposing its properties and two click events. AxHost calls AttachInterfaces to store the
 * control's dispatch interface in ocx, and calls CreateSink and DetachSink to connect and
 * disconnect an AxXMMVBtnEventMulticaster on the control's event connection point. Each property
 * reads or writes through ocx and throws InvalidActiveXStateException while ocx is null, except
 * Font, which falls back to the base font. Click callbacks from the control reach the multicaster,
 * which calls RaiseOnOnLButtonClick or RaiseOnOnRButtonClick to fire the matching .NET event.
 */
namespace AxMMVARILib
{
    using System;
    using System.Windows.Forms;
    using System.Drawing;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The constructor passes this same GUID to AxHost, which uses it to create the control;
    /// DefaultEvent makes OnLButtonClick the event the designer wires on double click.
    /// </summary>
    [AxHost.ClsidAttribute("{0bdf39bd-46d0-42e8-b8b2-6045feac5f4f}")]
    [DefaultEvent("OnLButtonClick")]
    [DesignTimeVisible(true)]
    public class AxXMMVBtn : AxHost
    {
        
        /// <summary>
        /// Stays null until AttachInterfaces succeeds. Because the cast's exception is swallowed
        /// there, a failed cast leaves it null, and every property except Font then throws.
        /// </summary>
        private MMVARILib._DXMMVBtn ocx;
        
        /// <summary>
        /// Kept in a field for the lifetime of the connection, with the host passed in as the
        /// target for raised events.
        /// </summary>
        private AxXMMVBtnEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Held so DetachSink can disconnect later; if CreateSink failed, it stays null, and the
        /// resulting exception in DetachSink is caught by the empty catch.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        public AxXMMVBtn() : 
                base("0bdf39bd-46d0-42e8-b8b2-6045feac5f4f")
        {
        }
        
        /// <summary>
        /// Hidden serialization stops the designer from writing this value into form code, so it
        /// lives only in the running control; the same applies to the other properties here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual bool CtlVisible
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlVisible", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Visible;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlVisible", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Visible = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual string Caption
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Caption", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Caption;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Caption", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Caption = value;
            }
        }
        
        /// <summary>
        /// The control stores colours as OLE colour integers, so the getter converts with
        /// GetColorFromOleColor and the setter with GetOleColorFromColor. Example: OLE value
        /// 0x000000FF, laid out as 0x00BBGGRR, comes back as pure red.
        /// </summary>
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        public virtual System.Drawing.Color TextColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.TextColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextColor = AxHost.GetOleColorFromColor(value);
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual bool CtlEnabled
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Enabled;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Enabled = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual bool CtlState
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.State;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.State = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool Toggled
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Toggled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Toggled;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Toggled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Toggled = value;
            }
        }
        
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual System.Drawing.Color FaceColor
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FaceColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.FaceColor);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FaceColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FaceColor = AxHost.GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// The only property that never throws while ocx is null: the getter returns base.Font
        /// until the control exists and PropsValid() is true. The setter always stores into
        /// base.Font first, so the value is kept before the control is created.
        /// </summary>
        [Browsable(true)]
        [ComAliasName("stdole.StdFont")]
        [DispId(-512)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Font Font
        {
            get
            {
                if (((ocx != null) 
                            && this.PropsValid()))
                {
                    return AxHost.GetFontFromIFont(ocx.Font);
                }
                return base.Font;
            }
            set
            {
                base.Font = value;
                if ((ocx != null))
                {
                    // GetIFontFromFont yields an OLE font object, which is cast to stdole.StdFont
                    // to match the control's property type.
                    ocx.Font = ((stdole.StdFont)(AxHost.GetIFontFromFont(value)));
                }
            }
        }
        
        /// <summary>
        /// The window handle is exposed as a 32-bit int, following the ComAliasName of
        /// System.Int32.
        /// </summary>
        [ComAliasName("System.Int32")]
        [Browsable(false)]
        [DispId(-515)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int hWnd
        {
            get
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.hWnd;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.hWnd = value;
            }
        }
        
        /// <summary>
        /// Raised only through RaiseOnOnLButtonClick, with the host as sender and an empty
        /// EventArgs, because the control's callback carries no data.
        /// </summary>
        public event EventHandler OnLButtonClick;
        
        public event EventHandler OnRButtonClick;
        
        /// <summary>
        /// The multicaster has to exist before the cookie, since ConnectionPointCookie connects it
        /// to the control's _DXMMVBtnEvents source. Any failure is swallowed, and the control then
        /// raises no events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxMMVARILib.AxXMMVBtnEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(ocx, this.eventMulticaster, typeof(MMVARILib._DXMMVBtnEvents));
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// Disconnect ends the event connection made in CreateSink; exceptions, including one from
        /// a null cookie, are discarded.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// GetOcx returns the control's COM object, which is cast to its dispatch interface; if the
        /// cast throws, ocx keeps its previous value.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((MMVARILib._DXMMVBtn)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// The null check skips the call when nobody has subscribed, which would otherwise throw a
        /// NullReferenceException on the empty delegate.
        /// </summary>
        internal void RaiseOnOnLButtonClick(object sender, EventArgs e)
        {
            if ((this.OnLButtonClick != null))
            {
                this.OnLButtonClick(sender, e);
            }
        }
        
        internal void RaiseOnOnRButtonClick(object sender, EventArgs e)
        {
            if ((this.OnRButtonClick != null))
            {
                this.OnRButtonClick(sender, e);
            }
        }
    }
    
    /// <summary>
    /// With ClassInterfaceType.None, the COM side sees only the _DXMMVBtnEvents interface that this
    /// class implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxXMMVBtnEventMulticaster : MMVARILib._DXMMVBtnEvents
    {
        
        /// <summary>
        /// The host whose Raise methods receive every click; it is not checked for null.
        /// </summary>
        private AxXMMVBtn parent;
        
        public AxXMMVBtnEventMulticaster(AxXMMVBtn parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// A fresh EventArgs is built for each call, because the control's callback passes no
        /// arguments to forward.
        /// </summary>
        public virtual void OnLButtonClick()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnLButtonClick(this.parent, e);
        }
        
        /// <summary>
        /// Mirrors OnLButtonClick, routing to RaiseOnOnRButtonClick instead.
        /// </summary>
        public virtual void OnRButtonClick()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnRButtonClick(this.parent, e);
        }
    }
}
