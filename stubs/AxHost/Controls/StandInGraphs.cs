// Stand-ins for the strip-chart and XY-graph ActiveX controls: Mono has no COM. The chart plots the
// samples PlotChart/PlotCharts give it against its Y axis; the XY graph plots the points PlotXY and
// AppendXY give it, those inside its axis ranges. ClearPlots empties either.
namespace AxStandIn
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Globalization;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using DBGRAPHLib;

    public class StandInAxis : IDAxis
    {
        private readonly Control owner;
        private object minimum = 0.0;
        private object maximum = 100.0;

        public StandInAxis(Control owner)
        {
            this.owner = owner;
        }

        public object Minimum
        {
            get { return minimum; }
            set { minimum = value; owner.Invalidate(); }
        }

        public object Maximum
        {
            get { return maximum; }
            set { maximum = value; owner.Invalidate(); }
        }

        internal double Min
        {
            get { return Convert.ToDouble(minimum, CultureInfo.InvariantCulture); }
        }

        internal double Max
        {
            get { return Convert.ToDouble(maximum, CultureInfo.InvariantCulture); }
        }

        internal bool Contains(double v)
        {
            return v >= Math.Min(Min, Max) && v <= Math.Max(Min, Max);
        }

        /// <summary>
        /// Maps v on this axis to a pixel between from (at Minimum) and to (at Maximum).
        /// </summary>
        internal float Map(double v, float from, float to)
        {
            return Max == Min ? from : (float)(from + (v - Min) / (Max - Min) * (to - from));
        }
    }

    public abstract class StandInGraphControl : StandInControl
    {
        protected static readonly Color[] PlotColors = { Color.Yellow, Color.Lime, Color.Cyan, Color.Magenta, Color.Orange, Color.White };

        protected StandInGraphControl()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
        }

        protected Rectangle PlotArea
        {
            get { return new Rectangle(40, 6, Math.Max(1, Width - 46), Math.Max(1, Height - 24)); }
        }

        protected static List<double> Numbers(object values)
        {
            List<double> list = new List<double>();
            IEnumerable items = values as IEnumerable;
            if (items == null || values is string)
                list.Add(Convert.ToDouble(values, CultureInfo.InvariantCulture));
            else
                foreach (object item in items)
                    list.Add(Convert.ToDouble(item, CultureInfo.InvariantCulture));
            return list;
        }

        protected void DrawFrame(Graphics g, StandInAxis x, StandInAxis y)
        {
            Rectangle a = PlotArea;
            g.FillRectangle(Brushes.Black, a);
            g.DrawRectangle(Pens.Gray, a);
            TextRenderer.DrawText(g, y.Max.ToString("G4", CultureInfo.InvariantCulture), Font, new Point(0, a.Top), ForeColor);
            TextRenderer.DrawText(g, y.Min.ToString("G4", CultureInfo.InvariantCulture), Font, new Point(0, a.Bottom - 12), ForeColor);
            if (x != null)
            {
                TextRenderer.DrawText(g, x.Min.ToString("G4", CultureInfo.InvariantCulture), Font, new Point(a.Left, a.Bottom + 2), ForeColor);
                TextRenderer.DrawText(g, x.Max.ToString("G4", CultureInfo.InvariantCulture), Font, new Rectangle(a.Left, a.Bottom + 2, a.Width, 14), ForeColor, TextFormatFlags.Right);
            }
        }
    }

    /// <summary>
    /// Keeps the last HistoryLength samples of each plot and draws them from left to right.
    /// </summary>
    [Guid("D2577EA6-6E24-4B97-B8D9-83247BF04440")]
    public class StandInChart : StandInGraphControl, _DDChart
    {
        private const int HistoryLength = 200;
        private readonly List<List<double>> plots = new List<List<double>>();
        private readonly StandInAxis yAxis;

        public StandInChart()
        {
            yAxis = new StandInAxis(this);
        }

        public IDAxis YAxis
        {
            get { return yAxis; }
        }

        public void PlotChart(object value)
        {
            Add(0, Convert.ToDouble(value, CultureInfo.InvariantCulture));
            Invalidate();
        }

        public void PlotCharts(object values, short count)
        {
            List<double> list = Numbers(values);
            for (int i = 0; i < count && i < list.Count; i++)
                Add(i, list[i]);
            Invalidate();
        }

        public void ClearPlots()
        {
            plots.Clear();
            Invalidate();
        }

        public void InternalTest(int value)
        {
        }

        private void Add(int plot, double value)
        {
            while (plots.Count <= plot)
                plots.Add(new List<double>());
            plots[plot].Add(value);
            if (plots[plot].Count > HistoryLength)
                plots[plot].RemoveAt(0);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            DrawFrame(e.Graphics, null, yAxis);
            Rectangle a = PlotArea;
            e.Graphics.SetClip(a);
            for (int p = 0; p < plots.Count; p++)
            {
                List<double> samples = plots[p];
                PointF[] points = new PointF[samples.Count];
                for (int i = 0; i < samples.Count; i++)
                    points[i] = new PointF(a.Left + (float)i * a.Width / (HistoryLength - 1), yAxis.Map(samples[i], a.Bottom, a.Top));
                using (Pen pen = new Pen(PlotColors[p % PlotColors.Length]))
                {
                    if (points.Length > 1)
                        e.Graphics.DrawLines(pen, points);
                    else if (points.Length == 1)
                        e.Graphics.DrawRectangle(pen, points[0].X - 1, points[0].Y - 1, 2, 2);
                }
            }
            e.Graphics.ResetClip();
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            _DDChartEvents events = Sink as _DDChartEvents;
            if (events != null)
                events.Click();
        }
    }

    /// <summary>
    /// Keeps each plot's points by plot index and draws those inside both axis ranges, joined in order.
    /// </summary>
    [Guid("A6C756FE-9560-40E2-B629-377D9A4DB10D")]
    public class StandInXYGraph : StandInGraphControl, _DDXYGraph
    {
        private readonly SortedDictionary<short, List<PointF>> plots = new SortedDictionary<short, List<PointF>>();
        private readonly StandInAxis xAxis;
        private readonly StandInAxis yAxis;

        public StandInXYGraph()
        {
            xAxis = new StandInAxis(this);
            yAxis = new StandInAxis(this);
        }

        public IDAxis XAxis
        {
            get { return xAxis; }
        }

        public IDAxis YAxis
        {
            get { return yAxis; }
        }

        /// <summary>
        /// The values are taken in pairs, x then y; an odd last value is left out. The points replace
        /// the plot's earlier ones, and the plot's index is returned.
        /// </summary>
        public short PlotXY(object xyPairs, short plotIndex)
        {
            List<double> values = Numbers(xyPairs);
            List<PointF> points = new List<PointF>();
            for (int i = 0; i + 1 < values.Count; i += 2)
                points.Add(new PointF((float)values[i], (float)values[i + 1]));
            plots[plotIndex] = points;
            Invalidate();
            return plotIndex;
        }

        public void AppendXY(double x, double y, short plotIndex)
        {
            List<PointF> points;
            if (!plots.TryGetValue(plotIndex, out points))
                plots[plotIndex] = points = new List<PointF>();
            points.Add(new PointF((float)x, (float)y));
            Invalidate();
        }

        public void ClearPlots()
        {
            plots.Clear();
            Invalidate();
        }

        /// <summary>
        /// The points of a plot that lie inside both axis ranges, in pixels.
        /// </summary>
        private List<PointF> VisiblePoints(short plotIndex)
        {
            List<PointF> result = new List<PointF>();
            List<PointF> points;
            if (!plots.TryGetValue(plotIndex, out points))
                return result;
            Rectangle a = PlotArea;
            foreach (PointF p in points)
                if (xAxis.Contains(p.X) && yAxis.Contains(p.Y))
                    result.Add(new PointF(xAxis.Map(p.X, a.Left, a.Right), yAxis.Map(p.Y, a.Bottom, a.Top)));
            return result;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            DrawFrame(e.Graphics, xAxis, yAxis);
            foreach (short index in plots.Keys)
            {
                List<PointF> points = VisiblePoints(index);
                using (Pen pen = new Pen(PlotColors[index % PlotColors.Length]))
                {
                    if (points.Count > 1)
                        e.Graphics.DrawLines(pen, points.ToArray());
                    foreach (PointF p in points)
                        e.Graphics.DrawRectangle(pen, p.X - 1, p.Y - 1, 2, 2);
                }
            }
        }
    }
}
