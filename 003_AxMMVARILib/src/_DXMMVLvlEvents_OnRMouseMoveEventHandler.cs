using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnRMouseMoveEventHandler(object sender, _DXMMVLvlEvents_OnRMouseMoveEvent e);

}
