using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsRMouseDownEventHandler(object sender, _DXMMVViewEvents_OnWindowsRMouseDownEvent e);

}
