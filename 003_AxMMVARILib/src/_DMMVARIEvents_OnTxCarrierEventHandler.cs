using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnTxCarrierEventHandler(object sender, _DMMVARIEvents_OnTxCarrierEvent e);

}
