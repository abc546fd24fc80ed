/*
 * Receives the view control's COM events through the _DXMMVViewEvents interface and forwards each
 * one to the owning AxXMMVView. Each callback copies its arguments into a new argument object of
 * the matching type. It then calls the view's RaiseOnOn... method for that event. The only state
 * is the parent reference set at construction, so one instance serves one view.
 */
using System;
using System.Runtime.InteropServices;
using MMVARILib;

namespace AxMMVARILib
{
    /// <summary>
    /// With no class interface generated, COM clients reach this object only through the event
    /// interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxXMMVViewEventMulticaster : MMVARILib._DXMMVViewEvents
    {
        /// <summary>
        /// Target of every forwarded event; assigned only by the constructor.
        /// </summary>
        private AxXMMVView parent;

        /// <summary>
        /// The parent is not checked here; a null value surfaces as a NullReferenceException when
        /// the first event arrives.
        /// </summary>
        public AxXMMVViewEventMulticaster(AxXMMVView parent)
        {
            this.parent = parent;
        }

        //---------------------------------------------------
        //Delegate the event to the sink implemented by user.
        //---------------------------------------------------



        public virtual void OnLMouseDown(short wFreq)
        {

            _DXMMVViewEvents_OnLMouseDownEvent e = new _DXMMVViewEvents_OnLMouseDownEvent(wFreq);

            // Passes the view, not this multicaster, as the first argument, together with a fresh
            // argument object for each call.
            parent.RaiseOnOnLMouseDown(parent, e);

        }


        /// <summary>
        /// Like every handler here this is virtual, so a subclass can override one event and
        /// intercept it before it reaches the view.
        /// </summary>
        public virtual void OnLMouseUp(short wFreq)
        {

            _DXMMVViewEvents_OnLMouseUpEvent e = new _DXMMVViewEvents_OnLMouseUpEvent(wFreq);

            parent.RaiseOnOnLMouseUp(parent, e);

        }


        public virtual void OnLMouseMove(short wFreq)
        {

            _DXMMVViewEvents_OnLMouseMoveEvent e = new _DXMMVViewEvents_OnLMouseMoveEvent(wFreq);

            parent.RaiseOnOnLMouseMove(parent, e);

        }


        public virtual void OnRMouseDown(short wFreq)
        {

            _DXMMVViewEvents_OnRMouseDownEvent e = new _DXMMVViewEvents_OnRMouseDownEvent(wFreq);

            parent.RaiseOnOnRMouseDown(parent, e);

        }


        public virtual void OnRMouseMove(short wFreq)
        {

            _DXMMVViewEvents_OnRMouseMoveEvent e = new _DXMMVViewEvents_OnRMouseMoveEvent(wFreq);

            parent.RaiseOnOnRMouseMove(parent, e);

        }


        public virtual void OnRMouseUp(short wFreq)
        {

            _DXMMVViewEvents_OnRMouseUpEvent e = new _DXMMVViewEvents_OnRMouseUpEvent(wFreq);

            parent.RaiseOnOnRMouseUp(parent, e);

        }


        public virtual void OnWindowsLMouseDown(short wX, short wY)
        {

            _DXMMVViewEvents_OnWindowsLMouseDownEvent e = new _DXMMVViewEvents_OnWindowsLMouseDownEvent(wX, wY);

            parent.RaiseOnOnWindowsLMouseDown(parent, e);

        }


        public virtual void OnWindowsLMouseUp(short wX, short wY)
        {

            _DXMMVViewEvents_OnWindowsLMouseUpEvent e = new _DXMMVViewEvents_OnWindowsLMouseUpEvent(wX, wY);

            parent.RaiseOnOnWindowsLMouseUp(parent, e);

        }


        public virtual void OnWindowsRMouseUp(short wX, short wY)
        {

            _DXMMVViewEvents_OnWindowsRMouseUpEvent e = new _DXMMVViewEvents_OnWindowsRMouseUpEvent(wX, wY);

            parent.RaiseOnOnWindowsRMouseUp(parent, e);

        }


        public virtual void OnWindowsRMouseDown(short wX, short wY)
        {

            _DXMMVViewEvents_OnWindowsRMouseDownEvent e = new _DXMMVViewEvents_OnWindowsRMouseDownEvent(wX, wY);

            parent.RaiseOnOnWindowsRMouseDown(parent, e);

        }


        public virtual void OnWindowsMouseMove(int dwFlag, short wX, short wY)
        {

            // dwFlag is passed along as an int without interpretation, next to the two short
            // coordinates.
            _DXMMVViewEvents_OnWindowsMouseMoveEvent e = new _DXMMVViewEvents_OnWindowsMouseMoveEvent(dwFlag, wX, wY);

            parent.RaiseOnOnWindowsMouseMove(parent, e);

        }


        public virtual void OnWindowsLMouseDblClk(short wX, short wY)
        {

            _DXMMVViewEvents_OnWindowsLMouseDblClkEvent e = new _DXMMVViewEvents_OnWindowsLMouseDblClkEvent(wX, wY);

            parent.RaiseOnOnWindowsLMouseDblClk(parent, e);

        }


    }
}
