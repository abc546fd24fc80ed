using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnLMouseMoveEventHandler(object sender, _DXMMVViewEvents_OnLMouseMoveEvent e);

}
