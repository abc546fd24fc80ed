using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVViewEvents_OnLMouseDownEventHandler(object sender, _DXMMVViewEvents_OnLMouseDownEvent e);

}
