/*
 * Wraps each callback of the MMVARILib._DMMVARIEvents COM event interface in a small argument
 * object and forwards it to an AxMMVARI parent. Every argument class copies its constructor
 * parameters into public, writable fields. AxMMVARIEventMulticaster receives a callback, builds
 * the matching argument object and calls the parent's RaiseOnOn method for that event, with the
 * parent as sender. For callbacks with ref parameters, it then copies the fields back into those
 * parameters, so a handler's changes reach the caller.
 */
namespace AxMMVARILib
{
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The fields are writable because OnDrawWave reads pArray1 and pArray2 back after the parent's
    /// raise call; wCount is not copied back, so changing it does not reach the caller.
    /// </summary>
    public class _DMMVARIEvents_OnDrawWaveEvent
    {
        public short wCount;
        
        public int pArray1;
        
        public int pArray2;
        
        public _DMMVARIEvents_OnDrawWaveEvent(short wCount, int pArray1, int pArray2)
        {
            this.wCount = wCount;
            this.pArray1 = pArray1;
            this.pArray2 = pArray2;
        }
    }

    /// <summary>
    /// OnDrawFFT copies pArray back to its caller after the raise call, while a change to wCount
    /// stays local to this object.
    /// </summary>
    public class _DMMVARIEvents_OnDrawFFTEvent
    {
        public short wCount;

        public int pArray;

        public _DMMVARIEvents_OnDrawFFTEvent(short wCount, int pArray)
        {
            this.wCount = wCount;
            this.pArray = pArray;
        }
    }
    
    /// <summary>
    /// OnGetTxChar returns wChar to its caller through a ref parameter, so assigning this field is
    /// how a handler supplies the value; left untouched, the caller gets its own value back.
    /// </summary>
    public class _DMMVARIEvents_OnGetTxCharEvent
    {
        public short wChar;
        
        public _DMMVARIEvents_OnGetTxCharEvent(short wChar)
        {
            this.wChar = wChar;
        }
    }

    /// <summary>
    /// Only the constructor value is carried; OnPTT takes wTX by value and reads nothing back, so
    /// changes to the field go nowhere.
    /// </summary>
    public class _DMMVARIEvents_OnPTTEvent
    {
        public short wTX;
        
        public _DMMVARIEvents_OnPTTEvent(short wTX)
        {
            this.wTX = wTX;
        }
    }
    
    public class _DMMVARIEvents_OnTxStateEvent
    {
        public short wState;

        public _DMMVARIEvents_OnTxStateEvent(short wState)
        {
            this.wState = wState;
        }
    }
    
    public class _DMMVARIEvents_OnPlayBackEvent
    {
        public short wStat;

        public _DMMVARIEvents_OnPlayBackEvent(short wStat)
        {
            this.wStat = wStat;
        }
    }
    
    public class _DMMVARIEvents_OnSpeedEvent
    {
        public short nIndex;
        
        public double dblSpeed;
        
        public _DMMVARIEvents_OnSpeedEvent(short nIndex, double dblSpeed)
        {
            this.nIndex = nIndex;
            this.dblSpeed = dblSpeed;
        }
    }
    
    /// <summary>
    /// OnClockAdjust copies pArray back into its ref parameter after the raise call, so a handler
    /// can replace the value.
    /// </summary>
    public class _DMMVARIEvents_OnClockAdjustEvent
    {
        public int pArray;
        
        public _DMMVARIEvents_OnClockAdjustEvent(int pArray)
        {
            this.pArray = pArray;
        }
    }

    public class _DMMVARIEvents_OnTimingEvent
    {
        public short nIndex;
        
        public int dwTiming;
        
        public short wUnit;
        
        public _DMMVARIEvents_OnTimingEvent(short nIndex, int dwTiming, short wUnit)
        {
            this.nIndex = nIndex;
            this.dwTiming = dwTiming;
            this.wUnit = wUnit;
        }
    }

    public class _DMMVARIEvents_OnTxCarrierEvent
    {
        public short wFreq;
        
        public _DMMVARIEvents_OnTxCarrierEvent(short wFreq)
        {
            this.wFreq = wFreq;
        }
    }
    
    public class _DMMVARIEvents_OnRxCarrierEvent
    {
        public short nIndex;
        
        public short wFreq;
        
        public _DMMVARIEvents_OnRxCarrierEvent(short nIndex, short wFreq)
        {
            this.nIndex = nIndex;
            this.wFreq = wFreq;
        }
    }

    public class _DMMVARIEvents_OnNETEvent
    {
        public short bNET;
        
        public _DMMVARIEvents_OnNETEvent(short bNET)
        {
            this.bNET = bNET;
        }
    }
    
    /// <summary>
    /// strMode is passed through exactly as received, including null.
    /// </summary>
    public class _DMMVARIEvents_OnModeEvent
    {
        public short nIndex;
        
        public short mIndex;
        
        public string strMode;
        
        public _DMMVARIEvents_OnModeEvent(short nIndex, short mIndex, string strMode)
        {
            this.nIndex = nIndex;
            this.mIndex = mIndex;
            this.strMode = strMode;
        }
    }

    /// <summary>
    /// strChar and wChar arrive as separate parameters and are stored side by side without any
    /// check that they agree.
    /// </summary>
    public class _DMMVARIEvents_OnRxCharEvent
    {
        public short nIndex;
        
        public string strChar;
        
        public short wChar;
        
        public _DMMVARIEvents_OnRxCharEvent(short nIndex, string strChar, short wChar)
        {
            this.nIndex = nIndex;
            this.strChar = strChar;
            this.wChar = wChar;
        }
    }

    public class _DMMVARIEvents_OnErrorEvent
    {
        public short nErrorCode;
        
        public _DMMVARIEvents_OnErrorEvent(short nErrorCode)
        {
            this.nErrorCode = nErrorCode;
        }
    }

    /// <summary>
    /// With ClassInterfaceType.None, COM sees this class only through the _DMMVARIEvents interface
    /// it implements, with no generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxMMVARIEventMulticaster : MMVARILib._DMMVARIEvents
    {
        
        /// <summary>
        /// Every callback forwards to this object; the constructor does not check it, so a null
        /// parent fails on the first callback with a NullReferenceException.
        /// </summary>
        private AxMMVARI parent;
        
        public AxMMVARIEventMulticaster(AxMMVARI parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// The ref values go into e before the raise call and are read back from e after it.
        /// Example: the caller passes 5 and 7, a handler sets e.pArray2 = 9, and the caller ends
        /// with 5 and 9.
        /// </summary>
        public virtual void OnDrawWave(short wCount, ref int pArray1, ref int pArray2)
        {
            _DMMVARIEvents_OnDrawWaveEvent e = new _DMMVARIEvents_OnDrawWaveEvent(wCount, pArray1, pArray2);
            this.parent.RaiseOnOnDrawWave(this.parent, e);
            // The write-back has to follow the raise call; done earlier, it would return the
            // caller's original values and drop any handler change.
            pArray1 = e.pArray1;
            pArray2 = e.pArray2;
        }       

        public virtual void OnDrawFFT(short wCount, ref int pArray)
        {
            _DMMVARIEvents_OnDrawFFTEvent e = new _DMMVARIEvents_OnDrawFFTEvent(wCount, pArray);
            this.parent.RaiseOnOnDrawFFT(this.parent, e);
            pArray = e.pArray;
        }
        
        /// <summary>
        /// The same copy-in, raise, copy-back sequence as OnDrawWave, applied to a single short.
        /// </summary>
        public virtual void OnGetTxChar(ref short wChar)
        {
            _DMMVARIEvents_OnGetTxCharEvent e = new _DMMVARIEvents_OnGetTxCharEvent(wChar);
            this.parent.RaiseOnOnGetTxChar(this.parent, e);
            wChar = e.wChar;
        }
        
        /// <summary>
        /// This and the other callbacks without ref parameters are one-way: the argument object is
        /// built, raised and discarded.
        /// </summary>
        public virtual void OnPTT(short wTX)
        {
            _DMMVARIEvents_OnPTTEvent e = new _DMMVARIEvents_OnPTTEvent(wTX);
            this.parent.RaiseOnOnPTT(this.parent, e);
        }
        
        public virtual void OnTxState(short wState)
        {
            _DMMVARIEvents_OnTxStateEvent e = new _DMMVARIEvents_OnTxStateEvent(wState);
            this.parent.RaiseOnOnTxState(this.parent, e);
        }
        
        public virtual void OnPlayBack(short wStat)
        {
            _DMMVARIEvents_OnPlayBackEvent e = new _DMMVARIEvents_OnPlayBackEvent(wStat);
            this.parent.RaiseOnOnPlayBack(this.parent, e);
        }
        
        public virtual void OnSpeed(short nIndex, double dblSpeed)
        {
            _DMMVARIEvents_OnSpeedEvent e = new _DMMVARIEvents_OnSpeedEvent(nIndex, dblSpeed);
            this.parent.RaiseOnOnSpeed(this.parent, e);
        }
        
        /// <summary>
        /// pArray is the only argument, and it is copied back after the raise call.
        /// </summary>
        public virtual void OnClockAdjust(ref int pArray)
        {
            _DMMVARIEvents_OnClockAdjustEvent e = new _DMMVARIEvents_OnClockAdjustEvent(pArray);
            this.parent.RaiseOnOnClockAdjust(this.parent, e);
            pArray = e.pArray;
        }
        
        public virtual void OnTiming(short nIndex, int dwTiming, short wUnit)
        {
            _DMMVARIEvents_OnTimingEvent e = new _DMMVARIEvents_OnTimingEvent(nIndex, dwTiming, wUnit);
            this.parent.RaiseOnOnTiming(this.parent, e);
        }
        
        public virtual void OnTxCarrier(short wFreq)
        {
            _DMMVARIEvents_OnTxCarrierEvent e = new _DMMVARIEvents_OnTxCarrierEvent(wFreq);
            this.parent.RaiseOnOnTxCarrier(this.parent, e);
        }
        
        public virtual void OnRxCarrier(short nIndex, short wFreq)
        {
            _DMMVARIEvents_OnRxCarrierEvent e = new _DMMVARIEvents_OnRxCarrierEvent(nIndex, wFreq);
            this.parent.RaiseOnOnRxCarrier(this.parent, e);
        }
         
        public virtual void OnNET(short bNET)
        {
            _DMMVARIEvents_OnNETEvent e = new _DMMVARIEvents_OnNETEvent(bNET);
            this.parent.RaiseOnOnNET(this.parent, e);
        }
        
        /// <summary>
        /// The mode string is handed on unchanged; no handler result flows back.
        /// </summary>
        public virtual void OnMode(short nIndex, short mIndex, string strMode)
        {
            _DMMVARIEvents_OnModeEvent e = new _DMMVARIEvents_OnModeEvent(nIndex, mIndex, strMode);
            this.parent.RaiseOnOnMode(this.parent, e);
        }
        
        public virtual void OnRxChar(short nIndex, string strChar, short wChar)
        {
            _DMMVARIEvents_OnRxCharEvent e = new _DMMVARIEvents_OnRxCharEvent(nIndex, strChar, wChar);
            this.parent.RaiseOnOnRxChar(this.parent, e);
        }
 
        /// <summary>
        /// The error code is forwarded as a short with no interpretation here.
        /// </summary>
        public virtual void OnError(short nErrorCode)
        {
            _DMMVARIEvents_OnErrorEvent e = new _DMMVARIEvents_OnErrorEvent(nErrorCode);
            this.parent.RaiseOnOnError(this.parent, e);
        }
    }
}
