/*
 * Tests the wrapper classes hosted on a Form. The first test drives a boolean button by calling
 * its protected mouse handlers through reflection, then checks the ButtonClick event arguments and
 * GetState. The second test plots one point on an XY graph, renders the graph to a bitmap and
 * looks for yellow pixels, both before and after ClearPlots. Both tests reach the drawn control as
 * Controls[0] of the wrapper, so the wrapper must be hosted first.
 */
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using AxADUILib;
using AxDBGRAPHLib;
using Xunit;

public class ActiveXTests
{
    // Hosts the wrapper on a form the way the designer code does, which creates its control.
    private static T Host<T>(Form form, Size size) where T : Control, ISupportInitialize, new()
    {
        T wrapper = new T();
        wrapper.BeginInit();
        wrapper.Size = size;
        form.Controls.Add(wrapper);
        wrapper.EndInit();
        return wrapper;
    }

    /// <summary>
    /// Invokes the non-public Control handler named by method (for example "OnMouseDown") with a
    /// single left-button click at (x, y). A misspelled name makes GetMethod return null, so the
    /// Invoke call throws.
    /// </summary>
    private static void Mouse(Control control, string method, int x, int y)
    {
        typeof(Control).GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic)
            .Invoke(control, new object[] { new MouseEventArgs(MouseButtons.Left, 1, x, y, 0) });
    }

    [Fact]
    public void ClickOnBooleanButtonRaisesButtonClickWithNewState()
    {
        using (Form form = new Form())
        {
            AxDBoolean boolean = Host<AxDBoolean>(form, new Size(200, 30));
            // Button 1 starts at state 0, so a state of 1 after the click shows that the click
            // changed it.
            boolean.SetState(1, 0);
            short buttonNo = -1, state = -1;
            boolean.ButtonClick += (sender, e) => { buttonNo = e.buttonNo; state = e.state; };

            // Mouse input goes to the inner control that the wrapper hosts, not to the wrapper
            // itself.
            Control control = boolean.Controls[0];
            // Down and then up at the same point inside the button, the way a real click arrives.
            Mouse(control, "OnMouseDown", 50, 15);
            Mouse(control, "OnMouseUp", 50, 15);

            Assert.Equal(1, buttonNo);
            Assert.Equal(1, state);
            Assert.Equal(1, boolean.GetState(1));
        }
    }

    /// <summary>
    /// Renders the control offscreen and scans a 5 by 5 square centred on (x, y) for a pixel
    /// exactly equal to Yellow. A centre closer than 2 pixels to the bitmap edge makes GetPixel
    /// throw.
    /// </summary>
    private static bool PlotDrawnNear(Control graph, int x, int y)
    {
        using (Bitmap bitmap = new Bitmap(graph.Width, graph.Height))
        {
            graph.DrawToBitmap(bitmap, new Rectangle(Point.Empty, graph.Size));
            for (int dx = -2; dx <= 2; dx++)
                for (int dy = -2; dy <= 2; dy++)
                    if (bitmap.GetPixel(x + dx, y + dy).ToArgb() == Color.Yellow.ToArgb())
                        return true;
            return false;
        }
    }

    [Fact]
    public void PlotXYDrawsThePointAndClearPlotsRemovesIt()
    {
        using (Form form = new Form())
        {
            AxDXYGraph graph = Host<AxDXYGraph>(form, new Size(246, 224));
            graph.XAxis.Minimum = 0.0;
            graph.XAxis.Maximum = 10.0;
            graph.YAxis.Minimum = 0.0;
            graph.YAxis.Maximum = 10.0;
            Control control = graph.Controls[0];

            // The single pair (5, 5) becomes plot 0, whose colour is the yellow that PlotDrawnNear
            // looks for.
            graph.PlotXY(new double[] { 5, 5 }, 0);
            // The plot area spans x 40..240 and y 206..6, so (5, 5) is at pixel (140, 106).
            Assert.True(PlotDrawnNear(control, 140, 106));

            graph.ClearPlots();
            // DrawToBitmap renders the control again, so this checks that the next drawing no
            // longer contains the point.
            Assert.False(PlotDrawnNear(control, 140, 106));
        }
    }
}
