using System;

namespace AxMMVARILib
{
    //------------------------------------------------------------
    //Delegate declaration.
    //------------------------------------------------------------

    public delegate void _DMMVARIEvents_OnDrawFFTEventHandler(object sender, _DMMVARIEvents_OnDrawFFTEvent e);

}
