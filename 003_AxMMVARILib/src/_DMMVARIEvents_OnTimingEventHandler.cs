using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnTimingEventHandler(object sender, _DMMVARIEvents_OnTimingEvent e);

}
