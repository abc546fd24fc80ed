// Stands in for the MMVARI view ActiveX control (MMVARILib.XMMVViewClass: waterfall, spectrum and
// frequency-error views), which cannot be had here: no COM. It keeps what is set, draws a blank
// picture on each Draw (there is no sound to show), and a left click tunes: it moves the receive
// carrier of channel 0 of the modem it last drew for (the dwHandle handed to Draw, DrawWave,
// DrawFreqErr or DrawSmallWater) to the audio frequency under the mouse, then reports that
// frequency with OnLMouseUp (a right click only reports it, with OnRMouseUp), the shown band being
// wWidthFreq Hz wide from the left edge.
namespace MMVARIStandIn
{
    using System.Collections.Generic;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MMVARILib;

    [Guid("702CBF07-C159-44F2-B8A6-DF8EA1001E08")]
    public class XMMVView : Control, _DXMMVView, IEventSource
    {
        private readonly IndexedValues values = new IndexedValues();

        /// <summary>
        /// The dwHandle of the modem the view last drew for.
        /// </summary>
        private int drawnFor;

        public XMMVView()
        {
            Sinks = new List<object>();
            BackColor = Color.Black;
            wWidthFreq = 3000;
        }

        public IList<object> Sinks { get; private set; }

        public short bWaterAGC { get; set; }
        public short bShowSync { get; set; }
        public short bShowErrorMsg { get; set; }
        public short wWidthFreq { get; set; }
        public int dwFreqHz { get; set; }
        public double RadioFreq { get; set; }
        public short wCursorFreq { get; set; }

        public void Draw(int dwHandle) { DrawFor(dwHandle); }
        public void DrawWave(int dwHandle) { DrawFor(dwHandle); }
        public void DrawFreqErr(int dwHandle, short nIndex) { DrawFor(dwHandle); }
        public void DrawSmallWater(int dwHandle, short nIndex) { DrawFor(dwHandle); }
        public void ClearWater() { Invalidate(); }

        public uint get_ColorWater(short nIndex) { return values.Get<uint>(nIndex); }
        public uint get_ColorWave(short nIndex) { return values.Get<uint>(nIndex); }
        public uint get_ColorFFT(short nIndex) { return values.Get<uint>(nIndex); }
        public uint get_ColorFreqErr(short nIndex) { return values.Get<uint>(nIndex); }
        public uint get_WaterPalette(short nIndex) { return values.Get<uint>(nIndex); }
        public short get_wWaterLevel(short nIndex) { return values.Get<short>(nIndex); }
        public string get_strMsg(short nIndex) { return values.Get(nIndex, ""); }
        public string get_strErrorMsg(short nIndex) { return values.Get(nIndex, ""); }
        public string get_strSubChannels(short nIndex) { return values.Get(nIndex, ""); }

        public void set_ColorWater(short nIndex, uint p1) { values.Set(nIndex, p1); }
        public void set_ColorWave(short nIndex, uint p1) { values.Set(nIndex, p1); }
        public void set_ColorFFT(short nIndex, uint p1) { values.Set(nIndex, p1); }
        public void set_ColorFreqErr(short nIndex, uint p1) { values.Set(nIndex, p1); }
        public void set_WaterPalette(short nIndex, uint p1) { values.Set(nIndex, p1); }
        public void set_wWaterLevel(short nIndex, short p1) { values.Set(nIndex, p1); }
        public void set_strMsg(short nIndex, string p1) { values.Set(nIndex, p1); }
        public void set_strErrorMsg(short nIndex, string p1) { values.Set(nIndex, p1); }
        public void set_strSubChannels(short nIndex, string p1) { values.Set(nIndex, p1); }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            short wFreq = (short)(e.X * wWidthFreq / System.Math.Max(1, ClientSize.Width));
            if (e.Button == MouseButtons.Left)
            {
                MMVARI modem = MMVARI.FromHandle(drawnFor);
                if (modem != null)
                    modem.set_wRxCarrier(0, wFreq);
                this.Fire<_DXMMVViewEvents>(sink => sink.OnLMouseUp(wFreq));
            }
            else if (e.Button == MouseButtons.Right)
                this.Fire<_DXMMVViewEvents>(sink => sink.OnRMouseUp(wFreq));
        }

        private void DrawFor(int dwHandle)
        {
            drawnFor = dwHandle;
            Invalidate();
        }
    }
}
