namespace DBGRAPHLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Interfaces of the graph controls that AxDChart and AxDXYGraph forward to, with only the members
    /// the program calls. Their IIDs and DispIds are not known from any caller, so none are given.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IDAxis
    {
        /// <summary>
        /// The ends of the axis, as VARIANTs: callers assign numbers and compare against them.
        /// </summary>
        object Minimum { get; set; }
        object Maximum { get; set; }
    }

    /// <summary>
    /// Strip chart: each PlotChart call adds one sample to the first plot; PlotCharts adds one sample to
    /// each of the first count plots.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDChart
    {
        IDAxis YAxis { get; }
        void PlotChart(object value);
        void PlotCharts(object values, short count);
        void ClearPlots();
        void InternalTest(int value);
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDChartEvents
    {
        void Click();
    }

    /// <summary>
    /// XY graph: PlotXY takes an array of x, y pairs (x0, y0, x1, y1, ...) and makes it the given plot;
    /// AppendXY adds one point to a plot.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDXYGraph
    {
        IDAxis XAxis { get; }
        IDAxis YAxis { get; }
        short PlotXY(object xyPairs, short plotIndex);
        void AppendXY(double x, double y, short plotIndex);
        void ClearPlots();
    }
}
