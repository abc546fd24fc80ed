using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnRxCarrierEventHandler(object sender, _DMMVARIEvents_OnRxCarrierEvent e);

}
