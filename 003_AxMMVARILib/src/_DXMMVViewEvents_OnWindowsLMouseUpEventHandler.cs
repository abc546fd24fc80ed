using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsLMouseUpEventHandler(object sender, _DXMMVViewEvents_OnWindowsLMouseUpEvent e);

}
