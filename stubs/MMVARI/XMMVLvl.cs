// Stands in for the MMVARI level-meter ActiveX control (MMVARILib.XMMVLvlClass), which cannot be
// had here: no COM. It keeps what is set, draws a blank meter on each Draw (no signal is heard),
// and a left click sets the squelch: the level under the mouse, 0 at the bottom to MaxLevel at the
// top (3000, 30 dB in the modem's hundredths of a dB S/N, until set), becomes the wSQLevel of the
// channel the meter last drew (Draw(dwHandle, nIndex)) on that modem, then OnLMouseUp reports it.
namespace MMVARIStandIn
{
    using System.Collections.Generic;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MMVARILib;

    [Guid("438EF93A-939D-4B6B-93A7-DF09049B8514")]
    public class XMMVLvl : Control, _DXMMVLvl, IEventSource
    {
        /// <summary>
        /// The dwHandle of the modem and the channel the meter last drew.
        /// </summary>
        private int drawnFor;

        private short drawnIndex;

        public XMMVLvl()
        {
            Sinks = new List<object>();
            base.BackColor = Color.Black;
            MaxLevel = 3000;
        }

        public IList<object> Sinks { get; private set; }

        public short MaxLevel { get; set; }
        public uint OverColor { get; set; }
        public uint UnlockColor { get; set; }
        public uint OnColor { get; set; }
        public uint OffColor { get; set; }
        public uint LineColor { get; set; }
        public uint TxColor { get; set; }
        public short BorderStyle { get; set; }

        uint _DXMMVLvl.BackColor
        {
            get { return unchecked((uint)ColorTranslator.ToOle(BackColor)); }
            set { BackColor = ColorTranslator.FromOle(unchecked((int)value)); }
        }

        public int hWnd
        {
            get { return Handle.ToInt32(); }
            set { throw new System.NotSupportedException("A window handle cannot be set"); }
        }

        public void Clear() { Invalidate(); }
        public void Draw(int dwHandle, short nIndex)
        {
            drawnFor = dwHandle;
            drawnIndex = nIndex;
            Invalidate();
        }
        public void DrawCustom(short wSig, short wSq, short fOver) { Invalidate(); }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Left)
            {
                short level = (short)((ClientSize.Height - e.Y) * MaxLevel / System.Math.Max(1, ClientSize.Height));
                MMVARI modem = MMVARI.FromHandle(drawnFor);
                if (modem != null)
                    modem.set_wSQLevel(drawnIndex, level);
                this.Fire<_DXMMVLvlEvents>(sink => sink.OnLMouseUp(level));
            }
        }
    }
}
