using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnLMouseUpEventHandler(object sender, _DXMMVLvlEvents_OnLMouseUpEvent e);

}
