using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnSpeedEventHandler(object sender, _DMMVARIEvents_OnSpeedEvent e);

}
