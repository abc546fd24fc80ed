using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnRMouseDownEventHandler(object sender, _DXMMVLvlEvents_OnRMouseDownEvent e);

}
