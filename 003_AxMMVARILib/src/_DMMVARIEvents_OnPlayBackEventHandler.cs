using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnPlayBackEventHandler(object sender, _DMMVARIEvents_OnPlayBackEvent e);

}
