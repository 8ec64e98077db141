// Example: AxDBoolean, AxDKnob, AxD7Segment, AxDLEDMeter, AxDSlide, AxDChart and AxDXYGraph on one form.
// Clicking a button of the boolean toggles it; its ButtonClick is shown in the label (and on stdout).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using AxADUILib;
using AxDBGRAPHLib;

/// <summary>
/// Runs a demo form that hosts seven ActiveX wrapper controls and a status label, each filled with
/// sample values. Main starts the form on an STA thread. The constructor places and initializes
/// each control, then sets values and plots data. A boolean button click writes its number and
/// state through the ButtonClick handler.
/// </summary>
static class Program
{
    [STAThread]
    static void Main()
    {
        Application.Run(new DemoForm());
    }
}

class DemoForm : Form
{
    private readonly AxDBoolean boolean = new AxDBoolean();
    private readonly AxDKnob knob = new AxDKnob();
    private readonly AxD7Segment segment = new AxD7Segment();
    private readonly AxDLEDMeter meter = new AxDLEDMeter();
    private readonly AxDSlide slide = new AxDSlide();
    private readonly AxDChart chart = new AxDChart();
    private readonly AxDXYGraph graph = new AxDXYGraph();
    private readonly Label status = new Label();

    public DemoForm()
    {
        Text = "ActiveXDemo";
        ClientSize = new Size(640, 420);
        // controls and bounds are paired by index, so both arrays must keep the same length and
        // order.
        Control[] controls = { boolean, knob, segment, meter, slide, chart, graph };
        Rectangle[] bounds =
        {
            new Rectangle(10, 10, 300, 30), new Rectangle(10, 60, 120, 130), new Rectangle(140, 60, 170, 50),
            new Rectangle(140, 120, 40, 150), new Rectangle(190, 120, 120, 40), new Rectangle(10, 280, 300, 130),
            new Rectangle(330, 10, 300, 300)
        };
        for (int i = 0; i < controls.Length; i++)
        {
            ((ISupportInitialize)controls[i]).BeginInit();
            controls[i].Bounds = bounds[i];
            Controls.Add(controls[i]);
            ((ISupportInitialize)controls[i]).EndInit();
        }
        status.SetBounds(330, 320, 300, 40);
        status.Text = "Click a button above.";
        Controls.Add(status);

        for (short i = 0; i < 3; i++)
            boolean.SetState(i, 0);
        boolean.ButtonClick += (sender, e) =>
        {
            status.Text = "ButtonClick: button " + e.buttonNo + ", state " + e.state;
            Console.WriteLine(status.Text);
        };
        knob.Value = 35.0;
        segment.DigitAfterPoint = 1;
        segment.Value = 123.4;
        meter.Value = 70.0;
        slide.SetPointerValue(1, 60);
        chart.YAxis.Minimum = -100.0;
        chart.YAxis.Maximum = 100.0;
        // Each of the 200 calls passes two values; amplitudes 80 and 50 stay inside the -100 to
        // 100 axis.
        for (int i = 0; i < 200; i++)
            chart.PlotCharts(new[] { 80 * Math.Sin(i / 10.0), 50 * Math.Cos(i / 15.0) }, 2);
        graph.XAxis.Minimum = -10.0;
        graph.XAxis.Maximum = 10.0;
        graph.YAxis.Minimum = -10.0;
        graph.YAxis.Maximum = 10.0;
        // Entries 2i and 2i+1 hold point i's x and y; its radius i/20 reaches 199/20 = 9.95, just
        // inside the ±10 axes.
        double[] spiral = new double[400];
        for (int i = 0; i < 200; i++)
        {
            spiral[2 * i] = i / 20.0 * Math.Cos(i / 8.0);
            spiral[2 * i + 1] = i / 20.0 * Math.Sin(i / 8.0);
        }
        graph.PlotXY(spiral, 0);
    }
}
