/*
 * Receives calls from a COM event source for the view mouse events and forwards each call to the
 * matching delegate field when that field is set. Each handler method checks only its own delegate
 * for null and does nothing when it is null, so a helper with one delegate assigned reacts to just
 * that event. The cookie field holds the value identifying this helper's advise connection, for a
 * later Unadvise. The attributes hide the class in the type library and stop a class interface
 * from being generated, so COM sees the class only through _DXMMVViewEvents.
 */
namespace MMVARILib
{
    using System.Runtime.InteropServices;
    
    [TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    sealed public class _DXMMVViewEvents_SinkHelper : object, _DXMMVViewEvents
    {
        /// <summary>
        /// The delegate fields are public so that the code advising the helper can assign the one
        /// it needs; each stays null until assigned.
        /// </summary>
        public _DXMMVViewEvents_OnLMouseDownEventHandler m_OnLMouseDownDelegate;
        
        public _DXMMVViewEvents_OnLMouseUpEventHandler m_OnLMouseUpDelegate;
        
        public _DXMMVViewEvents_OnLMouseMoveEventHandler m_OnLMouseMoveDelegate;
        
        public _DXMMVViewEvents_OnRMouseDownEventHandler m_OnRMouseDownDelegate;
        
        public _DXMMVViewEvents_OnRMouseMoveEventHandler m_OnRMouseMoveDelegate;
        
        public _DXMMVViewEvents_OnRMouseUpEventHandler m_OnRMouseUpDelegate;
        
        public _DXMMVViewEvents_OnWindowsLMouseDownEventHandler m_OnWindowsLMouseDownDelegate;
        
        public _DXMMVViewEvents_OnWindowsLMouseUpEventHandler m_OnWindowsLMouseUpDelegate;
        
        public _DXMMVViewEvents_OnWindowsRMouseUpEventHandler m_OnWindowsRMouseUpDelegate;
        
        public _DXMMVViewEvents_OnWindowsRMouseDownEventHandler m_OnWindowsRMouseDownDelegate;
        
        public _DXMMVViewEvents_OnWindowsMouseMoveEventHandler m_OnWindowsMouseMoveDelegate;
        
        public _DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler m_OnWindowsLMouseDblClkDelegate;
        
        /// <summary>
        /// Advise cookie for this helper; the constructor sets it to zero.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The null check drops the event when no delegate is assigned; an exception thrown by the
        /// delegate is not caught here.
        /// </summary>
        public void OnLMouseDown(short a)
        {
            if ((m_OnLMouseDownDelegate != null))
            {
                m_OnLMouseDownDelegate(a);
            }
        }
        
        public void OnLMouseUp(short a)
        {
            if ((m_OnLMouseUpDelegate != null))
            {
                m_OnLMouseUpDelegate(a);
            }
        }
        
        public void OnLMouseMove(short a)
        {
            if ((m_OnLMouseMoveDelegate != null))
            {
                m_OnLMouseMoveDelegate(a);
            }
        }
        
        public void OnRMouseDown(short a)
        {
            if ((m_OnRMouseDownDelegate != null))
            {
                m_OnRMouseDownDelegate(a);
            }
        }
        
        public void OnRMouseMove(short a)
        {
            if ((m_OnRMouseMoveDelegate != null))
            {
                m_OnRMouseMoveDelegate(a);
            }
        }
        
        public void OnRMouseUp(short a)
        {
            if ((m_OnRMouseUpDelegate != null))
            {
                m_OnRMouseUpDelegate(a);
            }
        }
        
        /// <summary>
        /// The Windows-prefixed events pass their two short values through unchanged and in the
        /// same order.
        /// </summary>
        public void OnWindowsLMouseDown(short a, short b)
        {
            if ((m_OnWindowsLMouseDownDelegate != null))
            {
                m_OnWindowsLMouseDownDelegate(a, b);
            }
        }
        
        public void OnWindowsLMouseUp(short a, short b)
        {
            if ((m_OnWindowsLMouseUpDelegate != null))
            {
                m_OnWindowsLMouseUpDelegate(a, b);
            }
        }
        
        public void OnWindowsRMouseUp(short a, short b)
        {
            if ((m_OnWindowsRMouseUpDelegate != null))
            {
                m_OnWindowsRMouseUpDelegate(a, b);
            }
        }
        
        public void OnWindowsRMouseDown(short a, short b)
        {
            if ((m_OnWindowsRMouseDownDelegate != null))
            {
                m_OnWindowsRMouseDownDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Unlike the other events, this one carries an int ahead of its two shorts, and all three
        /// are passed through in order.
        /// </summary>
        public void OnWindowsMouseMove(int a, short b, short c)
        {
            if ((m_OnWindowsMouseMoveDelegate != null))
            {
                m_OnWindowsMouseMoveDelegate(a, b, c);
            }
        }
        
        public void OnWindowsLMouseDblClk(short a, short b)
        {
            if ((m_OnWindowsLMouseDblClkDelegate != null))
            {
                m_OnWindowsLMouseDblClkDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Being internal, this constructor can be called only from this assembly. It sets every
        /// delegate to null and the cookie to zero, which are also the field defaults, so a new
        /// helper forwards no event.
        /// </summary>
        internal _DXMMVViewEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnLMouseDownDelegate = null;
            m_OnLMouseUpDelegate = null;
            m_OnLMouseMoveDelegate = null;
            m_OnRMouseDownDelegate = null;
            m_OnRMouseMoveDelegate = null;
            m_OnRMouseUpDelegate = null;
            m_OnWindowsLMouseDownDelegate = null;
            m_OnWindowsLMouseUpDelegate = null;
            m_OnWindowsRMouseUpDelegate = null;
            m_OnWindowsRMouseDownDelegate = null;
            m_OnWindowsMouseMoveDelegate = null;
            m_OnWindowsLMouseDblClkDelegate = null;
        }
    }
}
