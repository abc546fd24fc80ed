using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsMouseMoveEventHandler(object sender, _DXMMVViewEvents_OnWindowsMouseMoveEvent e);

}
