/*
 * Carries the wX and wY values of an OnWindowsRMouseUp view event, copied in unchanged by the
 * constructor.
 */
namespace AxMMVARILib
{
    //------------------------------------------------------------
    //The class which carries the event arguments.
    //------------------------------------------------------------

    public class _DXMMVViewEvents_OnWindowsRMouseUpEvent
    {

        /// <summary>
        /// Each coordinate is a short, limited to -32768 through 32767.
        /// </summary>
        public short wX;

        public short wY;

        public _DXMMVViewEvents_OnWindowsRMouseUpEvent(short wX, short wY)
        {

            this.wX = wX;

            this.wY = wY;
        }

    }
}
