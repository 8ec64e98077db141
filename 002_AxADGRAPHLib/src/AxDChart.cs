/*
 * Wraps the strip-chart control for a managed host and turns its one event into a .NET event.
 * AttachInterfaces casts the object from GetOcx to DBGRAPHLib._DDChart and stores it in ocx. Each
 * public member throws InvalidActiveXStateException while ocx is null, and otherwise forwards its
 * call unchanged. CreateSink builds an AxDChartEventMulticaster and connects it to the control's
 * _DDChartEvents. It reads ocx, so AttachInterfaces must run first. A Click from the control
 * reaches the multicaster, which calls RaiseOnClickEvent to fire ClickEvent.
 */
namespace AxDBGRAPHLib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using AxHost = AxADUILib.AxHost;

    /// <summary>
    /// Hosts the strip-chart control, in the manner of the AxADUILib wrappers: every member forwards to
    /// the control's DBGRAPHLib._DDChart interface. The class id pairs this wrapper with its control;
    /// the original control's id is not known here.
    /// </summary>
    [AxHost.ClsidAttribute("{d2577ea6-6e24-4b97-b8d9-83247bf04440}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("ClickEvent")]
    public class AxDChart : AxHost
    {
        /// <summary>
        /// Null until the cast in AttachInterfaces succeeds; if that cast throws, it stays null and
        /// every member below throws instead of calling the control.
        /// </summary>
        private DBGRAPHLib._DDChart ocx;

        private AxDChartEventMulticaster eventMulticaster;

        /// <summary>
        /// Holds the connection CreateSink makes; DetachSink needs it to unhook the multicaster.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxDChart() :
                base("d2577ea6-6e24-4b97-b8d9-83247bf04440")
        {
        }

        public event EventHandler ClickEvent;

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DBGRAPHLib.IDAxis YAxis
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("YAxis", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.YAxis;
            }
        }

        public virtual void PlotChart(object value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PlotChart", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The value is passed through as a VARIANT, so the control decides how to read its
            // type.
            ocx.PlotChart(value);
        }

        public virtual void PlotCharts(object values, short count)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PlotCharts", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.PlotCharts(values, count);
        }

        public virtual void ClearPlots()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ClearPlots", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ClearPlots();
        }

        public virtual void InternalTest(int value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("InternalTest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.InternalTest(value);
        }

        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxDChartEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(DBGRAPHLib._DDChartEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // Exceptions from the disconnect are discarded, so detaching does not throw.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                ocx = (DBGRAPHLib._DDChart)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            // The null check skips the call when no handler is subscribed, since invoking a null
            // delegate would throw.
            if (ClickEvent != null)
            {
                ClickEvent(sender, e);
            }
        }
    }

    /// <summary>
    /// Receives the chart's events and raises them on the wrapper, with the wrapper as sender.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxDChartEventMulticaster : DBGRAPHLib._DDChartEvents
    {
        private AxDChart parent;

        public AxDChartEventMulticaster(AxDChart parent)
        {
            this.parent = parent;
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            // The wrapper, not the COM object, is passed as sender, so handlers see the control
            // they subscribed on.
            parent.RaiseOnClickEvent(parent, e);
        }
    }
}
