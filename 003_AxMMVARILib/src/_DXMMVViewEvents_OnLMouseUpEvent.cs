/*
 * Carries the wFreq value of an OnLMouseUp view event, which the constructor copies in unchanged.
 */
namespace AxMMVARILib
{
    //------------------------------------------------------------
    //The class which carries the event arguments.
    //------------------------------------------------------------

    public class _DXMMVViewEvents_OnLMouseUpEvent
    {

        /// <summary>
        /// Public and writable, so any handler can alter it.
        /// </summary>
        public short wFreq;

        public _DXMMVViewEvents_OnLMouseUpEvent(short wFreq)
        {

            this.wFreq = wFreq;
        }

    }
}
