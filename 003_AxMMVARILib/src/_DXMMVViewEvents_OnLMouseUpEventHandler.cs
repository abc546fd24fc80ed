using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnLMouseUpEventHandler(object sender, _DXMMVViewEvents_OnLMouseUpEvent e);

}
