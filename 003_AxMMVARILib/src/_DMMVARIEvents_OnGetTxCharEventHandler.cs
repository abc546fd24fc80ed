using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnGetTxCharEventHandler(object sender, _DMMVARIEvents_OnGetTxCharEvent e);

}
