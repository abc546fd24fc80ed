using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnModeEventHandler(object sender, _DMMVARIEvents_OnModeEvent e);

}
