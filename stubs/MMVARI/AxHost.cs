// Stands in for System.Windows.Forms.AxHost, the host of ActiveX controls. Mono's AxHost cannot
// host anything (its CreateHandle, GetOcx and ConnectionPointCookie throw), and there is no COM
// here. This host is a plain Control: for the wrapper's CLSID it creates the stand-in class of
// this assembly that carries that GUID (as CreateObject would by ProgId), runs the wrapper's own
// AttachInterfaces and CreateSink, and its ConnectionPointCookie joins the wrapper's event
// multicaster to the stand-in. It lives in namespace AxMMVARILib, so that the wrappers' unqualified
// AxHost names it.
namespace AxMMVARILib
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MMVARIStandIn;

    [DesignTimeVisible(false), ToolboxItem(false)]
    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;

        private object instance;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// The stand-ins keep no persisted state, so whatever the designer hands over is only
        /// held; Nothing, as a form without a resource for it gives, is taken as it is.
        /// </summary>
        [Browsable(false), DefaultValue(null)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit()
        {
        }

        /// <summary>
        /// The control is created here already, not only with the window: the modem control sits
        /// on the form hidden, and the form sets its properties before it shows.
        /// </summary>
        public void EndInit()
        {
            CreateInstance();
        }

        public object GetOcx()
        {
            return instance;
        }

        protected override void CreateHandle()
        {
            CreateInstance();
            base.CreateHandle();
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected bool PropsValid()
        {
            return instance != null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && instance != null)
            {
                DetachSink();
                ((IDisposable)instance).Dispose();
                instance = null;
            }
            base.Dispose(disposing);
        }

        private void CreateInstance()
        {
            if (instance != null)
            {
                return;
            }
            foreach (Type type in typeof(AxHost).Assembly.GetTypes())
            {
                GuidAttribute guid = (GuidAttribute)Attribute.GetCustomAttribute(type, typeof(GuidAttribute));
                if (guid != null && new Guid(guid.Value) == clsid && typeof(IEventSource).IsAssignableFrom(type))
                {
                    instance = Activator.CreateInstance(type);
                    break;
                }
            }
            if (instance == null)
            {
                // What COM answers for a class that is not installed.
                throw new COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
            }
            // A control with a window of its own fills the host, as an in-place active control does.
            Control window = instance as Control;
            if (window != null)
            {
                window.Dock = DockStyle.Fill;
                Controls.Add(window);
            }
            AttachInterfaces();
            CreateSink();
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle(unchecked((int)color));
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return unchecked((uint)ColorTranslator.ToOle(color));
        }

        protected static Font GetFontFromIFont(object font)
        {
            return font == null ? null : ((OleFont)font).Font;
        }

        protected static object GetIFontFromFont(Font font)
        {
            return font == null ? null : new OleFont(font);
        }

        /// <summary>
        /// The OLE font as the controls take it: here it carries the Windows Forms font.
        /// </summary>
        private sealed class OleFont : stdole.StdFont
        {
            public readonly Font Font;

            public OleFont(Font font)
            {
                Font = font;
            }
        }

        [AttributeUsage(AttributeTargets.Class, Inherited = false)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                Value = clsid;
            }

            public string Value { get; private set; }
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        /// <summary>
        /// Thrown when a member is used before the control exists.
        /// </summary>
        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " of " + name + " before the control exists")
            {
            }
        }

        /// <summary>
        /// Advises a sink on a stand-in control's events until Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private IEventSource source;

            private readonly object sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                if (!eventInterface.IsInstanceOfType(sink))
                {
                    throw new InvalidCastException("The sink does not implement " + eventInterface.Name);
                }
                this.source = (IEventSource)source;
                this.sink = sink;
                this.source.Sinks.Add(sink);
            }

            public void Disconnect()
            {
                if (source != null)
                {
                    source.Sinks.Remove(sink);
                    source = null;
                }
            }
        }
    }
}
