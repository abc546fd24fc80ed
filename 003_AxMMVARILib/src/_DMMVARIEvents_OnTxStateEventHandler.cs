using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnTxStateEventHandler(object sender, _DMMVARIEvents_OnTxStateEvent e);

}
