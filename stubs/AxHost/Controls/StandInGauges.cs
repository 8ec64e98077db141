// Stand-ins for the knob, slider, LED meter and seven-segment ActiveX controls: Mono has no COM.
// Each keeps the values it is given and draws its Value (pointer 1 for knob and slider).
namespace AxStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Globalization;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using BelbeLia;

    /// <summary>
    /// What knob and slider share: pointer values by pointer number over a numeric range.
    /// </summary>
    public abstract class StandInPointerControl : StandInControl
    {
        private readonly Dictionary<short, double> pointers = new Dictionary<short, double>();
        protected double Min = 0;
        protected double Max = 100;

        protected StandInPointerControl()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
        }

        public void SetNumericMinMax(double min, double max)
        {
            Min = min;
            Max = max;
            Invalidate();
        }

        public void SetPointerValue(short pointerNumber, double value)
        {
            pointers[pointerNumber] = value;
            Invalidate();
        }

        public double GetPointerValue(short pointerNumber)
        {
            double value;
            return pointers.TryGetValue(pointerNumber, out value) ? value : Min;
        }

        /// <summary>
        /// Where the value lies between Min and Max, from 0 to 1.
        /// </summary>
        protected double Fraction(double value)
        {
            return Max == Min ? 0 : Math.Max(0, Math.Min(1, (value - Min) / (Max - Min)));
        }

        // Members of the control's interface this stand-in has no use for (data links, ticks, labels).
        public void LinkRequest(short ptrIndex) { }
        public void LinkPoke(short ptrIndex, short datatype) { }
        public void SetNumericLog(int isLog) { }
        public void SetNumericInverted(int isInverted) { }
        public void SetNumericMapping(int isMapping, double mappingMin, double mappingMax) { }
        public void SetTickSpacing(short tickMode, double majorNumber, double minorNumber, double baseNumber) { }
        public void SetTickMark(int topLeftTick, int bottomRightTick, int majorTick, int minorTick) { }
        public void SetTickLabel(int topLeftLabel, int bottomRightLabel) { }
        public void SetPointerParam(short pointerNumber, short mode, short fillStyle, short style, int isVisible) { }
        public void SetPointerColor(short pointerNumber, uint fillColor, uint pointerColor) { }
        public void SetLabelFormat(string formatString) { }
        public void InternalTest(int value) { }

        public void AboutBox()
        {
            MessageBox.Show(GetType().Name);
        }
    }

    [Guid("112E5011-79CE-11D5-BB68-0060976FED15")]
    public class StandInKnob : StandInPointerControl, _DDKnob
    {
        uint _DDKnob.BackColor { get { return StandInBoolean.OleColor(BackColor); } set { BackColor = StandInBoolean.FromOle(value); } }
        stdole.StdFont _DDKnob.Font { get { return new OleFont(Font); } set { Font = OleFont.ToFont(value) ?? Font; } }
        public string Caption { get; set; } = "";
        public uint CaptionColor { get; set; }
        public short PatternType { get; set; }
        public short Style { get; set; }
        public bool HighWarningEnable { get; set; }
        public bool LowWarningEnable { get; set; }
        public enumBackStyle BackStyle { get; set; }
        public bool Border { get; set; }
        public bool DigitDisplay { get; set; } = true;
        public uint KnobColor { get; set; } = StandInBoolean.OleColor(Color.Silver);
        public DAxis Axis { get; set; }
        public DPointer Pointer1 { get; set; }
        public DPointer Pointer2 { get; set; }
        public DPointer Pointer3 { get; set; }
        public DPointer Pointer4 { get; set; }
        public DPointer Pointer5 { get; set; }
        public DPointer Pointer6 { get; set; }
        public DPointer Pointer7 { get; set; }
        public DPointer Pointer8 { get; set; }
        public object HighWarningValue { get; set; }
        public object LowWarningValue { get; set; }
        public int UpdateInterval { get; set; }
        public TagBroker TagBroker { get; set; }
        public bool TagEnable { get; set; }

        public object Value
        {
            get { return GetPointerValue(1); }
            set { SetPointerValue(1, Convert.ToDouble(value, CultureInfo.InvariantCulture)); }
        }

        /// <summary>
        /// A dial over 270 degrees, Min at lower left, with a needle at pointer 1 and its value below.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            int d = Math.Max(8, Math.Min(Width, Height) - 16);
            Rectangle dial = new Rectangle((Width - d) / 2, 2, d, d);
            using (SolidBrush knob = new SolidBrush(StandInBoolean.FromOle(KnobColor)))
                e.Graphics.FillEllipse(knob, dial);
            e.Graphics.DrawEllipse(Pens.Black, dial);
            double angle = (225 - 270 * Fraction(GetPointerValue(1))) * Math.PI / 180;
            PointF c = new PointF(dial.X + d / 2f, dial.Y + d / 2f);
            e.Graphics.DrawLine(Pens.Red, c, new PointF(c.X + (float)(Math.Cos(angle) * d * 0.45), c.Y - (float)(Math.Sin(angle) * d * 0.45)));
            if (DigitDisplay)
                TextRenderer.DrawText(e.Graphics, GetPointerValue(1).ToString("0.##", CultureInfo.InvariantCulture), Font,
                    new Rectangle(0, Height - 14, Width, 14), ForeColor, TextFormatFlags.HorizontalCenter);
        }
    }

    [Guid("112E500E-79CE-11D5-BB68-0060976FED15")]
    public class StandInSlide : StandInPointerControl, _DDSlide
    {
        /// <summary>
        /// A track along the longer side, filled up to pointer 1, with its value.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            double f = Fraction(GetPointerValue(1));
            bool vertical = Height > Width;
            Rectangle track = vertical ? new Rectangle(Width / 2 - 4, 4, 8, Height - 24) : new Rectangle(4, Height / 2 - 4, Width - 8, 8);
            e.Graphics.FillRectangle(Brushes.White, track);
            Rectangle fill = vertical
                ? new Rectangle(track.X, track.Bottom - (int)(track.Height * f), track.Width, (int)(track.Height * f))
                : new Rectangle(track.X, track.Y, (int)(track.Width * f), track.Height);
            e.Graphics.FillRectangle(Brushes.SteelBlue, fill);
            e.Graphics.DrawRectangle(Pens.Black, track);
            TextRenderer.DrawText(e.Graphics, GetPointerValue(1).ToString("0.##", CultureInfo.InvariantCulture), Font,
                vertical ? new Rectangle(0, Height - 18, Width, 18) : new Rectangle(0, 0, Width, track.Y), ForeColor, TextFormatFlags.HorizontalCenter);
        }
    }

    /// <summary>
    /// Ten LEDs from 0 to 100: as many are lit as Value reaches.
    /// </summary>
    [Guid("112E501A-79CE-11D5-BB68-0060976FED15")]
    public class StandInLEDMeter : StandInControl, _DDLEDMeter
    {
        private object value = 0.0;

        public StandInLEDMeter()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
        }

        public object Value
        {
            get { return value; }
            set { this.value = value; Invalidate(); }
        }

        public void LinkRequest() { }
        public void LinkPoke(short datatype) { }
        public void InternalTest(int value) { }

        public void AboutBox()
        {
            MessageBox.Show(GetType().Name);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            const int count = 10;
            double lit = Convert.ToDouble(value, CultureInfo.InvariantCulture) / 100 * count;
            for (int i = 0; i < count; i++)
            {
                Rectangle r = new Rectangle(2, Height - (i + 1) * Height / count + 1, Width - 4, Height / count - 2);
                Brush on = i >= 8 ? Brushes.Red : i >= 6 ? Brushes.Yellow : Brushes.Lime;
                e.Graphics.FillRectangle(i < lit ? on : Brushes.DarkGray, r);
            }
        }
    }

    /// <summary>
    /// Shows Value with DigitNumber digits, DigitAfterPoint of them after the point.
    /// </summary>
    [Guid("112E5017-79CE-11D5-BB68-0060976FED15")]
    public class StandIn7Segment : StandInControl, _DD7Segment
    {
        private object value = 0.0;

        public StandIn7Segment()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
        }

        uint _DD7Segment.BackColor { get { return StandInBoolean.OleColor(BackColor); } set { BackColor = StandInBoolean.FromOle(value); } }
        uint _DD7Segment.ForeColor { get { return StandInBoolean.OleColor(ForeColor); } set { ForeColor = StandInBoolean.FromOle(value); } }
        public bool Blink { get; set; }
        public enumBorder Border { get; set; }
        public bool Declined { get; set; }
        public short DigitAfterPoint { get; set; }
        public short DigitNumber { get; set; } = 4;
        public bool PrefixedWithZero { get; set; }
        public bool ShowUnusedSegment { get; set; }
        public bool Signed { get; set; } = true;
        public bool TransparentBackground { get; set; }
        public string LinkItem { get; set; }
        public string LinkTopic { get; set; }
        public int LinkTimeout { get; set; }
        public enumLinkMode LinkMode { get; set; }
        public int UpdateInterval { get; set; }
        public TagBroker TagBroker { get; set; }
        public bool TagEnable { get; set; }

        public object Value
        {
            get { return value; }
            set { this.value = value; Invalidate(); }
        }

        public void LinkRequest() { }
        public void LinkPoke(short datatype) { }
        public void InternalTest(int value) { }

        public void AboutBox()
        {
            MessageBox.Show(GetType().Name);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            double v = Convert.ToDouble(value, CultureInfo.InvariantCulture);
            if (!Signed)
                v = Math.Abs(v);
            string text = Math.Abs(v).ToString("F" + Math.Max((short)0, DigitAfterPoint), CultureInfo.InvariantCulture);
            int digits = text.Replace(".", "").Length;
            if (digits < DigitNumber)
                text = new string(PrefixedWithZero ? '0' : ' ', DigitNumber - digits) + text;
            if (v < 0)
                text = "-" + text.TrimStart(' ');
            using (Font font = new Font(FontFamily.GenericMonospace, Math.Max(6, Height * 0.55f), FontStyle.Bold, GraphicsUnit.Pixel))
                TextRenderer.DrawText(e.Graphics, text, font, ClientRectangle, ForeColor, TextFormatFlags.Right | TextFormatFlags.VerticalCenter);
        }
    }
}
