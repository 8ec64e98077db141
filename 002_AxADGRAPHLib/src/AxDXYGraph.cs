/*
 * Wraps the XY-graph control for a managed host and has no event sink. AttachInterfaces casts the
 * object from GetOcx to DBGRAPHLib._DDXYGraph and stores it in ocx. Every axis property and
 * plotting method throws InvalidActiveXStateException while ocx is null, and otherwise forwards
 * its arguments and result unchanged.
 */
namespace AxDBGRAPHLib
{
    using System;
    using System.ComponentModel;
    using AxHost = AxADUILib.AxHost;

    /// <summary>
    /// Hosts the XY-graph control, in the manner of the AxADUILib wrappers: every member forwards to the
    /// control's DBGRAPHLib._DDXYGraph interface. The class id pairs this wrapper with its control; the
    /// original control's id is not known here.
    /// </summary>
    [AxHost.ClsidAttribute("{a6c756fe-9560-40e2-b629-377d9a4db10d}")]
    [DesignTimeVisible(true)]
    public class AxDXYGraph : AxHost
    {
        /// <summary>
        /// Stays null if the cast in AttachInterfaces fails, and then every member below throws.
        /// </summary>
        private DBGRAPHLib._DDXYGraph ocx;

        public AxDXYGraph() :
                base("a6c756fe-9560-40e2-b629-377d9a4db10d")
        {
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DBGRAPHLib.IDAxis XAxis
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("XAxis", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.XAxis;
            }
        }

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

        /// <summary>
        /// plotIndex defaults to 0, so PlotXY(pairs) targets plot 0; the short result comes from
        /// the control and is returned as is.
        /// </summary>
        public virtual short PlotXY(object xyPairs, short plotIndex = 0)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PlotXY", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.PlotXY(xyPairs, plotIndex);
        }

        /// <summary>
        /// Also defaults to plot 0; for example, AppendXY(1.5, 2.0) extends plot 0 by the single
        /// point (1.5, 2.0).
        /// </summary>
        public virtual void AppendXY(double x, double y, short plotIndex = 0)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AppendXY", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AppendXY(x, y, plotIndex);
        }

        public virtual void ClearPlots()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ClearPlots", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ClearPlots();
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // The GetOcx result is cast to the dispatch interface; if the cast fails, the
                // exception is dropped and ocx keeps its previous value.
                ocx = (DBGRAPHLib._DDXYGraph)GetOcx();
            }
            catch (Exception)
            {
            }
        }
    }
}
