/*
 * Hosts the modem ActiveX control on a Windows Forms surface and passes its properties, methods
 * and events to managed code. AttachInterfaces casts the hosted object to the dispatch interface
 * and keeps it in ocx. Every wrapper then reaches the control through OcxGet, OcxSet or OcxCall,
 * which also record the calling member's name for the exception. CreateSink advises a multicaster
 * on the control's event interface and DetachSink disconnects it, and each RaiseOn method hands an
 * incoming event to the handlers of the matching public event. Every property is marked Hidden, so
 * the designer writes none of them into form code.
 */
namespace AxMMVARILib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Windows Forms host for the modem control, using the CLSID in this attribute. It has the
    /// members the program uses; each forwards to the control once AttachInterfaces has set ocx,
    /// and throws InvalidActiveXStateException before. An indexed property is an IndexedProperty,
    /// read and written per channel (or per PTT line for bPTTLines).
    /// </summary>
    [AxHost.ClsidAttribute("{9c0d49dd-5c05-456d-916b-98c4cf63172f}")]
    [DefaultEvent("OnRxChar")]
    [DesignTimeVisible(true)]
    public class AxMMVARI : AxHost
    {
        
        /// <summary>
        /// Null until AttachInterfaces succeeds. It is tested on every access rather than once, so
        /// members start working from the first call after it is set.
        /// </summary>
        private MMVARILib._DMMVARI ocx;
        
        /// <summary>
        /// The sink that CreateSink advises on the connection point; it is built with a reference
        /// to this host.
        /// </summary>
        private AxMMVARIEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Null until CreateSink connects. DetachSink disconnects through it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the same CLSID as the class attribute, as a bare string without braces; AxHost
        /// creates the control from it.
        /// </summary>
        public AxMMVARI() : 
                base("9c0d49dd-5c05-456d-916b-98c4cf63172f")
        {
        }
        
        /// <summary>
        /// The attached control for the member named by the caller, for a get, a set or a call;
        /// before AttachInterfaces has set it, InvalidActiveXStateException names that member.
        /// </summary>
        private MMVARILib._DMMVARI OcxGet([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.PropertyGet);
        }
        
        private MMVARILib._DMMVARI OcxSet([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.PropertySet);
        }
        
        private MMVARILib._DMMVARI OcxCall([CallerMemberName] string member = null)
        {
            return Ocx(member, ActiveXInvokeKind.MethodInvoke);
        }
        
        /// <summary>
        /// The member name comes from CallerMemberName in the three wrappers. Reading wModGain
        /// early gives "wModGain" with PropertyGet, writing it gives PropertySet, and calling
        /// SendChar gives "SendChar" with MethodInvoke.
        /// </summary>
        private MMVARILib._DMMVARI Ocx(string member, ActiveXInvokeKind kind)
        {
            // Nothing here tries to attach. A null ocx throws on each access, whether the control
            // was never created or AttachInterfaces' cast failed.
            if ((ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException(member, kind);
            }
            return ocx;
        }
        
        /// <summary>
        /// Plain properties all follow one pattern: the getter goes through OcxGet and the setter
        /// through OcxSet, so an early access says which property was read or written. Values pass
        /// straight through; this host checks no range, so any limit is enforced by the control
        /// alone.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wModGain
        {
            get { return OcxGet().wModGain; }
            set { OcxSet().wModGain = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string strPTTPort
        {
            get { return OcxGet().strPTTPort; }
            set { OcxSet().strPTTPort = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wCWSpeed
        {
            get { return OcxGet().wCWSpeed; }
            set { OcxSet().wCWSpeed = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double dblSampleFreq
        {
            get { return OcxGet().dblSampleFreq; }
            set { OcxSet().dblSampleFreq = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bHPF
        {
            get { return OcxGet().bHPF; }
            set { OcxSet().bHPF = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wSoundRxFIFO
        {
            get { return OcxGet().wSoundRxFIFO; }
            set { OcxSet().wSoundRxFIFO = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wSoundTxFIFO
        {
            get { return OcxGet().wSoundTxFIFO; }
            set { OcxSet().wSoundTxFIFO = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bMetricSqMFSK
        {
            get { return OcxGet().bMetricSqMFSK; }
            set { OcxSet().bMetricSqMFSK = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bTreatCenterMFSK
        {
            get { return OcxGet().bTreatCenterMFSK; }
            set { OcxSet().bTreatCenterMFSK = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bCOMFSKINV
        {
            get { return OcxGet().bCOMFSKINV; }
            set { OcxSet().bCOMFSKINV = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wAFCLevel
        {
            get { return OcxGet().wAFCLevel; }
            set { OcxSet().wAFCLevel = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wAFCWidth
        {
            get { return OcxGet().wAFCWidth; }
            set { OcxSet().wAFCWidth = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bATC
        {
            get { return OcxGet().bATC; }
            set { OcxSet().bATC = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double dblTxOffset
        {
            get { return OcxGet().dblTxOffset; }
            set { OcxSet().dblTxOffset = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string strSoundID
        {
            get { return OcxGet().strSoundID; }
            set { OcxSet().strSoundID = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bActive
        {
            get { return OcxGet().bActive; }
            set { OcxSet().bActive = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double dblTxShift
        {
            get { return OcxGet().dblTxShift; }
            set { OcxSet().dblTxShift = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wFFTType
        {
            get { return OcxGet().wFFTType; }
            set { OcxSet().wFFTType = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short bNET
        {
            get { return OcxGet().bNET; }
            set { OcxSet().bNET = value; }
        }

        /// <summary>
        /// Read-only, like strVersion and dwHandle below. With no setter declared, an assignment
        /// fails to compile instead of reaching the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wModeMax
        {
            get { return OcxGet().wModeMax; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string strVersion
        {
            get { return OcxGet().strVersion; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int dwHandle
        {
            get { return OcxGet().dwHandle; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<string> strMode
        {
            // A new IndexedProperty is built on each read of strMode. Its lambdas call OcxGet or
            // OcxSet only when an index is read or written, so the null check runs at that moment.
            // CallerMemberName inside a lambda resolves to the enclosing property, so an early
            // read of strMode at index 0 throws naming strMode with PropertyGet.
            get { return new IndexedProperty<string>(i => OcxGet().get_strMode(i), (i, v) => OcxSet().set_strMode(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<double> dblSpeed
        {
            get { return new IndexedProperty<double>(i => OcxGet().get_dblSpeed(i), (i, v) => OcxSet().set_dblSpeed(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> wRxCarrier
        {
            // Same pattern per index. For example, writing 1500 at index 1 becomes
            // set_wRxCarrier(1, 1500) on the control, with the index passed unchanged.
            get { return new IndexedProperty<short>(i => OcxGet().get_wRxCarrier(i), (i, v) => OcxSet().set_wRxCarrier(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> bRxEnabled
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_bRxEnabled(i), (i, v) => OcxSet().set_bRxEnabled(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> wSQLevel
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_wSQLevel(i), (i, v) => OcxSet().set_wSQLevel(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> bAFC
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_bAFC(i), (i, v) => OcxSet().set_bAFC(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<double> dblRxShift
        {
            get { return new IndexedProperty<double>(i => OcxGet().get_dblRxShift(i), (i, v) => OcxSet().set_dblRxShift(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> bPTTLines
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_bPTTLines(i), (i, v) => OcxSet().set_bPTTLines(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> wNotches
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_wNotches(i), (i, v) => OcxSet().set_wNotches(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> bRTTYFFT
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_bRTTYFFT(i), (i, v) => OcxSet().set_bRTTYFFT(i, v)); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> bSQ
        {
            // Only a reader is supplied, as for wSN and strModeList. The setter argument is null,
            // and what a write then does rests with IndexedProperty.
            get { return new IndexedProperty<short>(i => OcxGet().get_bSQ(i), null); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<short> wSN
        {
            get { return new IndexedProperty<short>(i => OcxGet().get_wSN(i), null); }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IndexedProperty<string> strModeList
        {
            get { return new IndexedProperty<string>(i => OcxGet().get_strModeList(i), null); }
        }

        public virtual void SetClockAdjust(short wTone, double dblSampleFreq)
        {
            // Methods use OcxCall, so an early call reports MethodInvoke with the method's name.
            // Both arguments are forwarded unchanged.
            OcxCall().SetClockAdjust(wTone, dblSampleFreq);
        }

        public virtual bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB)
        {
            // Returns the control's result as is; this host adds no check of taps or cut-off
            // frequencies.
            return OcxCall().CreateCustomFilterByKW(nType, nTaps, dblFC1, dblFC2, wDB);
        }

        public virtual void DeleteCustomFilter()
        {
            OcxCall().DeleteCustomFilter();
        }

        public virtual void AddNotchFreq(short wFreq)
        {
            OcxCall().AddNotchFreq(wFreq);
        }

        public virtual short FindNotchFreq(short wFreq)
        {
            // The short result comes back from the control unchanged, with no meaning given to it
            // here.
            return OcxCall().FindNotchFreq(wFreq);
        }

        /// <summary>
        /// Queues one character to transmit; it goes out while SetTX has the modem transmitting.
        /// </summary>
        public virtual short SendChar(short wChar)
        {
            return OcxCall().SendChar(wChar);
        }

        /// <summary>
        /// wCmd is a MMVARILib.MMVX_TXCMD: cmdtxTX transmits, cmdtxREQRX returns to receive once
        /// the queue is sent, cmdtxRX returns at once.
        /// </summary>
        public virtual void SetTX(short wCmd)
        {
            OcxCall().SetTX(wCmd);
        }

        /// <summary>
        /// Events are ordinary delegate fields on this host, so handlers can subscribe before the
        /// control exists; they are invoked only through the RaiseOn methods below.
        /// </summary>
        public event _DMMVARIEvents_OnDrawWaveEventHandler OnDrawWave;

        public event _DMMVARIEvents_OnDrawFFTEventHandler OnDrawFFT;

        public event _DMMVARIEvents_OnGetTxCharEventHandler OnGetTxChar;

        public event _DMMVARIEvents_OnPTTEventHandler OnPTT;

        public event _DMMVARIEvents_OnTxStateEventHandler OnTxState;

        public event _DMMVARIEvents_OnPlayBackEventHandler OnPlayBack;

        public event _DMMVARIEvents_OnSpeedEventHandler OnSpeed;

        public event _DMMVARIEvents_OnClockAdjustEventHandler OnClockAdjust;

        public event _DMMVARIEvents_OnTimingEventHandler OnTiming;

        public event _DMMVARIEvents_OnTxCarrierEventHandler OnTxCarrier;

        public event _DMMVARIEvents_OnRxCarrierEventHandler OnRxCarrier;

        public event _DMMVARIEvents_OnNETEventHandler OnNET;

        public event _DMMVARIEvents_OnModeEventHandler OnMode;

        public event _DMMVARIEvents_OnRxCharEventHandler OnRxChar;

        public event _DMMVARIEvents_OnErrorEventHandler OnError;

        /// <summary>
        /// Connects the event sink to the control's connection point. Any failure is swallowed,
        /// which leaves cookie null and raises no events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created before the cookie. If connecting then throws, the
                // multicaster exists but is never advised, and no event reaches the handlers.
                this.eventMulticaster = new AxMMVARILib.AxMMVARIEventMulticaster(this);
                // Advises the multicaster on the connection point for the modem event interface;
                // the cookie remembers that advise so Disconnect can undo it.
                this.cookie = new AxHost.ConnectionPointCookie(ocx, this.eventMulticaster, typeof(MMVARILib._DMMVARIEvents));
            }
            catch (Exception)
            {
            }
        }
        
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink failed, cookie is null and this call throws. The empty catch
                // swallows that as well as any error from the control, so detaching never raises.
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
                // GetOcx returns the hosted control object, and the explicit cast asks it for the
                // dispatch interface. An InvalidCastException there is caught and ocx keeps its
                // earlier value.
                this.ocx = ((MMVARILib._DMMVARI)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }
        
        /// <summary>
        /// Handlers run synchronously on the thread that calls this method, in subscription order,
        /// and receive sender and e unchanged. With no subscriber the event is dropped.
        /// </summary>
        internal void RaiseOnOnDrawWave(object sender, _DMMVARIEvents_OnDrawWaveEvent e)
        {
            if (this.OnDrawWave != null)
            {
                this.OnDrawWave(sender, e);
            }
        }

        internal void RaiseOnOnDrawFFT(object sender, _DMMVARIEvents_OnDrawFFTEvent e)
        {
            if (this.OnDrawFFT != null)
            {
                this.OnDrawFFT(sender, e);
            }
        }

        internal void RaiseOnOnGetTxChar(object sender, _DMMVARIEvents_OnGetTxCharEvent e)
        {
            if (this.OnGetTxChar != null)
            {
                this.OnGetTxChar(sender, e);
            }
        }

        internal void RaiseOnOnPTT(object sender, _DMMVARIEvents_OnPTTEvent e)
        {
            if (this.OnPTT != null)
            {
                this.OnPTT(sender, e);
            }
        }

        internal void RaiseOnOnTxState(object sender, _DMMVARIEvents_OnTxStateEvent e)
        {
            if (this.OnTxState != null)
            {
                this.OnTxState(sender, e);
            }
        }

        internal void RaiseOnOnPlayBack(object sender, _DMMVARIEvents_OnPlayBackEvent e)
        {
            if (this.OnPlayBack != null)
            {
                this.OnPlayBack(sender, e);
            }
        }

        internal void RaiseOnOnSpeed(object sender, _DMMVARIEvents_OnSpeedEvent e)
        {
            if (this.OnSpeed != null)
            {
                this.OnSpeed(sender, e);
            }
        }

        internal void RaiseOnOnClockAdjust(object sender, _DMMVARIEvents_OnClockAdjustEvent e)
        {
            if (this.OnClockAdjust != null)
            {
                this.OnClockAdjust(sender, e);
            }
        }

        internal void RaiseOnOnTiming(object sender, _DMMVARIEvents_OnTimingEvent e)
        {
            if (this.OnTiming != null)
            {
                this.OnTiming(sender, e);
            }
        }

        internal void RaiseOnOnTxCarrier(object sender, _DMMVARIEvents_OnTxCarrierEvent e)
        {
            if (this.OnTxCarrier != null)
            {
                this.OnTxCarrier(sender, e);
            }
        }

        internal void RaiseOnOnRxCarrier(object sender, _DMMVARIEvents_OnRxCarrierEvent e)
        {
            if (this.OnRxCarrier != null)
            {
                this.OnRxCarrier(sender, e);
            }
        }

        internal void RaiseOnOnNET(object sender, _DMMVARIEvents_OnNETEvent e)
        {
            if (this.OnNET != null)
            {
                this.OnNET(sender, e);
            }
        }

        internal void RaiseOnOnMode(object sender, _DMMVARIEvents_OnModeEvent e)
        {
            if (this.OnMode != null)
            {
                this.OnMode(sender, e);
            }
        }

        /// <summary>
        /// OnRxChar is the default event named in the DefaultEvent attribute, so it is the one the
        /// designer wires up first.
        /// </summary>
        internal void RaiseOnOnRxChar(object sender, _DMMVARIEvents_OnRxCharEvent e)
        {
            if (this.OnRxChar != null)
            {
                this.OnRxChar(sender, e);
            }
        }

        /// <summary>
        /// As with the others, an error event with no handler attached is dropped here, with no
        /// other trace.
        /// </summary>
        internal void RaiseOnOnError(object sender, _DMMVARIEvents_OnErrorEvent e)
        {
            if (this.OnError != null)
            {
                this.OnError(sender, e);
            }
        }
    }
}
