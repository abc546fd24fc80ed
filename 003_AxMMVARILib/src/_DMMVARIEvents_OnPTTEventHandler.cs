using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnPTTEventHandler(object sender, _DMMVARIEvents_OnPTTEvent e);

}
