using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnErrorEventHandler(object sender, _DMMVARIEvents_OnErrorEvent e);

}
