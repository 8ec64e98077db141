' Plots the planned velocity-over-time profile of one axis of the motion card, and lets the user
' re-plan it with edited values and zoom into the plot. Load and Button1_Click read the requested
' velocities, times and target, call the PCI_8154 profile routines, fill the result text boxes and
' call show_Speed_Profile. That method turns the planned values into interleaved time/velocity
' pairs for the graph control. The shared IsInitializing flag is set only after a successful Load
' and gates the button, the four scroll handlers and Closed. Autocount lets only the first draw
' after each re-plan reset the axis ranges.
Option Strict Off
Option Explicit On

Partial Friend Class SpeedProfile54b
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers this instance as the shared default in two cases: when DefInstance is building it,
    ''' or when no default exists yet and this form's type declares the program's entry point. In
    ''' every other case the new form stays unregistered. InitializeComponent runs afterwards in all
    ''' cases, so the controls exist only once registration has been decided.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                ' While DefInstance is building the form, the form registers itself before its
                ' controls are created. The getter assigns the same instance again after New
                ' returns.
                m_vb6FormDefInstance = Me
            Else
                ' The reflection lookup sits in a Try with an empty Catch. Any exception there,
                ' such as from an assembly whose EntryPoint is Nothing, just leaves the default
                ' unset.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        '此為 Windows Form 設計工具的必要項
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the shared default form and creates a fresh one when none exists or the last one was
    ''' disposed. The m_InitializingDefInstance flag set around the New tells the constructor to
    ''' register itself. The window title and most checks of the ready flag go through this
    ''' property, so after disposal the next access replaces the form.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile54b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile54b()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property name sets the getter's return value.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile54b)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Shared by every instance of the form. It is written by the constructor, by the getter above
    ''' and by the setter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile54b
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Return code of the most recent PCI_8154 profile call. Any nonzero value sends Load and
    ''' Button1_Click to their error message, and the MsgBox result is then stored back into it.
    ''' </summary>
    Private intret As Integer
    ''' <summary>
    ''' The card number is taken once, when the form is constructed, and only feeds the window
    ''' title. The axis number is read again from [Global] on every Load and Button1 click.
    ''' </summary>
    Private intCardNo As Integer = [Global].intChoiceCardNo
    Private intAxisNo As Integer = [Global].intChoiceAxisNo
    ''' <summary>
    ''' The values with the S prefix are the requested ones. Load parses them with Val from the
    ''' Operate54a text boxes, and Button1 from this form's W boxes; Val yields 0 for text that does
    ''' not start with a number. SdblVmax also sets the top of the velocity axis, and a zero
    ''' SdblDistance stops any drawing.
    ''' </summary>
    Private SdblVmax As Double
    Private SdblVmin As Double
    Private SdblVSvacc As Double
    Private SdblVSvdec As Double
    Private SdblTacc As Double
    Private SdblTdec As Double
    Private SdblDistance As Double
    ''' <summary>
    ''' The dbl values without the S prefix are the ones plotted. The profile calls receive them
    ''' after the requested inputs, and the S-curve branches derive dblTa and dblTd from them. Apart
    ''' from these, show_Speed_Profile reads only SdblVmax and SdblDistance.
    ''' </summary>
    Private dblVmax As Double
    Private dblVmin As Double
    Private dblVSvacc As Double
    Private dblVSvdec As Double
    Private dblTacc As Double
    Private dblTdec As Double
    ''' <summary>
    ''' dblTa and dblTd are the lengths of each curved portion at the start and end of acceleration
    ''' and of deceleration. Both are 0 on the trapezoidal path, which makes show_Speed_Profile draw
    ''' straight segments. dblTx is the time spent at dblVmax between the acceleration and the
    ''' deceleration.
    ''' </summary>
    Private dblTa As Double
    Private dblTd As Double
    Private dblTx As Double
    Private strMode As String
    ''' <summary>
    ''' XAxis_Maximum and YAxis_Maximum hold the full ranges chosen on the first draw after each
    ''' re-plan. The Maxtemp and Mintemp fields hold the current zoom window, which the scroll
    ''' handlers compute as fractions of those full ranges.
    ''' </summary>
    Private XAxis_Maximum As Double
    Private XAxis_Minimum As Double = 0
    Private YAxis_Maximum As Double
    Private YAxis_Minimum As Double
    Private XAxis_Maxtemp As Double
    Private XAxis_Mintemp As Double
    Private YAxis_Maxtemp As Double
    Private YAxis_Mintemp As Double
    ''' <summary>
    ''' show_Speed_Profile resets pp to red with width 2 on every call.
    ''' </summary>
    Private pp As Pen = New Pen(Color.Red)
    Private pp2 As Pen = New Pen(Color.Green)
    Private x As Single
    Private y As Single
    Private x1 As Integer
    Private y1 As Integer
    Private x2 As Integer
    Private y2 As Integer
    ''' <summary>
    ''' Pstart and Pend hold the current segment's start and end as (time, velocity), and each
    ''' segment begins where the previous one ended. Pdiff holds the scale for x at index 0 and for
    ''' y at index 1, used for the integer coordinates x1..y2. Pdiffval is set to 1 on every draw
    ''' and scales the values written to dataval.
    ''' </summary>
    Private Pstart(1) As Double
    Private Pend(1) As Double
    Private Pdiff(1) As Double
    ''' <summary>
    ''' Load and Button1 set this to 0 when they re-plan, and the next draw sets it to 1. Only that
    ''' draw chooses the axis ranges, so later redraws from the scroll handlers keep the zoomed
    ''' ranges.
    ''' </summary>
    Private Autocount As Integer = 0
    ''' <summary>
    ''' dataval collects the plot as interleaved pairs: time at an even index, velocity at the odd
    ''' index after it. A draw writes at most 148 values, four curved segments of 34 and three
    ''' straight ones of 4, well below the 65536 slots. datavalnum is the count written, and
    ''' dataval2 is resized to exactly that count before plotting.
    ''' </summary>
    Private dataval(65535) As Double
    Private dataval2(65535) As Double
    Private datavalnum As Integer
    Private Pdiffval(1) As Double
    Private m_IsInitializing As Boolean = False
    ''' <summary>
    ''' Despite its name, this is the form's ready flag. Load sets it True on the default instance
    ''' only after a successful plan and draw, and Closed sets it back to False. While it is False,
    ''' Button1, the scroll handlers, Activated and Closed return without doing anything.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property

    ''' <summary>
    ''' Acts only once the form has been ready. It restores the caption of the Operate54a button and
    ''' clears this form's ready flag.
    ''' </summary>
    Private Sub SpeedProfile54b_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If SpeedProfile54b.DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        [Global].Operate54a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub

    Private Sub SpeedProfile54b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    End Sub
    Private Sub SpeedProfile54b_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    End Sub
    ''' <summary>
    ''' Builds the velocity curve from the planned values as seven consecutive segments: the curved
    ''' rise from Vmin, straight acceleration, rounding into Vmax, constant Vmax for Tx, rounding
    ''' down from Vmax, straight deceleration, and settling into Vmin. Each curved segment is
    ''' sampled at 17 points, at k/16 of its duration for k = 0..16. A curved segment becomes a
    ''' straight 2-point segment when its S velocity or its time is 0. All pairs go to the graph in
    ''' one PlotXY call.
    ''' </summary>
    Sub show_Speed_Profile()

        Dim z As Integer
        ' datavalnum restarts at 0 before the early exit, so even a call that plots nothing leaves
        ' the count at 0.
        datavalnum = 0

        ' Nothing is written or plotted when the target distance is 0 or the planned top velocity
        ' is 0.
        If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub
        Dim I0, I1, I9, I2, I10, I3, I11, I4, I12, I5, I13 As Point
        Dim I6, I14, I7, I15, I8, I16 As Point
        Dim curvePoints() As Point

        Dim SScale As Double

        '圖示座標軸
        DefInstance.Text = "PCI-8154 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)
        ' SScale is one sixteenth. Multiplied by k = 1..15 it places the interior samples of a
        ' curved segment, and the segment end supplies k = 16.
        SScale = 0.0625

        pp.Color = Color.Red
        pp.Width = 2

        ' Only the first draw after a re-plan picks the ranges. Redraws from the scroll handlers
        ' skip this block, so the minimum and maximum they set on the graph are not overwritten.
        If Autocount = 0 Then

            Autocount = Autocount + 1


            ' A fresh plan always shows the x range from 0. A minimum set earlier by ScrollXMin is
            ' dropped on the graph, while XAxis_Mintemp keeps its last value.
            AxDXYGraph1.XAxis.Minimum = 0

            ' The x-axis top is the smallest step of a fixed ladder at or above the total move
            ' time Tacc + Tx + Tdec. Steps are 0.001 up to 0.01, 0.01 up to 0.1, 0.1 up to 1 and 1
            ' up to 10, followed by 20 and 40. Each range is exclusive below and inclusive above:
            ' a total of 0.0345 s gives 0.04, exactly 0.03 gives 0.03, and 15 s gives 20. MaxX
            ' shows the same top.
            If dblTacc + dblTx + dblTdec > 0.001 And dblTacc + dblTx + dblTdec <= 0.002 Then
                MaxX.Text = "0.002"
                AxDXYGraph1.XAxis.Maximum = 0.002
                XAxis_Maximum = 0.002
            ElseIf dblTacc + dblTx + dblTdec > 0.002 And dblTacc + dblTx + dblTdec <= 0.003 Then
                MaxX.Text = "0.003"
                AxDXYGraph1.XAxis.Maximum = 0.003
                XAxis_Maximum = 0.003
            ElseIf dblTacc + dblTx + dblTdec > 0.003 And dblTacc + dblTx + dblTdec <= 0.004 Then
                MaxX.Text = "0.004"
                AxDXYGraph1.XAxis.Maximum = 0.004
                XAxis_Maximum = 0.004
            ElseIf dblTacc + dblTx + dblTdec > 0.004 And dblTacc + dblTx + dblTdec <= 0.005 Then
                MaxX.Text = "0.005"
                AxDXYGraph1.XAxis.Maximum = 0.005
                XAxis_Maximum = 0.005
            ElseIf dblTacc + dblTx + dblTdec > 0.005 And dblTacc + dblTx + dblTdec <= 0.006 Then
                MaxX.Text = "0.006"
                AxDXYGraph1.XAxis.Maximum = 0.006
                XAxis_Maximum = 0.006
            ElseIf dblTacc + dblTx + dblTdec > 0.006 And dblTacc + dblTx + dblTdec <= 0.007 Then
                MaxX.Text = "0.007"
                AxDXYGraph1.XAxis.Maximum = 0.007
                XAxis_Maximum = 0.007
            ElseIf dblTacc + dblTx + dblTdec > 0.007 And dblTacc + dblTx + dblTdec <= 0.008 Then
                MaxX.Text = "0.008"
                AxDXYGraph1.XAxis.Maximum = 0.008
                XAxis_Maximum = 0.008
            ElseIf dblTacc + dblTx + dblTdec > 0.008 And dblTacc + dblTx + dblTdec <= 0.009 Then
                MaxX.Text = "0.009"
                AxDXYGraph1.XAxis.Maximum = 0.009
                XAxis_Maximum = 0.009
            ElseIf dblTacc + dblTx + dblTdec > 0.009 And dblTacc + dblTx + dblTdec <= 0.01 Then
                MaxX.Text = "0.01"
                AxDXYGraph1.XAxis.Maximum = 0.01
                XAxis_Maximum = 0.01
            ElseIf dblTacc + dblTx + dblTdec > 0.01 And dblTacc + dblTx + dblTdec <= 0.02 Then
                MaxX.Text = "0.02"
                AxDXYGraph1.XAxis.Maximum = 0.02
                XAxis_Maximum = 0.02
            ElseIf dblTacc + dblTx + dblTdec > 0.02 And dblTacc + dblTx + dblTdec <= 0.03 Then
                MaxX.Text = "0.03"
                AxDXYGraph1.XAxis.Maximum = 0.03
                XAxis_Maximum = 0.03
            ElseIf dblTacc + dblTx + dblTdec > 0.03 And dblTacc + dblTx + dblTdec <= 0.04 Then
                MaxX.Text = "0.04"
                AxDXYGraph1.XAxis.Maximum = 0.04
                XAxis_Maximum = 0.04
            ElseIf dblTacc + dblTx + dblTdec > 0.04 And dblTacc + dblTx + dblTdec <= 0.05 Then
                MaxX.Text = "0.05"
                AxDXYGraph1.XAxis.Maximum = 0.05
                XAxis_Maximum = 0.05
            ElseIf dblTacc + dblTx + dblTdec > 0.05 And dblTacc + dblTx + dblTdec <= 0.06 Then
                MaxX.Text = "0.06"
                AxDXYGraph1.XAxis.Maximum = 0.06
                XAxis_Maximum = 0.06
            ElseIf dblTacc + dblTx + dblTdec > 0.06 And dblTacc + dblTx + dblTdec <= 0.07 Then
                MaxX.Text = "0.07"
                AxDXYGraph1.XAxis.Maximum = 0.07
                XAxis_Maximum = 0.07
            ElseIf dblTacc + dblTx + dblTdec > 0.07 And dblTacc + dblTx + dblTdec <= 0.08 Then
                MaxX.Text = "0.08"
                AxDXYGraph1.XAxis.Maximum = 0.08
                XAxis_Maximum = 0.08
            ElseIf dblTacc + dblTx + dblTdec > 0.08 And dblTacc + dblTx + dblTdec <= 0.09 Then
                MaxX.Text = "0.09"
                AxDXYGraph1.XAxis.Maximum = 0.09
                XAxis_Maximum = 0.09
            ElseIf dblTacc + dblTx + dblTdec > 0.09 And dblTacc + dblTx + dblTdec <= 0.1 Then
                MaxX.Text = "0.1"
                AxDXYGraph1.XAxis.Maximum = 0.1
                XAxis_Maximum = 0.1
            ElseIf dblTacc + dblTx + dblTdec > 0.1 And dblTacc + dblTx + dblTdec <= 0.2 Then
                MaxX.Text = "0.2"
                AxDXYGraph1.XAxis.Maximum = 0.2
                XAxis_Maximum = 0.2
            ElseIf dblTacc + dblTx + dblTdec > 0.2 And dblTacc + dblTx + dblTdec <= 0.3 Then
                MaxX.Text = "0.3"
                AxDXYGraph1.XAxis.Maximum = 0.3
                XAxis_Maximum = 0.3
            ElseIf dblTacc + dblTx + dblTdec > 0.3 And dblTacc + dblTx + dblTdec <= 0.4 Then
                MaxX.Text = "0.4"
                AxDXYGraph1.XAxis.Maximum = 0.4
                XAxis_Maximum = 0.4
            ElseIf dblTacc + dblTx + dblTdec > 0.4 And dblTacc + dblTx + dblTdec <= 0.5 Then
                MaxX.Text = "0.5"
                AxDXYGraph1.XAxis.Maximum = 0.5
                XAxis_Maximum = 0.5
            ElseIf dblTacc + dblTx + dblTdec > 0.5 And dblTacc + dblTx + dblTdec <= 0.6 Then
                MaxX.Text = "0.6"
                AxDXYGraph1.XAxis.Maximum = 0.6
                XAxis_Maximum = 0.6
            ElseIf dblTacc + dblTx + dblTdec > 0.6 And dblTacc + dblTx + dblTdec <= 0.7 Then
                MaxX.Text = "0.7"
                AxDXYGraph1.XAxis.Maximum = 0.7
                XAxis_Maximum = 0.7
            ElseIf dblTacc + dblTx + dblTdec > 0.7 And dblTacc + dblTx + dblTdec <= 0.8 Then
                MaxX.Text = "0.8"
                AxDXYGraph1.XAxis.Maximum = 0.8
                XAxis_Maximum = 0.8
            ElseIf dblTacc + dblTx + dblTdec > 0.8 And dblTacc + dblTx + dblTdec <= 0.9 Then
                MaxX.Text = "0.9"
                AxDXYGraph1.XAxis.Maximum = 0.9
                XAxis_Maximum = 0.9
            ElseIf dblTacc + dblTx + dblTdec > 0.9 And dblTacc + dblTx + dblTdec <= 1 Then
                ' From a total above 0.9, the x scale Pdiff(0) is set as well. It is 710/10 = 71
                ' per unit up to 10, 35.5 up to 20, 17.75 up to 40, and 710 divided by the total
                ' above 40. For smaller totals Pdiff(0) keeps the value it already had.
                Pdiff(0) = 710 / 10
                MaxX.Text = "1"
                AxDXYGraph1.XAxis.Maximum = 1
                XAxis_Maximum = 1
            ElseIf dblTacc + dblTx + dblTdec > 1 And dblTacc + dblTx + dblTdec <= 2 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "2"
                AxDXYGraph1.XAxis.Maximum = 2
                XAxis_Maximum = 2
            ElseIf dblTacc + dblTx + dblTdec > 2 And dblTacc + dblTx + dblTdec <= 3 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "3"
                AxDXYGraph1.XAxis.Maximum = 3
                XAxis_Maximum = 3
            ElseIf dblTacc + dblTx + dblTdec > 3 And dblTacc + dblTx + dblTdec <= 4 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "4"
                AxDXYGraph1.XAxis.Maximum = 4
                XAxis_Maximum = 4
            ElseIf dblTacc + dblTx + dblTdec > 4 And dblTacc + dblTx + dblTdec <= 5 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "5"
                AxDXYGraph1.XAxis.Maximum = 5
                XAxis_Maximum = 5
            ElseIf dblTacc + dblTx + dblTdec > 5 And dblTacc + dblTx + dblTdec <= 6 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "6"
                AxDXYGraph1.XAxis.Maximum = 6
                XAxis_Maximum = 6
            ElseIf dblTacc + dblTx + dblTdec > 6 And dblTacc + dblTx + dblTdec <= 7 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "7"
                AxDXYGraph1.XAxis.Maximum = 7
                XAxis_Maximum = 7
            ElseIf dblTacc + dblTx + dblTdec > 7 And dblTacc + dblTx + dblTdec <= 8 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "8"
                AxDXYGraph1.XAxis.Maximum = 8
                XAxis_Maximum = 8
            ElseIf dblTacc + dblTx + dblTdec > 8 And dblTacc + dblTx + dblTdec <= 9 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "9"
                AxDXYGraph1.XAxis.Maximum = 9
                XAxis_Maximum = 9
            ElseIf dblTacc + dblTx + dblTdec > 9 And dblTacc + dblTx + dblTdec <= 10 Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "10"
                AxDXYGraph1.XAxis.Maximum = 10
                XAxis_Maximum = 10
            ElseIf dblTacc + dblTx + dblTdec > 10 And dblTacc + dblTx + dblTdec <= 20 Then
                Pdiff(0) = 355 / 10
                MaxX.Text = "20"
                AxDXYGraph1.XAxis.Maximum = 20
                XAxis_Maximum = 20
            ElseIf dblTacc + dblTx + dblTdec > 20 And dblTacc + dblTx + dblTdec <= 40 Then
                Pdiff(0) = 177.5 / 10
                MaxX.Text = "40"
                AxDXYGraph1.XAxis.Maximum = 40
                XAxis_Maximum = 40
            ElseIf dblTacc + dblTx + dblTdec <= 0.001 Then
                MaxX.Text = "0.001"
                AxDXYGraph1.XAxis.Maximum = 0.001
                XAxis_Maximum = 0.001
            Else
                ' A total above 40 uses the total rounded up to a whole second as the axis top;
                ' 55.3 s gives 56.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                MaxX.Text = Math.Ceiling(dblTacc + dblTx + dblTdec)
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If

            ' The velocity axis runs from 0 to the requested SdblVmax, not the planned dblVmax.
            ' That range is kept in YAxis_Maximum and YAxis_Minimum as the base for the y scroll
            ' handlers.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0

        End If

        ' Recomputed on every draw as 500 divided by the requested top velocity. A velocity equal
        ' to SdblVmax therefore lands 500 units above the y base of 520, at 20; with SdblVmax 1000
        ' the scale is 0.5 per velocity unit.
        Pdiff(1) = 500 / (SdblVmax)
        ' MaxY shows the requested top velocity on every draw, even after ScrollYMax has lowered
        ' the visible maximum. MaxX is written only in the first-draw block.
        MaxY.Text = SdblVmax

        ' A Pdiffval of 1 leaves the plotted values in the units of the profile: time and velocity
        ' exactly as computed.
        Pdiffval(0) = 1
        Pdiffval(1) = 1

        ' Segment 1 runs from (0, Vmin) to (Ta, Vmin + VSvacc). Every later segment copies Pend
        ' into Pstart before setting a new Pend, so the segments must be built in this order.
        Pstart(0) = 0
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc

        ' Integer coordinates have their origin at x = 50, y = 520, and y grows downward, so
        ' higher velocities give smaller y. Assigning the Double results to Integer fields rounds
        ' them.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        ' A zero S velocity or a zero Ta collapses this segment to its two endpoints, four values.
        ' The trapezoidal path sets both to 0, so there segment 1 is the point (0, Vmin) written
        ' twice.
        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4

        Else

            I0 = New Point(x1, y1)
            ' Follows the concave rise v = Vmin + (VSvacc / Ta^2) * t^2, with t at k/16 of the
            ' segment length. The offset is subtracted from y1 because y grows downward.
            I1 = New Point(x1 + (x2 - x1) * SScale * 1, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * SScale * 2, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * SScale * 3, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * SScale * 4, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * SScale * 5, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * SScale * 6, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * SScale * 7, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * SScale * 8, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I9 = New Point(x1 + (x2 - x1) * SScale * 9, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * SScale * 10, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * SScale * 11, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * SScale * 12, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * SScale * 13, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * SScale * 14, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * SScale * 15, y1 - (dblVSvacc / (dblTa ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I16 = New Point(x2, y2)
            curvePoints = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}

            ' The same parabola in plot units: at t = Ta the added term equals VSvacc and meets
            ' the segment end. With Vmin 0, VSvacc 250 and Ta 1/30 s, k = 8 gives t = 1/60 s and a
            ' velocity of 250 * (1/2)^2 = 62.5.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = (Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 32) = (Pend(0) * Pdiffval(0))
            dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))

            ' The 17 pairs (start, 15 interior samples and end) take 34 slots.
            datavalnum = datavalnum + 34

        End If


        ' Segment 2 is the straight part of acceleration, from (Ta, Vmin + VSvacc) to (Tacc - Ta,
        ' Vmax - VSvacc). With Vmin 0, Vmax 1000, VSvacc 250 and Tacc 0.1, Ta = 1/30, and the line
        ' rises 500 over 1/30 s, a slope of 15000. That equals the parabola's end slope 2 * 250 /
        ' (1/30), so the joins are smooth. On the trapezoidal path this is the whole ramp from (0,
        ' Vmin) to (Tacc, Vmax).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc - dblTa
        Pend(1) = dblVmax - dblVSvacc

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

        datavalnum = datavalnum + 4

        ' Segment 3 rounds into Vmax and ends at (Tacc, Vmax).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

            datavalnum = datavalnum + 4

        Else

            I0 = New Point(x1, y1)

            ' Mirror of segment 1: the sample at k uses (16 - k)/16 of the segment, so the squared
            ' offset shrinks from 15/16 to 1/16 and the curve flattens as it reaches Vmax. Because
            ' y grows downward, the offset is added to y2.
            I1 = New Point(x1 + (x2 - x1) * SScale * 1, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))

            I2 = New Point(x1 + (x2 - x1) * SScale * 2, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * SScale * 3, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * SScale * 4, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * SScale * 5, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * SScale * 6, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * SScale * 7, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * SScale * 8, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))

            I9 = New Point(x1 + (x2 - x1) * SScale * 9, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * SScale * 10, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * SScale * 11, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * SScale * 12, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * SScale * 13, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * SScale * 14, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * SScale * 15, y2 + (dblVSvacc / (dblTa ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))

            I16 = New Point(x2, y2)
            curvePoints = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 1) * Pdiffval(0)
            ' Plot form v = Vmax - VSvacc * ((16 - k)/16)^2, since this segment lasts Ta. With
            ' Vmax 1000 and VSvacc 250, k = 8 gives 1000 - 62.5 = 937.5. At k = 0 and k = 16 the
            ' formula gives Vmax - VSvacc and Vmax, matching both ends.
            dataval(datavalnum + 3) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = (Pend(1) - (dblVSvacc / (dblTa ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 32) = (Pend(0) * Pdiffval(0))
            dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 34

        End If

        ' Segment 4 holds Vmax from Tacc to Tacc + Tx and is always straight, four values.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

        datavalnum = datavalnum + 4

        ' Segment 5 starts deceleration with a curve from (Tacc + Tx, Vmax) down to Vmax - VSvdec
        ' after Td. It uses the deceleration S velocity and Td in place of the acceleration
        ' values.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

            datavalnum = datavalnum + 4

        Else

            I0 = New Point(x1, y1)

            ' The offset (VSvdec / Td^2) * t^2 is added to y1 because y grows downward: the
            ' velocity falls, slowly at first.
            I1 = New Point(x1 + (x2 - x1) * SScale * 1, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * SScale * 2, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * SScale * 3, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * SScale * 4, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * SScale * 5, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * SScale * 6, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * SScale * 7, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * SScale * 8, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))

            I9 = New Point(x1 + (x2 - x1) * SScale * 9, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * SScale * 10, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * SScale * 11, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * SScale * 12, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * SScale * 13, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * SScale * 14, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * SScale * 15, y1 + (dblVSvdec / (dblTd ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I16 = New Point(x2, y2)
            curvePoints = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 1) * Pdiffval(0)
            ' Plot form v = Vmax - VSvdec * (k/16)^2, which reaches Vmax - VSvdec at k = 16.
            dataval(datavalnum + 3) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = (Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 32) = (Pend(0) * Pdiffval(0))
            dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 34

        End If

        ' Segment 6 is the straight part of deceleration, ending at time Tacc + Tx + Tdec - Td
        ' with velocity Vmin + VSvdec. On the trapezoidal path it is the whole ramp down to (Tacc
        ' + Tx + Tdec, Vmin).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

        datavalnum = datavalnum + 4

        ' Segment 7 settles into Vmin at the total move time, which lies at or below the x-axis
        ' top chosen on the first draw.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)


        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4

        Else

            I0 = New Point(x1, y1)

            ' Mirror of segment 5: VSvdec times ((16 - k)/16)^2 is subtracted from y2, so the
            ' curve flattens as the velocity reaches Vmin.
            I1 = New Point(x1 + (x2 - x1) * SScale * 1, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * SScale * 2, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * SScale * 3, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * SScale * 4, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * SScale * 5, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * SScale * 6, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * SScale * 7, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * SScale * 8, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))

            I9 = New Point(x1 + (x2 - x1) * SScale * 9, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * SScale * 10, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * SScale * 11, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * SScale * 12, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * SScale * 13, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * SScale * 14, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * SScale * 15, y2 - (dblVSvdec / (dblTd ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            I16 = New Point(x2, y2)
            curvePoints = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 1) * Pdiffval(0)
            ' Plot form v = Vmin + VSvdec * ((16 - k)/16)^2. With Vmin 0 and VSvdec 250, k = 12
            ' gives 250 * (1/4)^2 = 15.625.
            dataval(datavalnum + 3) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * SScale * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = (Pend(1) + (dblVSvdec / (dblTd ^ 2)) * (SScale * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1))
            dataval(datavalnum + 32) = (Pend(0) * Pdiffval(0))
            dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 34
        End If

        ' ReDim without Preserve makes a new array of exactly datavalnum slots: 28 for a
        ' trapezoidal profile and 148 for an S-curve. The graph then receives only this draw's
        ' pairs and none of the older values left in dataval.
        ReDim dataval2(datavalnum - 1)

        For z = 0 To datavalnum - 1
            dataval2(z) = dataval(z)
        Next z

        AxDXYGraph1.PlotXY(dataval2, 0)


    End Sub


	Private Sub SpeedProfile54b_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        If ChoiceCardType <> "PCI-8154" Then Exit Sub
        If SpeedProfile54b.DefInstance.IsInitializing = False Then Exit Sub

	End Sub

    ''' <summary>
    ''' Plans and draws the profile from the Operate54a values when the form loads, and copies those
    ''' values into the W boxes for later re-plans through Button1. DBoolean1 state 4 selects
    ''' absolute planning with the target from Position1, and state 3 relative planning from
    ''' Distance. With neither set, the form returns before any library call and stays not ready.
    ''' Single_axis_move_profile returning 0 selects the trapezoidal calls; any other value selects
    ''' the S-curve calls.
    ''' </summary>
    Private Sub SpeedProfile54b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Any runtime error below jumps to the message at the end, which skips the ready flag.
        On Error GoTo SpeedProfile54b_Load_Error

        ' The axis is read again on every load, so the form follows the axis chosen at that
        ' moment, while intCardNo keeps its value from construction.
        intAxisNo = [Global].intChoiceAxisNo

        SdblVmax = Val([Global].Operate54a.Maximum_Velocity.Text)
        SdblVmin = Val([Global].Operate54a.Start_Velocity.Text)
        SdblVSvacc = Val([Global].Operate54a.S_Acceleration.Text)
        SdblVSvdec = Val([Global].Operate54a.S_Deceleration.Text)
        SdblTacc = Val([Global].Operate54a.T_Acceleration.Text)
        SdblTdec = Val([Global].Operate54a.T_Deceleration.Text)
        ' Resetting Autocount makes the coming draw choose fresh axis ranges for the new plan.
        Autocount = 0
        If [Global].Operate54a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Val([Global].Operate54a.Position1.Text)
            strMode = "absolute"

            ' Trapezoidal path: the S boxes are disabled, and the S velocities are zeroed before
            ' the call.
            If [Global].Operate54a.Single_axis_move_profile([Global].intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance

                dblVSvacc = 0
                dblVSvdec = 0
                ' The requested distance, velocities and times are passed first. dblVmin, dblVmax,
                ' dblTacc, dblTdec and dblTx follow; the text boxes and the plot show these
                ' afterwards.
                intret = PCI_8154.B_8154_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                ' Ta and Td are zeroed after the call, so values left by an earlier S-curve plan
                ' cannot bend this plot.
                dblTa = 0
                dblTd = 0

            Else

                ' S-curve path: the S boxes are enabled and filled so Button1 can re-plan with
                ' edited S velocities.
                WVSvacc.Enabled = True
                WVSvdec.Enabled = True

                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WVSvacc.Text = SdblVSvacc
                WVSvdec.Text = SdblVSvdec
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance

                intret = PCI_8154.B_8154_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                ' When the planned acceleration S velocity comes back 0, half the velocity change
                ' is used instead. Then Ta = (Vmax - Vmin) * Tacc / (2 * (Vmax - Vmin)) = Tacc /
                ' 2: the two curves meet at mid-ramp with no straight part. For example, Vmin 0,
                ' Vmax 1000 and Tacc 0.2 give VSvacc 500 and Ta 0.1.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    ' Ta = 2 * VS * Tacc / (Vmax - Vmin + 2 * VS) is the time per curve that lets
                    ' two curves of VS, plus a straight part at the curves' end slope, fill Tacc.
                    ' Vmin 0, Vmax 1000, VSvacc 250 and Tacc 0.1 give 50 / 1500 = 1/30 s per
                    ' curve, leaving 1/30 s straight.
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                ' Deceleration follows the same rule with VSvdec, Tdec and Td, including the
                ' fallback for a zero S velocity.
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If

            End If
        ElseIf [Global].Operate54a.DBoolean1.GetState(3) = 1 Then

            ' Relative mode mirrors the absolute branch, with the Distance box as target and the
            ' tr and sr profile calls.
            SdblDistance = Val([Global].Operate54a.Distance.Text)
            strMode = "relative"
            If [Global].Operate54a.Single_axis_move_profile([Global].intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8154.B_8154_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else

                WVSvacc.Enabled = True
                WVSvdec.Enabled = True

                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WVSvacc.Text = SdblVSvacc
                WVSvdec.Text = SdblVSvdec
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance

                intret = PCI_8154.B_8154_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If

            End If

        Else
            Exit Sub

        End If

        ' Checked once after either branch, so a nonzero code from whichever profile call ran
        ' skips the displays, the draw and the ready flag.
        If intret <> 0 Then GoTo SpeedProfile54b_Load_Error
        txtMode.Text = strMode
        ' Fix truncates toward zero, and Mid keeps at most the first characters of the text: 10
        ' for velocities and distance, 6 for times. A Tacc of 0.0333333 shows as 0.0333, and a
        ' Vmax of 999.9 as 999.
        txtVmax.Text = Mid(Fix(dblVmax), 1, 10)
        txtVmin.Text = Mid(Fix(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(Fix(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(Fix(dblVSvdec), 1, 10)
        txtTacc.Text = Mid(dblTacc, 1, 6)
        txtTx.Text = Mid(dblTx, 1, 6)
        txtTdec.Text = Mid(dblTdec, 1, 6)
        txtDistance.Text = Mid(Fix(SdblDistance), 1, 10)
        ' Draws before setting the ready flag, so the flag becomes True only once a plot has been
        ' made.
        show_Speed_Profile()

        DefInstance.IsInitializing = True
        Exit Sub

SpeedProfile54b_Load_Error:

        ' Shows the number in intret, the return code of the last library call, together with the
        ' description of any runtime error. The ready flag stays False.
        intret = MsgBox(intret & " " & Err.Description)


	End Sub

    ''' <summary>
    ''' Re-plans from the values typed into this form's W boxes instead of Operate54a. The mode,
    ''' target and curve type still come from Operate54a. It runs only on a ready form and leaves
    ''' the W boxes and their enabled state unchanged. On success it redraws with fresh axis ranges
    ''' through the Autocount reset.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click

        If DefInstance.IsInitializing = False Then Exit Sub


        ' A runtime error or a nonzero return code ends at the message below without a redraw.
        On Error GoTo Button1_Click_Error

        intAxisNo = [Global].intChoiceAxisNo
        SdblVmax = Val(WVmax.Text)
        SdblVmin = Val(WVmin.Text)
        SdblVSvacc = Val(WVSvacc.Text)
        SdblVSvdec = Val(WVSvdec.Text)
        SdblTacc = Val(WTacc.Text)
        SdblTdec = Val(WTdec.Text)

        Autocount = 0
        ' The mode is read from Operate54a again, so switching between absolute and relative there
        ' changes what a click plans. The target comes from Position1 or Distance on Operate54a;
        ' WDistance is not read.
        If [Global].Operate54a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Val([Global].Operate54a.Position1.Text)
            strMode = "absolute"

            If [Global].Operate54a.Single_axis_move_profile([Global].intChoiceAxisNo) = 0 Then


                ' Zeroing the S values before the trapezoidal call, and Ta and Td after it, keeps
                ' old S-curve values out of the straight-line plot.
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8154.B_8154_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0

            Else
                intret = PCI_8154.B_8154_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                ' Ta and Td are derived exactly as in Load, including the fallback to half the
                ' velocity change when a planned S velocity is 0.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If

        ElseIf [Global].Operate54a.DBoolean1.GetState(3) = 1 Then
            SdblDistance = Val([Global].Operate54a.Distance.Text)
            strMode = "relative"
            If [Global].Operate54a.Single_axis_move_profile([Global].intChoiceAxisNo) = 0 Then

                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8154.B_8154_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0

            Else

                intret = PCI_8154.B_8154_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If

            End If
        Else

            Exit Sub
        End If

        ' Same display and draw steps as Load, but the ready flag is not touched because it is
        ' already True here.
        If intret <> 0 Then GoTo Button1_Click_Error
        txtMode.Text = strMode
        txtVmax.Text = Mid(Fix(dblVmax), 1, 10)
        txtVmin.Text = Mid(Fix(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(Fix(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(Fix(dblVSvdec), 1, 10)
        txtTacc.Text = Mid(dblTacc, 1, 6)
        txtTx.Text = Mid(dblTx, 1, 6)
        txtTdec.Text = Mid(dblTdec, 1, 6)
        txtDistance.Text = Mid(Fix(SdblDistance), 1, 10)
        show_Speed_Profile()

        Exit Sub

Button1_Click_Error:

        ' Shows the last return code together with any runtime error description, as Load does.
        intret = MsgBox(intret & " " & Err.Description)


	End Sub
    ''' <summary>
    ''' Sets the visible x minimum to the thumb's fraction of the full x range, after recomputing
    ''' the current maximum from ScrollXMax, whose thumb counts down from the top. With
    ''' XAxis_Maximum 0.04, ScrollXMin at 25 of 100 and ScrollXMax at 50 of 100, the minimum is 0.01
    ''' and the maximum 0.02. The minimum is applied and the curve redrawn only while it stays below
    ''' that maximum; otherwise the scroll changes nothing on the graph.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        If SpeedProfile54b.DefInstance.IsInitializing = False Then Exit Sub
        ' The / operator yields a Double even for Integer operands, so the fraction keeps its
        ' decimals.
        Dim NewScrollpro As Double = ScrollXMin.Value / ScrollXMin.Maximum
        XAxis_Maxtemp = XAxis_Maximum * (1 - ScrollXMax.Value / ScrollXMax.Maximum)
        Dim dblMintemp As Double = 0 + XAxis_Maximum * NewScrollpro
        If dblMintemp < XAxis_Maxtemp Then
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp

            ' Autocount is already 1 here, so the redraw keeps the new minimum instead of choosing
            ' the ranges again.
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' The thumb position measures how far the top is pulled down: value 0 keeps the full
    ''' XAxis_Maximum, and 25 of 100 gives 75 percent of it. The new maximum is applied only while
    ''' it stays above the last accepted minimum, which is 0 until ScrollXMin has been used.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        If SpeedProfile54b.DefInstance.IsInitializing = False Then Exit Sub
        Dim NewScrollpro As Double = 1 - ScrollXMax.Value / ScrollXMax.Maximum
        XAxis_Maxtemp = XAxis_Maximum * NewScrollpro

        If XAxis_Maxtemp > XAxis_Mintemp Then
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' Same as the x minimum, on the velocity axis, whose full range runs from 0 to the requested
    ''' top velocity. With YAxis_Maximum 1000 and ScrollYMin at 10 of 100, the minimum becomes 100,
    ''' applied only while below the maximum implied by ScrollYMax.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        If SpeedProfile54b.DefInstance.IsInitializing = False Then Exit Sub
        Dim NewScrollpro As Double = ScrollYMin.Value / ScrollYMin.Maximum
        YAxis_Maxtemp = YAxis_Maximum * (1 - ScrollYMax.Value / ScrollYMax.Maximum)
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * NewScrollpro
        If dblMintemp < YAxis_Maxtemp Then
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' Velocity-axis counterpart of ScrollXMax: ScrollYMax at 40 of 100 with a full top of 1000
    ''' gives 600. The new top is applied only while it stays above the last accepted y minimum,
    ''' which is 0 until ScrollYMin has been used.
    ''' </summary>
    Private Sub ScrollYMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        If SpeedProfile54b.DefInstance.IsInitializing = False Then Exit Sub
        Dim NewScrollpro As Double = 1 - ScrollYMax.Value / ScrollYMax.Maximum
        YAxis_Maxtemp = YAxis_Maximum * NewScrollpro

        If YAxis_Maxtemp > YAxis_Mintemp Then
            AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub

End Class
