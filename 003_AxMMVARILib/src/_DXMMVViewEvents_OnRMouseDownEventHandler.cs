using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnRMouseDownEventHandler(object sender, _DXMMVViewEvents_OnRMouseDownEvent e);

}
