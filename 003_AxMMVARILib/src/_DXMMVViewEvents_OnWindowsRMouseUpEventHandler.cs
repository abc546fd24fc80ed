using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsRMouseUpEventHandler(object sender, _DXMMVViewEvents_OnWindowsRMouseUpEvent e);

}
