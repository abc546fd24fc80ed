/*
 * Carries the dwFlag, wX and wY values of an OnWindowsMouseMove view event, copied in unchanged by
 * the constructor.
 */
namespace AxMMVARILib
{
    //------------------------------------------------------------
    //The class which carries the event arguments.
    //------------------------------------------------------------

    public class _DXMMVViewEvents_OnWindowsMouseMoveEvent
    {

        /// <summary>
        /// Held as a full int, unlike the two short coordinates; no meaning is applied to it here.
        /// </summary>
        public int dwFlag;

        public short wX;

        public short wY;

        public _DXMMVViewEvents_OnWindowsMouseMoveEvent(int dwFlag, short wX, short wY)
        {

            this.dwFlag = dwFlag;

            this.wX = wX;

            this.wY = wY;
        }

    }
}
