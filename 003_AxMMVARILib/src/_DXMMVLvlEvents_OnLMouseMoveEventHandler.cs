using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnLMouseMoveEventHandler(object sender, _DXMMVLvlEvents_OnLMouseMoveEvent e);

}
