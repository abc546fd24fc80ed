using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnRxCharEventHandler(object sender, _DMMVARIEvents_OnRxCharEvent e);

}
