' Draws a velocity-versus-time chart of a single-axis move for the chosen axis, using the speeds,
' acceleration times and S-curve values entered on Operate64a. Load copies those requests, uses
' Operate64a's mode and profile settings to pick one of four profile calls, and reads the planned
' speeds and times back into the dbl fields. It shows both the requests and the plan, calls
' show_Speed_Profile, and only then raises IsInitializing. show_Speed_Profile turns the plan into
' seven pieces (curved rise, ramp, curved approach, cruise, and the mirror three for deceleration)
' and hands them to the graph as interleaved time, velocity pairs. Button1 repeats the calculation
' from the editable W boxes, and four scroll bars narrow the axis ranges and redraw. The
' IsInitializing flag gates the button, the scroll bars and the Closed reset, and Autocount lets
' only the first draw after Load or Button1 choose the axis ranges.
Option Strict Off
Option Explicit On
Partial Friend Class SpeedProfile64b
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the new form as the shared default instance when none is stored yet and either the
    ''' DefInstance getter is creating it or the program's entry point is declared in this form
    ''' type. Otherwise the form works on its own and DefInstance keeps whatever it held.
    ''' InitializeComponent runs after this check in every case.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing for an assembly without one; the resulting exception is
                ' caught and the form simply stays unregistered.
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The shared default form. The DefInstance getter fills it on demand and the constructor may
    ''' also set it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile64b
    ''' <summary>
    ''' True only while the DefInstance getter is inside New, so that the constructor knows to store
    ''' itself.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the stored form, or a fresh one when none is stored or the stored one has been
    ''' disposed, so a closed and disposed chart is replaced on the next access. The flag is raised
    ''' around New so the constructor stores Me. The setter replaces the stored form without any
    ''' check.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile64b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile64b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile64b)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' True once Load has run through to its end; Button1, the four scroll handlers and the Closed
    ''' reset do nothing while it is False. A Load that fails, gets a nonzero status or finds no
    ''' mode selected leaves it False.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property


    ''' <summary>
    ''' Status of the last profile call. Zero lets Load and Button1 go on to display and draw; any
    ''' other value is shown as a bare number and stops them.
    ''' </summary>
    Dim intret As Integer
    ''' <summary>
    ''' Captured once when the form is built, and only the caption uses it. Nothing reloads it,
    ''' unlike intAxisNo, which Load and Button1 refresh.
    ''' </summary>
    Dim intCardNo As Integer = intChoiceCardNo
    Dim intAxisNo As Integer = intChoiceAxisNo

    ''' <summary>
    ''' Start and end of the piece show_Speed_Profile is working on, with index 0 as time and index
    ''' 1 as velocity. Each piece starts exactly where the previous one ended.
    ''' </summary>
    Dim Pstart(1), Pend(1) As Double

    ''' <summary>
    ''' These hold the requested values, converted from Operate64a's text when the form is built.
    ''' Val gives 0 for a non-numeric text here. Load reads them again.
    ''' </summary>
    Dim SdblVmax As Double = Val(Operate64a.Maximum_Velocity.Text)
    Dim SdblVmin As Double = Val(Operate64a.Start_Velocity.Text)
    Dim SdblVSvacc As Double = Val(Operate64a.S_Acceleration.Text)
    Dim SdblVSvdec As Double = Val(Operate64a.S_Deceleration.Text)
    Dim SdblTacc As Double = Val(Operate64a.T_Acceleration.Text)
    Dim SdblTdec As Double = Val(Operate64a.T_Deceleration.Text)
    ''' <summary>
    ''' Move distance or target position, taken from Operate64a in Load and from WDistance in
    ''' Button1. Zero makes show_Speed_Profile plot nothing.
    ''' </summary>
    Dim SdblDistance As Double
    ''' <summary>
    ''' The plan read after the profile call: start and top speed, total acceleration and
    ''' deceleration times, cruise time dblTx, and the S-curve velocity parts. dblTa and dblTd are
    ''' the durations of the curved pieces, derived in Load and Button1 or forced to 0 for straight
    ''' ramps.
    ''' </summary>
    Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec, dblTa, dblTd, dblTx As Double
    ''' <summary>
    ''' Text shown in txtMode, either absolute or relative.
    ''' </summary>
    Dim strMode As String
    ''' <summary>
    ''' Top of the time axis, chosen on the first draw; the X scroll bars take their fractions of
    ''' it.
    ''' </summary>
    Dim XAxis_Maximum As Double
    Dim XAxis_Minimum As Double = 0
    ''' <summary>
    ''' Velocity range set on the first draw, 0 up to SdblVmax; the Y scroll bars take their
    ''' fractions of it.
    ''' </summary>
    Dim YAxis_Maximum, YAxis_Minimum As Double
    ''' <summary>
    ''' Axis limits last computed by the scroll handlers. Each start handler checks its candidate
    ''' against the matching Maxtemp, and each end handler checks against the matching Mintemp,
    ''' which starts at 0.
    ''' </summary>
    Dim XAxis_Maxtemp, XAxis_Mintemp, YAxis_Maxtemp, YAxis_Mintemp As Double

    Dim pp As New System.Drawing.Pen(System.Drawing.Color.Red)
    Dim pp2 As New System.Drawing.Pen(System.Drawing.Color.Green)
    ''' <summary>
    ''' Pixel ends of the current piece: x is 50 plus time times Pdiff(0), and y is 520 minus
    ''' velocity times Pdiff(1), so a velocity of SdblVmax lands at 20. Only the Point values use
    ''' them.
    ''' </summary>
    Dim x, y As Single
    Dim x1, y1, x2, y2 As Integer
    ''' <summary>
    ''' Pixel scales. Pdiff(0) is set with the time axis: 71 per unit for totals above 0.9 up to 10,
    ''' then 35.5, 17.75, or 710 divided by a total above 40. For totals up to 0.9 it keeps its
    ''' previous value, 0 at first. Pdiff(1) is 500 divided by SdblVmax.
    ''' </summary>
    Dim Pdiff(1) As Double
    ''' <summary>
    ''' Zero means the next show_Speed_Profile call chooses the axis ranges, and that call then
    ''' raises it. Redraws from the scroll handlers therefore keep the limits the handlers set. Load
    ''' and Button1 reset it.
    ''' </summary>
    Dim Autocount As Integer = 0

    ''' <summary>
    ''' Working buffer of interleaved time and velocity values. One draw writes between 28 and 148
    ''' of them: 4 per straight piece and 34 per curved piece, over seven pieces, three of them
    ''' always straight.
    ''' </summary>
    Dim dataval(65535) As Double
    ''' <summary>
    ''' Exact-length copy handed to the graph; show_Speed_Profile redimensions it on each draw.
    ''' </summary>
    Dim dataval2(65535) As Double
    ''' <summary>
    ''' Count of values written in the current draw, which is also the next write index.
    ''' </summary>
    Dim datavalnum As Integer
    ''' <summary>
    ''' Output scales, both 1, so the plotted values are plain time and velocity.
    ''' </summary>
    Dim Pdiffval(1) As Double
    Private m_IsInitializing As Boolean = False

    ''' <summary>
    ''' Builds the velocity curve from the plan and must run after Load or Button1 has filled the
    ''' dbl fields. Pieces 1 and 3 rise by dblVSvacc over dblTa each, with a straight ramp between
    ''' them. Piece 4 cruises at dblVmax for dblTx, and pieces 5 to 7 mirror the rise using
    ''' dblVSvdec and dblTd. A curved piece becomes 17 points at 16 equal time steps, with its
    ''' velocity change growing as the square of the step fraction. When its S value or its time is
    ''' zero, it becomes one straight segment.
    ''' </summary>
    Public Sub show_Speed_Profile()

        Dim Point1 As Point
        Dim Point2 As Point
        Dim Point3 As Point
        Dim Point4 As Point
        Dim Point5 As Point
        Dim Point6 As Point
        Dim Point7 As Point
        Dim Point8 As Point
        Dim Point9 As Point
        Dim Point10 As Point
        Dim Point11 As Point
        Dim Point12 As Point
        Dim Point13 As Point
        Dim Point14 As Point
        Dim Point15 As Point
        Dim Point16 As Point
        Dim Point17 As Point
        Dim ratio As Double


        ' Reset first so each draw writes the buffer from the start.
        datavalnum = 0
        ' With a zero distance or a zero planned top speed, nothing is sent to the graph and it
        ' keeps its previous plot.
        If SdblDistance = 0 Or dblVmax = 0 Then
            Exit Sub
        End If
        Dim i As Integer
        i = 0
        ' The caption goes through DefInstance, so it lands on the shared default form, which the
        ' getter creates if none is live. Str puts a leading space before a non-negative number.
        DefInstance.Text = "PCI-8164 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)


        ' One sixteenth: each curved piece is cut into 16 equal time steps.
        ratio = 0.0625


        pp.Color = System.Drawing.Color.Red
        pp.Width = 2


        ' Only the first draw after Load or Button1 chooses the ranges. The total time
        ' Tacc+Tx+Tdec is rounded up to the next step of its decade (1 to 9 times 0.001, 0.01, 0.1
        ' or 1), then to 20 or 40, and above 40 to the next whole number. Each band includes its
        ' top, so 0.0345 gets 0.04, exactly 0.005 gets 0.005, and 25 gets 40.
        If Autocount = 0 Then
            Autocount = Autocount + 1

            ' Resets the time axis to start at 0, undoing any start ScrollXMin set before.
            AxDXYGraph1.XAxis.Minimum = 0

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
                ' From this band up to 10, Pdiff(0) is 71, so 10 time units span 710 pixels.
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
                ' Half the scale, so the band top of 20 also spans 710 pixels.
                Pdiff(0) = 355 / 10
                MaxX.Text = "20"
                AxDXYGraph1.XAxis.Maximum = 20
                XAxis_Maximum = 20

            ElseIf dblTacc + dblTx + dblTdec > 20 And dblTacc + dblTx + dblTdec <= 40 Then
                ' A quarter of the scale, so 40 spans 710 pixels.
                Pdiff(0) = 177.5 / 10
                MaxX.Text = "40"
                AxDXYGraph1.XAxis.Maximum = 40
                XAxis_Maximum = 40
            ElseIf dblTacc + dblTx + dblTdec <= 0.001 Then
                MaxX.Text = "0.001"
                AxDXYGraph1.XAxis.Maximum = 0.001
                XAxis_Maximum = 0.001
            Else
                ' Above 40 the pixel scale fits the exact total into 710 pixels, while the axis
                ' top is the total rounded up: 57.3 gives 58. The Double reaches MaxX.Text by
                ' implicit conversion.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                MaxX.Text = Math.Ceiling(dblTacc + dblTx + dblTdec)
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If
            ' The velocity axis uses the requested maximum SdblVmax, not the planned dblVmax.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0
        End If


        ' Recomputed on every draw, unlike the axis ranges.
        Pdiff(1) = 500 / SdblVmax

        ' Implicit Double-to-text conversion under Option Strict Off.
        MaxY.Text = SdblVmax

        Pdiffval(0) = 1
        Pdiffval(1) = 1

        ' Piece 1, the curved rise, runs from (0, dblVmin) to (dblTa, dblVmin + dblVSvacc).
        Pstart(0) = 0
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc
        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))
        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))

        ' On the straight-ramp path both values are 0, so this stores the zero-length segment from
        ' (0, dblVmin) to itself.
        If dblVSvacc = 0 Or dblTa = 0 Then

            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)

            datavalnum = datavalnum + 4

        Else
            ' Pixel points of the same rise, computed from the pixel scales; the plotted values
            ' come from the dataval block further down.
            Point1 = New Point(x1, y1)
            Point2 = New Point((x1 + (x2 - x1) * ratio * 1), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))


            Point3 = New Point((x1 + (x2 - x1) * ratio * 2), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point4 = New Point((x1 + (x2 - x1) * ratio * 3), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point5 = New Point((x1 + (x2 - x1) * ratio * 4), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point6 = New Point((x1 + (x2 - x1) * ratio * 5), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point7 = New Point((x1 + (x2 - x1) * ratio * 6), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point8 = New Point((x1 + (x2 - x1) * ratio * 7), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point9 = New Point((x1 + (x2 - x1) * ratio * 8), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point10 = New Point((x1 + (x2 - x1) * ratio * 9), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point11 = New Point((x1 + (x2 - x1) * ratio * 10), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point12 = New Point((x1 + (x2 - x1) * ratio * 11), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point13 = New Point((x1 + (x2 - x1) * ratio * 12), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point14 = New Point((x1 + (x2 - x1) * ratio * 13), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point15 = New Point((x1 + (x2 - x1) * ratio * 14), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point16 = New Point((x1 + (x2 - x1) * ratio * 15), (y1 - (dblVSvacc / (dblTa ^ 2)) * (((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))

            Point17 = New Point(x2, y2)

            Dim pointss(16) As Point
            pointss(0) = Point1
            pointss(1) = Point2
            pointss(2) = Point3
            pointss(3) = Point4
            pointss(4) = Point5
            pointss(5) = Point6
            pointss(6) = Point7
            pointss(7) = Point8
            pointss(8) = Point9
            pointss(9) = Point10
            pointss(10) = Point11
            pointss(11) = Point12
            pointss(12) = Point13
            pointss(13) = Point14
            pointss(14) = Point15
            pointss(15) = Point16
            pointss(16) = Point17

            ' Writes 17 time, velocity pairs. At step k of 16 the time is dblTa*k/16 and the
            ' velocity is dblVmin + dblVSvacc*(k/16)^2, since (k/16*dblTa)^2 divided by dblTa^2
            ' leaves (k/16)^2. Example: dblVmin 100, dblVSvacc 2000 and dblTa 0.02 give (0.005,
            ' 225) at k = 4. The last pair is the exact end point.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) + (dblVSvacc / (dblTa ^ 2)) * ((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34

        End If

        ' Piece 2 is a straight ramp to (dblTacc - dblTa, dblVmax - dblVSvacc). On the
        ' straight-ramp path it is the whole acceleration, from (0, dblVmin) to (dblTacc,
        ' dblVmax). With the defaults Load applies (dblVSvacc at half the speed change, dblTa at
        ' half of dblTacc), its start and end coincide.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc - dblTa
        Pend(1) = dblVmax - dblVSvacc


        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))

        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4


        ' Piece 3, the curved approach, runs from (dblTacc - dblTa, dblVmax - dblVSvacc) to
        ' (dblTacc, dblVmax).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc
        Pend(1) = dblVmax

        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))

        ' Zero-length at (dblTacc, dblVmax) on the straight-ramp path.
        If dblVSvacc = 0 Or dblTa = 0 Then

            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4

        Else

            Point1 = New Point(x1, y1)
            Point2 = New Point((x1 + (x2 - x1) * ratio * 1), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))


            Point3 = New Point((x1 + (x2 - x1) * ratio * 2), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point4 = New Point((x1 + (x2 - x1) * ratio * 3), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point5 = New Point((x1 + (x2 - x1) * ratio * 4), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point6 = New Point((x1 + (x2 - x1) * ratio * 5), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point7 = New Point((x1 + (x2 - x1) * ratio * 6), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point8 = New Point((x1 + (x2 - x1) * ratio * 7), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point9 = New Point((x1 + (x2 - x1) * ratio * 8), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point10 = New Point((x1 + (x2 - x1) * ratio * 9), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point11 = New Point((x1 + (x2 - x1) * ratio * 10), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point12 = New Point((x1 + (x2 - x1) * ratio * 11), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point13 = New Point((x1 + (x2 - x1) * ratio * 12), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point14 = New Point((x1 + (x2 - x1) * ratio * 13), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point15 = New Point((x1 + (x2 - x1) * ratio * 14), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point16 = New Point((x1 + (x2 - x1) * ratio * 15), (y2 + (dblVSvacc / (dblTa ^ 2)) * (((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))

            Point17 = New Point(x2, y2)

            Dim pointss2(16) As Point
            pointss2(0) = Point1
            pointss2(1) = Point2
            pointss2(2) = Point3
            pointss2(3) = Point4
            pointss2(4) = Point5
            pointss2(5) = Point6
            pointss2(6) = Point7
            pointss2(7) = Point8
            pointss2(8) = Point9
            pointss2(9) = Point10
            pointss2(10) = Point11
            pointss2(11) = Point12
            pointss2(12) = Point13
            pointss2(13) = Point14
            pointss2(14) = Point15
            pointss2(15) = Point16
            pointss2(16) = Point17

            ' Here Pend(0) - Pstart(0) equals dblTa, so step k has velocity dblVmax -
            ' dblVSvacc*((16 - k)/16)^2. This mirrors piece 1 and flattens into dblVmax. Example:
            ' dblVSvacc 2000 and k = 12 give dblVmax - 125.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) - (dblVSvacc / (dblTa ^ 2)) * ((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34

        End If

        ' Piece 4 cruises at dblVmax from dblTacc to dblTacc + dblTx, and has zero length when
        ' dblTx is 0.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax


        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))


        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4

        ' Piece 5, the curved start of deceleration, falls by dblVSvdec over dblTd.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec

        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))

        ' On the straight-ramp path this stores a zero-length segment at (dblTacc + dblTx,
        ' dblVmax).
        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            Point1 = New Point(x1, y1)
            Point2 = New Point((x1 + (x2 - x1) * ratio * 1), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))


            Point3 = New Point((x1 + (x2 - x1) * ratio * 2), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point4 = New Point((x1 + (x2 - x1) * ratio * 3), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point5 = New Point((x1 + (x2 - x1) * ratio * 4), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point6 = New Point((x1 + (x2 - x1) * ratio * 5), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point7 = New Point((x1 + (x2 - x1) * ratio * 6), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point8 = New Point((x1 + (x2 - x1) * ratio * 7), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point9 = New Point((x1 + (x2 - x1) * ratio * 8), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point10 = New Point((x1 + (x2 - x1) * ratio * 9), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point11 = New Point((x1 + (x2 - x1) * ratio * 10), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point12 = New Point((x1 + (x2 - x1) * ratio * 11), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point13 = New Point((x1 + (x2 - x1) * ratio * 12), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point14 = New Point((x1 + (x2 - x1) * ratio * 13), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point15 = New Point((x1 + (x2 - x1) * ratio * 14), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point16 = New Point((x1 + (x2 - x1) * ratio * 15), (y1 + (dblVSvdec / (dblTd ^ 2)) * (((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))

            Point17 = New Point(x2, y2)

            Dim pointss3(16) As Point
            pointss3(0) = Point1
            pointss3(1) = Point2
            pointss3(2) = Point3
            pointss3(3) = Point4
            pointss3(4) = Point5
            pointss3(5) = Point6
            pointss3(6) = Point7
            pointss3(7) = Point8
            pointss3(8) = Point9
            pointss3(9) = Point10
            pointss3(10) = Point11
            pointss3(11) = Point12
            pointss3(12) = Point13
            pointss3(13) = Point14
            pointss3(14) = Point15
            pointss3(15) = Point16
            pointss3(16) = Point17

            ' Step k has velocity dblVmax - dblVSvdec*(k/16)^2; for example, dblVSvdec 2000 at k =
            ' 8 gives dblVmax - 500.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) - (dblVSvdec / (dblTd ^ 2)) * ((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34
        End If

        ' Piece 6 is a straight ramp down to (total time - dblTd, dblVmin + dblVSvdec). It is the
        ' whole deceleration when the curved parts are zero.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec


        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))

        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4

        ' Piece 7, the curved finish, ends at (dblTacc + dblTx + dblTdec, dblVmin).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)

        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin

        x1 = CInt(50 + Pstart(0) * Pdiff(0))
        y1 = CInt(520 - Pstart(1) * Pdiff(1))

        x2 = CInt(50 + Pend(0) * Pdiff(0))
        y2 = CInt(520 - Pend(1) * Pdiff(1))
        ' Zero-length at the final point on the straight-ramp path.
        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            Point1 = New Point(x1, y1)
            Point2 = New Point((x1 + (x2 - x1) * ratio * 1), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point3 = New Point((x1 + (x2 - x1) * ratio * 2), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point4 = New Point((x1 + (x2 - x1) * ratio * 3), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point5 = New Point((x1 + (x2 - x1) * ratio * 4), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point6 = New Point((x1 + (x2 - x1) * ratio * 5), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point7 = New Point((x1 + (x2 - x1) * ratio * 6), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point8 = New Point((x1 + (x2 - x1) * ratio * 7), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point9 = New Point((x1 + (x2 - x1) * ratio * 8), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point10 = New Point((x1 + (x2 - x1) * ratio * 9), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point11 = New Point((x1 + (x2 - x1) * ratio * 10), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point12 = New Point((x1 + (x2 - x1) * ratio * 11), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point13 = New Point((x1 + (x2 - x1) * ratio * 12), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point14 = New Point((x1 + (x2 - x1) * ratio * 13), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point15 = New Point((x1 + (x2 - x1) * ratio * 14), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            Point16 = New Point((x1 + (x2 - x1) * ratio * 15), (y2 - (dblVSvdec / (dblTd ^ 2)) * (((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))

            Point17 = New Point(x2, y2)

            Dim pointss4(16) As Point
            pointss4(0) = Point1
            pointss4(1) = Point2
            pointss4(2) = Point3
            pointss4(3) = Point4
            pointss4(4) = Point5
            pointss4(5) = Point6
            pointss4(6) = Point7
            pointss4(7) = Point8
            pointss4(8) = Point9
            pointss4(9) = Point10
            pointss4(10) = Point11
            pointss4(11) = Point12
            pointss4(12) = Point13
            pointss4(13) = Point14
            pointss4(14) = Point15
            pointss4(15) = Point16
            pointss4(16) = Point17

            ' Pend(0) - Pstart(0) equals dblTd here, so step k has velocity dblVmin +
            ' dblVSvdec*((16 - k)/16)^2, flattening into dblVmin at the end.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * ratio * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) + (dblVSvdec / (dblTd ^ 2)) * ((ratio * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34
        End If


        ' ReDim makes a new array of exactly datavalnum elements, so the graph gets none of the
        ' unused slots of the 65536-slot buffer. The count is at least 28 here, because every path
        ' writes all seven pieces.
        ReDim dataval2(datavalnum - 1)

        For i = 0 To datavalnum - 1
            dataval2(i) = dataval(i)
        Next


        ' dataval2 holds time, velocity, time, velocity and so on, in piece order. Adjacent pieces
        ' share their joining point, so each join appears twice.
        AxDXYGraph1.PlotXY(dataval2, 0)

    End Sub

    Private Sub SpeedProfile64b_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub
    Private Sub SpeedProfile64b_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub
    ''' <summary>
    ''' Runs only after Load has run through to its end. It restores the caption of Operate64a's
    ''' profile button and clears the flag. The check reads the flag through DefInstance, while the
    ''' clear writes this form's own field.
    ''' </summary>
    Private Sub SpeedProfile64b_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        If Not DefInstance.IsInitializing Then Exit Sub
        Operate64a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False

    End Sub

    Private Sub SpeedProfile64b_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        If ChoiceCardType <> "PCI-8164" OrElse DefInstance.IsInitializing Then Exit Sub

    End Sub

    ''' <summary>
    ''' Reads the requests from Operate64a and picks the mode and profile call. It shows the
    ''' requested values in the W boxes and the planned values in the txt boxes, draws, and finally
    ''' raises IsInitializing.
    ''' </summary>
    Private Sub SpeedProfile64b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any conversion or call failure jumps to the message box. It shows the description of
        ' that error.
        On Error GoTo Err_Renamed

        ' The axis choice may have changed since the form was built.
        intAxisNo = intChoiceAxisNo

        ' Unlike the Val initializers, which give 0, these implicit conversions raise an error on
        ' non-numeric text.
        SdblVmax = Operate64a.Maximum_Velocity.Text
        SdblVmin = Operate64a.Start_Velocity.Text
        SdblVSvacc = Operate64a.S_Acceleration.Text
        SdblVSvdec = Operate64a.S_Deceleration.Text
        SdblTacc = Operate64a.T_Acceleration.Text
        SdblTdec = Operate64a.T_Deceleration.Text

        ' Zero so the coming draw chooses fresh axis ranges.
        Autocount = 0

        ' State 4 selects absolute mode with Position1 as the distance; otherwise state 3 selects
        ' relative mode with Distance. With neither set, Load stops before drawing and
        ' IsInitializing stays False.
        If Operate64a.DBoolean1.GetState(4) = 1 Then

            SdblDistance = Operate64a.Position1.Text
            strMode = "absolute"


            ' A profile setting of 0 for the axis takes the call without S-curve inputs and
            ' disables the S boxes. Together with dblTa and dblTd forced to 0, every piece is
            ' drawn straight, giving a trapezoid: a ramp over dblTacc, flat for dblTx, and a ramp
            ' down over dblTdec.
            If Operate64a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False

                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin

                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance

                ' The ta call has no S-curve arguments, so these are zeroed here and stay 0 for
                ' the draw.
                dblVSvacc = 0
                dblVSvdec = 0

                ' Later steps use dblVmin, dblVmax, dblTacc, dblTdec and dblTx exactly as this
                ' call leaves them. A nonzero intret is shown and stops the plot.
                intret = B_8164_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)


                dblTa = 0
                dblTd = 0

            Else

                ' Any other setting takes the sa call with the S-curve inputs, enables their boxes
                ' and fills them.
                WVSvacc.Enabled = True
                WVSvdec.Enabled = True

                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin

                WVSvacc.Text = SdblVSvacc
                WVSvdec.Text = SdblVSvdec

                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance

                ' dblVSvacc and dblVSvdec are read after this call as the planned S-curve parts.
                intret = B_8164_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                ' dblTa is 2*dblVSvacc*dblTacc divided by the speed change plus 2*dblVSvacc. A
                ' zero dblVSvacc is first replaced by half the speed change, which makes dblTa
                ' exactly half of dblTacc and leaves no straight ramp. Example: dblVmax 10000,
                ' dblVmin 0, dblTacc 0.1 and dblVSvacc 2000 give 400/14000, about 0.0286; with the
                ' replacement 5000 they give 0.05. If dblVmax equals dblVmin, the replacement is 0
                ' and the quotient is 0/0, not a number.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)

                End If
                ' The same rule gives dblTd from dblVSvdec and dblTdec, with the half-change
                ' default when dblVSvdec is 0.
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)

                End If
            End If
        ElseIf Operate64a.DBoolean1.GetState(3) = 1 Then

            ' Relative mode uses Distance and the tr and sr calls; its branches otherwise mirror
            ' absolute mode.
            SdblDistance = Operate64a.Distance.Text
            strMode = "relative"

            If Operate64a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin

                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                dblVSvacc = 0
                dblVSvdec = 0

                intret = B_8164_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)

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
                intret = B_8164_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                ' Same dblTa and dblTd derivation as in absolute mode.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                End If

            End If
        Else
            Exit Sub
        End If


        ' The dblTa and dblTd derivations have already run. A nonzero status skips display and
        ' drawing, and leaves IsInitializing False.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode

        ' CInt rounds to a whole number, with halves going to the even neighbour, and Mid keeps at
        ' most the first 10 characters of its text; 12345.6 shows as 12346.
        txtVmax.Text = Mid(CInt(dblVmax), 1, 10)
        txtVmin.Text = Mid(CInt(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(CInt(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(CInt(dblVSvdec), 1, 10)

        ' Times keep only the first six characters of their text, so 0.123456 shows as 0.1234.
        txtTacc.Text = Mid(dblTacc, 1, 6)

        txtTx.Text = Mid(dblTx, 1, 6)

        txtTdec.Text = Mid(dblTdec, 1, 6)

        ' The distance is rounded the same way as the velocities.
        txtDistance.Text = Mid(CInt(SdblDistance), 1, 10)

        show_Speed_Profile()

        ' Raised whenever Load gets here, including when show_Speed_Profile plotted nothing for a
        ' zero distance or a zero top speed.
        DefInstance.IsInitializing = True

        Exit Sub

Err_Renamed:

        MsgBox(Err.Description)

    End Sub


    ''' <summary>
    ''' Recomputes and redraws from the editable W boxes that Load filled, in whatever mode
    ''' DBoolean1 now shows. The distance comes from WDistance in both modes. It does nothing before
    ''' Load has run through to its end.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo Err_Renamed


        intAxisNo = intChoiceAxisNo

        ' Implicit conversions: non-numeric text raises an error that ends at the message box, and
        ' the previous plot stays.
        SdblVmax = WVmax.Text
        SdblVmin = WVmin.Text
        SdblVSvacc = WVSvacc.Text
        SdblVSvdec = WVSvdec.Text
        SdblTacc = WTacc.Text
        SdblTdec = WTdec.Text

        ' Zero so the redraw resets both axes to the new totals, while the scroll bars keep their
        ' positions.
        Autocount = 0


        If Operate64a.DBoolean1.GetState(4) = 1 Then

            SdblDistance = WDistance.Text
            strMode = "absolute"


            ' Same call choice and dblTa, dblTd derivation as Load, but the W boxes and their
            ' enabled state are left as they are.
            If Operate64a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                dblVSvacc = 0
                dblVSvdec = 0

                intret = B_8164_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)

                dblTa = 0
                dblTd = 0

            Else

                intret = B_8164_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)

                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)

                End If
            End If
        ElseIf Operate64a.DBoolean1.GetState(3) = 1 Then

            SdblDistance = WDistance.Text
            strMode = "relative"


            If Operate64a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                dblVSvacc = 0
                dblVSvdec = 0

                intret = B_8164_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)

                dblTa = 0
                dblTd = 0

            Else


                intret = B_8164_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / ((dblVmax - dblVmin) + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / ((dblVmax - dblVmin) + 2 * dblVSvdec)
                End If

            End If
        Else
            Exit Sub
        End If


        ' A nonzero status leaves the previous plot and the txt boxes in place.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode

        txtVmax.Text = Mid(CInt(dblVmax), 1, 10)
        txtVmin.Text = Mid(CInt(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(CInt(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(CInt(dblVSvdec), 1, 10)

        txtTacc.Text = Mid(dblTacc, 1, 6)

        txtTx.Text = Mid(dblTx, 1, 6)

        txtTdec.Text = Mid(dblTdec, 1, 6)

        txtDistance.Text = Mid(CInt(SdblDistance), 1, 10)

        show_Speed_Profile()
        Exit Sub

Err_Renamed:

        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Moves the time-axis start to the same fraction of XAxis_Maximum as this bar's Value is of
    ''' its Maximum. It also recomputes the current end from the other bar and ignores a start that
    ''' is at or past that end. Example: XAxis_Maximum 0.04, this bar at 25 of 100 and ScrollXMax at
    ''' 50 of 100 give start 0.01 and end 0.02, so the start is applied and the chart redrawn. If a
    ''' bar's Maximum is 0, the fraction is not a number and the comparison fails.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        Dim fScrollin As Double
        fScrollin = CDbl(ScrollXMin.Value) / CDbl(ScrollXMin.Maximum)
        XAxis_Maxtemp = XAxis_Maximum * (1 - CDbl(ScrollXMax.Value) / CDbl(ScrollXMax.Maximum))
        Dim dblMintemp As Double = 0 + XAxis_Maximum * fScrollin

        If dblMintemp < XAxis_Maxtemp Then
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' This bar runs downward: Value 0 keeps the full XAxis_Maximum, and larger values pull the end
    ''' in. The candidate is stored in XAxis_Maxtemp even when it is not above the last accepted
    ''' start and so is not applied.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        Dim Scrollin As Double
        Scrollin = 1 - CDbl(ScrollXMax.Value) / CDbl(ScrollXMax.Maximum)
        XAxis_Maxtemp = XAxis_Maximum * Scrollin

        If XAxis_Maxtemp > XAxis_Mintemp Then
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' Works like the time-axis start, offset by YAxis_Minimum, which the first draw sets to 0.
    ''' Example: SdblVmax 10000 with this bar at 10 of 100 gives a floor of 1000, applied only below
    ''' the end from ScrollYMax.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        Dim fScrollin As Double
        fScrollin = CDbl(ScrollYMin.Value) / CDbl(ScrollYMin.Maximum)
        YAxis_Maxtemp = YAxis_Maximum * (1 - CDbl(ScrollYMax.Value) / CDbl(ScrollYMax.Maximum))
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * fScrollin

        If dblMintemp < YAxis_Maxtemp Then
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' The velocity-axis end is YAxis_Maximum times one minus this bar's fraction. It is applied
    ''' and redrawn only when it is above the last accepted floor, which starts at 0.
    ''' </summary>
    Private Sub ScrollYMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        Dim Scrollin As Double

        Scrollin = 1 - CDbl(ScrollYMax.Value) / CDbl(ScrollYMax.Maximum)
        YAxis_Maxtemp = YAxis_Maximum * Scrollin

        If YAxis_Maxtemp > YAxis_Mintemp Then
            AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
            show_Speed_Profile()
        End If

    End Sub
End Class
