using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnRMouseMoveEventHandler(object sender, _DXMMVViewEvents_OnRMouseMoveEvent e);

}
