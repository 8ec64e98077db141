// Stand-in for System.Windows.Forms.AxHost, the ActiveX host: Mono has no COM, and its AxHost throws
// when its handle is created. The generated wrappers (AxDBoolean, AxDKnob, AxDChart, ...) derive from
// this plain Control instead. It creates the stand-in control registered for the wrapper's class id
// (assembly AxControls), shows it, and lets ConnectionPointCookie hand the stand-in's events to the
// wrapper's multicaster.
namespace AxADUILib
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    public class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private Control ocx;
        private bool initializing;
        private AboutBoxDelegate aboutBoxDelegate;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// The persisted state is the control's own binary stream; the stand-in keeps it as given
        /// and does not read it, so the stand-in starts from its own defaults.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl { get; set; }

        public void BeginInit()
        {
            initializing = true;
        }

        public void EndInit()
        {
            initializing = false;
            CreateOcx();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            CreateOcx();
        }

        /// <summary>
        /// Creates the stand-in control once, fills this host with it, and lets the wrapper take its
        /// interfaces and connect its event sink, as the real host does once the control runs.
        /// </summary>
        private void CreateOcx()
        {
            if (ocx != null || initializing)
                return;
            Control control = CreateStandIn(clsid);
            // Set explicitly so the stand-in never falls back to this host's (overridden) ambient values.
            control.BackColor = base.BackColor;
            control.ForeColor = base.ForeColor;
            control.Font = base.Font;
            control.Dock = DockStyle.Fill;
            ocx = control;
            Controls.Add(control);
            AttachInterfaces();
            CreateSink();
        }

        private static Control CreateStandIn(Guid clsid)
        {
            foreach (Type type in Assembly.Load("AxControls").GetTypes())
            {
                if (typeof(Control).IsAssignableFrom(type) && !type.IsAbstract && type.GUID == clsid)
                    return (Control)Activator.CreateInstance(type);
            }
            // REGDB_E_CLASSNOTREG, as creating an unregistered class reports.
            throw new COMException("Class not registered: " + clsid.ToString("B"), unchecked((int)0x80040154));
        }

        protected object GetOcx()
        {
            return ocx;
        }

        protected bool PropsValid()
        {
            return ocx != null && !initializing;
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

        protected override void Dispose(bool disposing)
        {
            if (disposing && ocx != null)
            {
                DetachSink();
                ocx = null;
            }
            base.Dispose(disposing);
        }

        public delegate void AboutBoxDelegate();

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            aboutBoxDelegate = d;
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle((int)color);
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return (uint)ColorTranslator.ToOle(color);
        }

        protected static object GetIFontFromFont(Font font)
        {
            return font == null ? null : new AxStandIn.OleFont(font);
        }

        protected static Font GetFontFromIFont(object font)
        {
            return AxStandIn.OleFont.ToFont(font as stdole.Font);
        }

        [AttributeUsage(AttributeTargets.Class, Inherited = false)]
        public sealed class ClsidAttribute : Attribute
        {
            private readonly string val;

            public ClsidAttribute(string clsid)
            {
                val = clsid;
            }

            public string Value
            {
                get { return val; }
            }
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base("The control is not created, so " + name + " (" + kind + ") cannot be used.")
            {
            }
        }

        /// <summary>
        /// Connects an event sink to the stand-in control's events, as an Advise on the control's
        /// connection point does. The sink must implement the event interface.
        /// </summary>
        public class ConnectionPointCookie
        {
            private AxStandIn.StandInControl source;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                if (!eventInterface.IsInstanceOfType(sink))
                    throw new InvalidCastException("The sink does not implement " + eventInterface.FullName + ".");
                this.source = source as AxStandIn.StandInControl;
                if (this.source == null)
                    throw new ArgumentException("The control has no event source.", "source");
                this.source.Advise(sink);
            }

            public void Disconnect()
            {
                if (source != null)
                    source.Unadvise();
                source = null;
            }
        }
    }
}

namespace AxStandIn
{
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// An OLE font object holding the values of a managed Font, and the way back.
    /// </summary>
    public sealed class OleFont : stdole.StdFont
    {
        public OleFont(Font font)
        {
            Name = font.Name;
            Size = (decimal)font.SizeInPoints;
            Bold = font.Bold;
            Italic = font.Italic;
            Underline = font.Underline;
            Strikethrough = font.Strikeout;
            Weight = (short)(font.Bold ? 700 : 400);
            Charset = font.GdiCharSet;
        }

        public string Name { get; set; }
        public decimal Size { get; set; }
        public bool Bold { get; set; }
        public bool Italic { get; set; }
        public bool Underline { get; set; }
        public bool Strikethrough { get; set; }
        public short Weight { get; set; }
        public short Charset { get; set; }
        // The values change only through the setters above, which raise nothing.
        public event stdole.FontEvents_FontChangedEventHandler FontChanged { add { } remove { } }

        public static Font ToFont(stdole.Font f)
        {
            if (f == null)
                return null;
            FontStyle style = (f.Bold ? FontStyle.Bold : 0) | (f.Italic ? FontStyle.Italic : 0)
                | (f.Underline ? FontStyle.Underline : 0) | (f.Strikethrough ? FontStyle.Strikeout : 0);
            return new Font(f.Name, (float)f.Size, style);
        }
    }

    /// <summary>
    /// Base of the stand-in controls: holds the one event sink the host connected.
    /// </summary>
    public class StandInControl : Control
    {
        protected object Sink { get; private set; }

        internal void Advise(object sink)
        {
            Sink = sink;
        }

        internal void Unadvise()
        {
            Sink = null;
        }
    }
}
