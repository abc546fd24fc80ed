/*
 * Carries the wFreq value of an OnRMouseMove view event, which the constructor copies in
 * unchanged.
 */
namespace AxMMVARILib
{
    //------------------------------------------------------------
    //The class which carries the event arguments.
    //------------------------------------------------------------

    public class _DXMMVViewEvents_OnRMouseMoveEvent
    {

        /// <summary>
        /// Public and writable, so any handler can alter it.
        /// </summary>
        public short wFreq;

        public _DXMMVViewEvents_OnRMouseMoveEvent(short wFreq)
        {

            this.wFreq = wFreq;
        }

    }
}
