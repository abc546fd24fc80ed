using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnClockAdjustEventHandler(object sender, _DMMVARIEvents_OnClockAdjustEvent e);


}
