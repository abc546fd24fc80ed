using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler(object sender, _DXMMVViewEvents_OnWindowsLMouseDblClkEvent e);

}
