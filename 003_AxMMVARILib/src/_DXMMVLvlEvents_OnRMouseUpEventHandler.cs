using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnRMouseUpEventHandler(object sender, _DXMMVLvlEvents_OnRMouseUpEvent e);

}
