// Stands in for the MMVARI sound-card modem ActiveX control (MMVARILib.MMVARIClass), which cannot
// be had here: no COM, no sound card. It has no DSP: it keeps what is set (per channel for the
// indexed properties) and answers what is read; it hears nothing, so it reports no signal; while
// the sound runs (bActive) it raises OnDrawFFT on a timer with a flat spectrum; and it loops
// transmission back: the characters handed to SendChar or SendText go out one a tick while it
// transmits (SetTX) and come back as OnRxChar on channel 0, with OnPTT and OnTxState as the
// transmit state changes. Each modem is found by the dwHandle it hands out (FromHandle), as the view
// and level-meter stand-ins that draw for it find it.
namespace MMVARIStandIn
{
    using System;
    using System.Collections.Concurrent;
    using System.Collections.Generic;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Threading;
    using System.Windows.Forms;
    using MMVARILib;

    [Guid("9C0D49DD-5C05-456D-916B-98C4CF63172F")]
    public class MMVARI : _DMMVARI, IEventSource
    {
        /// <summary>
        /// The modes the modem works, as strMode takes them and OnMode reports them.
        /// </summary>
        private static readonly string[] modes = { "bpsk", "rtty-L", "rtty-U", "mfsk-L", "mfsk-U", "qpsk-L", "qpsk-U", "GMSK" };

        private static int handles;

        private static readonly ConcurrentDictionary<int, MMVARI> byHandle = new ConcurrentDictionary<int, MMVARI>();

        private readonly IndexedValues values = new IndexedValues();

        private readonly List<short> notches = new List<short>();

        private readonly Queue<short> sending = new Queue<short>();

        /// <summary>
        /// The spectrum that OnDrawFFT hands out: flat, as nothing is heard.
        /// </summary>
        private readonly int[] fft = new int[2048];

        private readonly System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer { Interval = 100 };

        private MMVX_TXSTATE txState = MMVX_TXSTATE.txstateRX;

        /// <summary>
        /// The custom filter's pass band, kept as set; with no DSP nothing is filtered.
        /// </summary>
        private double[] filter;

        public MMVARI()
        {
            Sinks = new List<object>();
            dwHandle = Interlocked.Increment(ref handles);
            byHandle[dwHandle] = this;
            bActive = 1;
            timer.Tick += Tick;
            timer.Start();
        }

        public IList<object> Sinks { get; private set; }

        /// <summary>
        /// The modem that handed out dwHandle, or null once it is disposed.
        /// </summary>
        public static MMVARI FromHandle(int dwHandle)
        {
            MMVARI modem;
            return byHandle.TryGetValue(dwHandle, out modem) ? modem : null;
        }

        public short wModGain { get; set; }
        public string strPTTPort { get; set; }
        public short wCWSpeed { get; set; }
        public double dblSampleFreq { get; set; }
        public short bHPF { get; set; }
        public short wSoundRxFIFO { get; set; }
        public short wSoundTxFIFO { get; set; }
        public short bMetricSqMFSK { get; set; }
        public short bTreatCenterMFSK { get; set; }
        public short bCOMFSKINV { get; set; }
        public short wAFCLevel { get; set; }
        public short wAFCWidth { get; set; }
        public short bATC { get; set; }
        public double dblTxOffset { get; set; }
        public string strSoundID { get; set; }
        public short bActive { get; set; }
        public double dblTxShift { get; set; }
        public short wFFTType { get; set; }
        public short bNET { get; set; }
        public int dwHandle { get; private set; }

        public short wModeMax
        {
            get { return (short)modes.Length; }
        }

        public string strVersion
        {
            get { return "stand-in (no sound card)"; }
        }

        public string get_strModeList(short nIndex)
        {
            return modes[nIndex];
        }

        public string get_strMode(short nIndex) { return values.Get(nIndex, modes[0]); }
        public double get_dblSpeed(short nIndex) { return values.Get(nIndex, 31.25); }
        public short get_wRxCarrier(short nIndex) { return values.Get<short>(nIndex); }
        public short get_bRxEnabled(short nIndex) { return values.Get<short>(nIndex); }
        public short get_wSQLevel(short nIndex) { return values.Get<short>(nIndex); }
        public short get_wCharset(short nIndex) { return values.Get<short>(nIndex); }
        public short get_bAFC(short nIndex) { return values.Get<short>(nIndex); }
        public short get_bUOS(short nIndex) { return values.Get<short>(nIndex); }
        public double get_dblRxShift(short nIndex) { return values.Get<double>(nIndex); }
        public short get_wMode(short nIndex) { return values.Get<short>(nIndex); }
        public short get_bPTTLines(short nLine) { return values.Get<short>(nLine); }
        public short get_bRTTYFFT(short nIndex) { return values.Get<short>(nIndex); }

        public void set_dblSpeed(short nIndex, double p1) { values.Set(nIndex, p1); }
        public void set_wRxCarrier(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_bRxEnabled(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_wSQLevel(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_wCharset(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_bAFC(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_bUOS(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_dblRxShift(short nIndex, double p1) { values.Set(nIndex, p1); }
        public void set_wMode(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_bPTTLines(short nLine, short p1) { values.Set(nLine, p1); }
        public void set_bRTTYFFT(short nIndex, short p1) { values.Set(nIndex, p1); }

        /// <summary>
        /// A channel that changes its mode reports it with OnMode.
        /// </summary>
        public void set_strMode(short nIndex, string p1)
        {
            if (p1 == get_strMode(nIndex))
            {
                return;
            }
            values.Set(nIndex, p1);
            this.Fire<_DMMVARIEvents>(sink => sink.OnMode(nIndex, (short)Array.IndexOf(modes, p1), p1));
        }

        /// <summary>
        /// Nothing is heard: no squelch opens, no signal stands above the noise.
        /// </summary>
        public short get_bSQ(short nIndex) { return 0; }
        public short get_wSN(short nIndex) { return 0; }

        public short get_wNotches(short nIndex)
        {
            return nIndex >= 0 && nIndex < notches.Count ? notches[nIndex] : (short)0;
        }

        public void set_wNotches(short nIndex, short p1)
        {
            if (nIndex >= 0 && nIndex < notches.Count)
            {
                notches[nIndex] = p1;
            }
        }

        public void AddNotchFreq(short wFreq) { notches.Add(wFreq); }
        public void DeleteNotch(short nIndex) { notches.RemoveAt(nIndex); }
        public short FindNotchFreq(short wFreq) { return (short)notches.IndexOf(wFreq); }

        public bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB)
        {
            filter = new[] { dblFC1, dblFC2 };
            return true;
        }

        public void DeleteCustomFilter()
        {
            filter = null;
        }

        public void SetClockAdjust(short wTone, double dblSampleFreq)
        {
            this.dblSampleFreq = dblSampleFreq;
        }

        /// <summary>
        /// Queues one character to send; returns how many wait.
        /// </summary>
        public short SendChar(short wChar)
        {
            sending.Enqueue(wChar);
            return (short)sending.Count;
        }

        public short SendText(string strText)
        {
            foreach (char c in strText)
            {
                sending.Enqueue((short)c);
            }
            return (short)sending.Count;
        }

        public string GetSendText()
        {
            return new string(sending.Select(c => (char)c).ToArray());
        }

        /// <summary>
        /// cmdtxTX (or CW, TONE) keys up; cmdtxREQRX goes back to receive once all that waits is
        /// sent; cmdtxRX goes back at once and drops what waits.
        /// </summary>
        public void SetTX(short wCmd)
        {
            switch ((MMVX_TXCMD)wCmd)
            {
                case MMVX_TXCMD.cmdtxRX:
                    sending.Clear();
                    SetTxState(MMVX_TXSTATE.txstateRX);
                    break;
                case MMVX_TXCMD.cmdtxREQRX:
                    if (txState != MMVX_TXSTATE.txstateRX)
                    {
                        SetTxState(MMVX_TXSTATE.txstateREQRX);
                    }
                    break;
                case MMVX_TXCMD.cmdtxTONE:
                    SetTxState(MMVX_TXSTATE.txstateTONE);
                    break;
                default:
                    SetTxState(MMVX_TXSTATE.txstateTX);
                    break;
            }
        }

        private void SetTxState(MMVX_TXSTATE state)
        {
            if (state == txState)
            {
                return;
            }
            bool wasKeyed = txState != MMVX_TXSTATE.txstateRX;
            bool keyed = state != MMVX_TXSTATE.txstateRX;
            txState = state;
            if (keyed && !wasKeyed)
            {
                this.Fire<_DMMVARIEvents>(sink => sink.OnPTT(1));
            }
            this.Fire<_DMMVARIEvents>(sink => sink.OnTxState((short)state));
            if (wasKeyed && !keyed)
            {
                this.Fire<_DMMVARIEvents>(sink => sink.OnPTT(0));
            }
        }

        /// <summary>
        /// One tick of the sound: while transmitting, the next waiting character goes out and is
        /// heard back on channel 0; then the spectrum is handed out for drawing.
        /// </summary>
        private void Tick(object sender, EventArgs e)
        {
            if (bActive == 0)
            {
                return;
            }
            if (txState != MMVX_TXSTATE.txstateRX && sending.Count > 0)
            {
                short c = sending.Dequeue();
                this.Fire<_DMMVARIEvents>(sink => sink.OnRxChar(0, ((char)c).ToString(), c));
            }
            else if (txState == MMVX_TXSTATE.txstateREQRX)
            {
                SetTxState(MMVX_TXSTATE.txstateRX);
            }
            this.Fire<_DMMVARIEvents>(sink => sink.OnDrawFFT((short)fft.Length, ref fft[0]));
        }

        public void Dispose()
        {
            timer.Dispose();
            Sinks.Clear();
            MMVARI gone;
            byHandle.TryRemove(dwHandle, out gone);
        }

        private static NotSupportedException NotHere([CallerMemberName] string member = null)
        {
            return new NotSupportedException(member + " is not in the stand-in modem");
        }

        public bool PlayBack(short wSec) { throw NotHere(); }
        public void AboutBox() { throw NotHere(); }
        public void AttachLongArray(ref int pDist, ref int pSrc, short wSize) { throw NotHere(); }
        public bool CreateCustomFilter(short nTaps, ref double pCoeff) { throw NotHere(); }
        public bool CreateCustomFilterByIDFT(short nTaps, ref double pFreqSamp, short wDB) { throw NotHere(); }
        public bool CreateVaricodeList(string strName) { throw NotHere(); }
        public void SendTone() { throw NotHere(); }
        public void AdjustClock(short wWidth) { throw NotHere(); }
        public string GetVariType(short nIndex) { throw NotHere(); }
        public short SendCWID(string strText) { throw NotHere(); }
        public short ReadFFT(ref int pArray, short wCount) { throw NotHere(); }
        public short get_bSync(short nIndex) { throw NotHere(); }
        public double get_dblFreqError(short nIndex) { throw NotHere(); }
        public double get_dblBandWidth(short nIndex) { throw NotHere(); }
        public short get_wMetricMFSK(short nIndex, short nPhase) { throw NotHere(); }
        public short get_bCodeMM(short nIndex) { throw NotHere(); }
        public short get_bOverLevel(short nIndex) { throw NotHere(); }
        public short get_wRxCenter(short nIndex) { throw NotHere(); }
        public short get_bCodeBAUDOT(short nIndex) { throw NotHere(); }
        public bool CalcCustomCharacteristic(ref double pAmp, ref double pPhase, short wWidth, short wMaxFreq) { throw NotHere(); }
    }
}
