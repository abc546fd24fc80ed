using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnNETEventHandler(object sender, _DMMVARIEvents_OnNETEvent e);

}
