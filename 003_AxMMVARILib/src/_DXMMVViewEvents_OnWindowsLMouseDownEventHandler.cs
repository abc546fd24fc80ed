using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsLMouseDownEventHandler(object sender, _DXMMVViewEvents_OnWindowsLMouseDownEvent e);

}
