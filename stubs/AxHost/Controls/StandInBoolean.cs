// Stand-in for the boolean (LED button) ActiveX control: Mono has no COM. It keeps one on/off state
// per button, draws each button's state and text (its caption, where one is set, in place of the
// on/off text), and in control mode a click toggles the button under the mouse and raises
// ButtonClick(ButtonNo, state) on the connected sink, besides MouseDown, MouseUp and Click.
namespace AxStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using BelbeLia;

    [Guid("112E5014-79CE-11D5-BB68-0060976FED15")]
    public class StandInBoolean : StandInControl, _DDBoolean
    {
        private readonly List<short> states = new List<short>();
        private short buttonNum = 1;

        public StandInBoolean()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
        }

        private _DDBooleanEvents Events
        {
            get { return Sink as _DDBooleanEvents; }
        }

        public string Caption { get; set; } = "";
        uint _DDBoolean.BackColor { get { return OleColor(BackColor); } set { BackColor = FromOle(value); } }
        stdole.StdFont _DDBoolean.Font { get { return new OleFont(Font); } set { Font = OleFont.ToFont(value) ?? Font; } }
        public uint CaptionColor { get; set; }
        public int Distance { get; set; }
        private enumDirection? orientation;
        /// <summary>Unless set, the buttons stand in a column when the control is taller than wide, else in a row.</summary>
        public enumDirection Orientation
        {
            get { return orientation ?? (Height > Width ? enumDirection.dbVertical : enumDirection.dbHorizonal); }
            set { orientation = value; Invalidate(); }
        }
        public short Style { get; set; }
        public enumDirection SwitchOrientation { get; set; }
        public uint TextColor { get; set; }
        public bool StateText { get; set; } = true;
        public bool IndexText { get; set; }
        public short IndexPosition { get; set; }
        public enumCtrlMode ControlMode { get; set; } = enumCtrlMode.dbControl;
        public enumIndexDir IndexSequence { get; set; }
        public bool RadioButton { get; set; }
        public string OnText { get; set; } = "ON";
        public string OffText { get; set; } = "OFF";
        public uint OnTextColor { get; set; }
        public uint OffTextColor { get; set; }
        public enumBackStyle BackStyle { get; set; } = enumBackStyle.Opaque;
        public uint TopColor { get; set; } = OleColor(SystemColors.Control);
        /// <summary>The buttons' states as bits: bit i is set while button i is on.</summary>
        public object Value
        {
            get
            {
                int bits = 0;
                for (int i = 0; i < states.Count; i++)
                    if (states[i] != 0)
                        bits |= 1 << i;
                return bits;
            }
            set
            {
                int bits = Convert.ToInt32(value);
                for (short i = 0; i < Math.Max(buttonNum, states.Count); i++)
                    SetState(i, (short)((bits >> i) & 1));
            }
        }
        public stdole.StdFont OnFont { get; set; }
        public stdole.StdFont OffFont { get; set; }
        public string LinkItem { get; set; }
        public enumLinkMode LinkMode { get; set; }
        public int LinkTimeout { get; set; }
        public string LinkTopic { get; set; }
        public int UpdateInterval { get; set; }
        public TagBroker TagBroker { get; set; }
        public bool TagEnable { get; set; }

        public short ButtonNum
        {
            get { return buttonNum; }
            set { buttonNum = Math.Max((short)1, value); Invalidate(); }
        }

        /// <summary>
        /// Nonzero is on, and reads back as 1. The persisted ButtonNum cannot be read here, so setting a button past the
        /// last one widens the control to that button.
        /// </summary>
        public void SetState(short index, short state)
        {
            if (index < 0)
                return;
            while (states.Count <= index)
                states.Add(0);
            states[index] = (short)(state != 0 ? 1 : 0);
            if (index >= buttonNum)
                buttonNum = (short)(index + 1);
            Invalidate();
        }

        public short GetState(short index)
        {
            return index >= 0 && index < states.Count ? states[index] : (short)0;
        }

        public void LinkRequest()
        {
        }

        public void LinkPoke(short datatype)
        {
        }

        public void InternalTest(int value)
        {
        }

        public void AboutBox()
        {
            MessageBox.Show("Boolean control (stand-in)");
        }

        private Rectangle ButtonRect(int i)
        {
            int slot = IndexSequence == enumIndexDir.dbFromLeftTop ? i : buttonNum - 1 - i;
            if (Orientation == enumDirection.dbVertical)
                return new Rectangle(0, Height * slot / buttonNum, Width, Height * (slot + 1) / buttonNum - Height * slot / buttonNum);
            return new Rectangle(Width * slot / buttonNum, 0, Width * (slot + 1) / buttonNum - Width * slot / buttonNum, Height);
        }

        private int ButtonAt(Point p)
        {
            for (int i = 0; i < buttonNum; i++)
                if (ButtonRect(i).Contains(p))
                    return i;
            return -1;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            for (int i = 0; i < buttonNum; i++)
            {
                Rectangle r = ButtonRect(i);
                bool on = GetState((short)i) != 0;
                using (SolidBrush face = new SolidBrush(FromOle(TopColor)))
                    e.Graphics.FillRectangle(face, r);
                ControlPaint.DrawBorder3D(e.Graphics, r, on ? Border3DStyle.Sunken : Border3DStyle.Raised);
                int led = Math.Max(4, Math.Min(r.Height, r.Width) / 3);
                Rectangle ledRect = new Rectangle(r.X + 4, r.Y + (r.Height - led) / 2, led, led);
                e.Graphics.FillEllipse(on ? Brushes.Lime : Brushes.DarkGreen, ledRect);
                if (StateText || Caption.Length > 0)
                {
                    Font font = OleFont.ToFont(on ? OnFont : OffFont) ?? Font;
                    string text = Caption.Length > 0 ? Caption : on ? OnText : OffText;
                    Size size = TextRenderer.MeasureText(text, font, Size.Empty, TextFormatFlags.NoPadding);
                    Rectangle textRect = new Rectangle(ledRect.Right + 1, r.Y, Math.Max(0, r.Right - ledRect.Right - 2), r.Height);
                    // A text too wide for the room beside the lamp goes under it; where it fits nowhere, it stands
                    // beside the lamp in a font made small enough, and is left out where that font would be unreadable.
                    Rectangle beside = textRect;
                    if (size.Width > textRect.Width)
                        textRect = new Rectangle(r.X + 2, ledRect.Bottom, r.Width - 4, r.Bottom - ledRect.Bottom);
                    float scale = 1;
                    if (size.Width > textRect.Width || size.Height > textRect.Height)
                    {
                        textRect = beside;
                        scale = Math.Min((float)beside.Width / size.Width, (float)beside.Height / size.Height);
                    }
                    if (scale < 1 && font.Size * scale < 6)
                        continue;
                    Font drawn = scale < 1 ? new Font(font.FontFamily, font.Size * scale, font.Style) : font;
                    TextRenderer.DrawText(e.Graphics, text, drawn, textRect, FromOle(on ? OnTextColor : OffTextColor),
                        TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                    if (drawn != font)
                        drawn.Dispose();
                }
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (Events != null)
                Events.MouseDown(VbButton(e.Button), VbShift(), e.X, e.Y);
        }

        /// <summary>
        /// In control mode the button under the mouse changes state (with RadioButton set it turns on
        /// and the others off) and ButtonClick reports its number and new state.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            int button = ButtonAt(e.Location);
            if (ControlMode == enumCtrlMode.dbControl && e.Button == MouseButtons.Left && button >= 0)
            {
                short state = (short)(RadioButton || GetState((short)button) == 0 ? 1 : 0);
                if (RadioButton)
                    for (short i = 0; i < states.Count; i++)
                        states[i] = 0;
                SetState((short)button, state);
                if (Events != null)
                    Events.ButtonClick((short)button, state);
            }
            if (Events != null)
                Events.MouseUp(VbButton(e.Button), VbShift(), e.X, e.Y);
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (Events != null)
                Events.Click();
        }

        internal static uint OleColor(Color color)
        {
            return (uint)ColorTranslator.ToOle(color);
        }

        internal static Color FromOle(uint color)
        {
            return ColorTranslator.FromOle((int)color);
        }

        // Button and shift codes of the OLE mouse events: 1 left, 2 right, 4 middle; 1 Shift, 2 Ctrl, 4 Alt.
        private static short VbButton(MouseButtons b)
        {
            return (short)((b == MouseButtons.Left ? 1 : 0) | (b == MouseButtons.Right ? 2 : 0) | (b == MouseButtons.Middle ? 4 : 0));
        }

        private static short VbShift()
        {
            Keys k = ModifierKeys;
            return (short)(((k & Keys.Shift) != 0 ? 1 : 0) | ((k & Keys.Control) != 0 ? 2 : 0) | ((k & Keys.Alt) != 0 ? 4 : 0));
        }
    }
}
