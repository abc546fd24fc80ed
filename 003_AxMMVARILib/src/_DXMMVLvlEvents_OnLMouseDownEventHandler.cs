using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DXMMVLvlEvents_OnLMouseDownEventHandler(object sender, _DXMMVLvlEvents_OnLMouseDownEvent e);

}
