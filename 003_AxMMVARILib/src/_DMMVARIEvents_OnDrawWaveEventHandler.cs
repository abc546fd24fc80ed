using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnDrawWaveEventHandler(object sender, _DMMVARIEvents_OnDrawWaveEvent e);

}
