using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnRMouseUpEventHandler(object sender, _DXMMVViewEvents_OnRMouseUpEvent e);

}
