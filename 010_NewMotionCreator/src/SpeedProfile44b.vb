' Plots the speed-versus-time curve of a single-axis move on a graph control, using profile values
' that a motion library computes from the requested distance, speeds and acceleration time. Load
' reads the requests from Operate44a, calls either the trapezoidal or the S-curve library routine,
' fills the result text boxes and calls show_Speed_Profile. That method builds the time and speed
' points segment by segment and hands them to AxDXYGraph1. Button1 repeats the same steps with
' values edited on this form, and the four scroll bars narrow the visible axis ranges and replot.
' The m_IsInitializing flag is set only after a successful Load and gates the button, the scroll
' bars and the Closed handler, all of which read it through the shared default instance that
' DefInstance supplies.
Partial Friend Class SpeedProfile44b
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared default instance handed out by DefInstance; it is filled by the constructor, by the
    ''' DefInstance getter or by its setter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile44b
    ''' <summary>
    ''' True only while the DefInstance getter is constructing a form, so the constructor knows to
    ''' adopt that new form as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Dim intret As Int32
    ''' <summary>
    ''' Copied from intChoiceCardNo once, when the form is built; nothing here refreshes it later,
    ''' so the title keeps the card number from construction time.
    ''' </summary>
    Dim intCardNo As Int32 = intChoiceCardNo
    ''' <summary>
    ''' Also copied at construction, but Load and Button1 copy intChoiceAxisNo again before each
    ''' library call, so it follows the current choice.
    ''' </summary>
    Dim intAxisNo As Int32 = intChoiceAxisNo
    ''' <summary>
    ''' Values as requested: top speed, start speed, acceleration time and distance, read from
    ''' Operate44a or from the W text boxes. SdblVmax also sets the Y axis top and the vertical
    ''' pixel scale.
    ''' </summary>
    Dim SdblVmax, SdblVmin, SdblTacc, SdblDistance As Double
    ''' <summary>
    ''' Profile values the display and plot use after a library call: start and top speed,
    ''' acceleration, constant-speed and deceleration times, plus the speed span and duration of
    ''' each curved end section (dblVSvacc with dblTa, dblVSvdec with dblTd). In trapezoidal mode
    ''' dblTa and dblTd are zero, which turns every curved section into a straight line.
    ''' </summary>
    Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec, dblTa, dblTd, dblTx As Double
    Dim strMode As String
    ''' <summary>
    ''' Full X span chosen by the range ladder in show_Speed_Profile; the X scroll bars compute
    ''' their limits as fractions of it.
    ''' </summary>
    Dim XAxis_Maximum As Double
    Dim XAxis_Minimum As Double = 0
    Dim YAxis_Maximum As Double
    Dim YAxis_Minimum As Double
    ''' <summary>
    ''' Last limits accepted from the scroll bars. Each scroll handler checks its new value against
    ''' the opposite limit, so an accepted minimum lies below the maximum it was checked against.
    ''' </summary>
    Dim XAxis_Maxtemp As Double
    Dim XAxis_Mintemp As Double
    Dim YAxis_Maxtemp As Double
    Dim YAxis_Mintemp As Double
    Dim pp As New Pen(Color.Red)
    Dim pp2 As New Pen(Color.Green)
    Dim x As Single
    Dim y As Single
    Dim x1, y1, x2, y2 As Int32
    ''' <summary>
    ''' Index 0 holds time and index 1 holds speed for the current segment's start and end points;
    ''' for Pdiff the two entries are pixels per second and pixels per speed unit. Autocount stays
    ''' zero until show_Speed_Profile first sets the axis ranges after a Load or a Button1 click.
    ''' </summary>
    Dim Pstart(1), Pend(1), Pdiff(1) As Double, Autocount As Int32 = 0
    ''' <summary>
    ''' dataval collects the plot points as alternating time and speed values, datavalnum counts the
    ''' filled slots, and dataval2 is the trimmed copy handed to the graph. Pdiffval holds the scale
    ''' applied to each plotted time and speed, and it is set to 1 on every call.
    ''' </summary>
    Dim dataval(65535) As Double, dataval2(65535) As Double, datavalnum As Int32, Pdiffval(1) As Double
    ''' <summary>
    ''' Set True at the end of a successful Load and cleared when the form closes; while it is
    ''' False, Button1, the scroll bars and the Closed handler return without doing anything.
    ''' </summary>
    Private m_IsInitializing As Boolean = False

    ''' <summary>
    ''' Registers the new form as the default instance if none exists yet. That happens either
    ''' because the DefInstance getter is building it, or because this form class declares the
    ''' program's entry point and this is the first instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the assembly has no entry point, and any exception
                ' from this test is swallowed, leaving the default unset.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the default instance, building a new form when none exists or when the stored one
    ''' has been disposed, so a closed and disposed form is replaced by a fresh one. The setter
    ''' replaces the stored instance directly.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile44b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised only around the New call, so the constructor stores this
                ' particular form as the default instead of testing the entry point.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile44b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile44b)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports whether Load has finished plotting a profile: Load sets it True after drawing and
    ''' the Closed handler clears it.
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
    ''' Acts only when a profile was loaded: it resets the caption of Operate44a's CMD_Speed_Profile
    ''' button and clears the flag, so a later Load starts from the unloaded state. The flag is read
    ''' through DefInstance but cleared on this instance's own field.
    ''' </summary>
    Private Sub SpeedProfile44b_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        With DefInstance
            If Not .IsInitializing Then Exit Sub
        End With
        Operate44a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub
    Private Sub SpeedProfile44b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub
    Private Sub SpeedProfile44b_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub
    ''' <summary>
    ''' Rebuilds the plotted profile from the dbl fields. It fixes the axis ranges on the first call
    ''' after the parameters change, then walks seven segments: curved start of acceleration,
    ''' straight acceleration, curved end of acceleration, constant speed, curved start of
    ''' deceleration, straight deceleration and curved end of deceleration. Each segment begins
    ''' where the previous one ended, because Pstart is copied from Pend, so the order matters. A
    ''' straight segment adds two points and a curved one adds seventeen, giving 14 points for a
    ''' trapezoid and 4 × 17 + 3 × 2 = 74 for an S-curve.
    ''' </summary>
    Public Sub show_Speed_Profile()
        datavalnum = 0
        ' With no distance or no computed top speed nothing is plotted, and datavalnum has already
        ' been reset to zero, so a later call starts from an empty buffer.
        If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub
        Dim i As Int32
        ' This is the pixel frame for the Point arrays. originY is the y of zero speed and
        ' originX the x of time zero. Pixel y shrinks as speed grows.
        Const originY As Integer = 520
        Const originX As Integer = 50
        Dim P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15 As Point
        Dim StartP, EndP As Point
        ' Each curved section is cut into 16 equal slices of time, giving 15 interior points P1 to
        ' P15 between its two ends.
        Dim dblStep As Double = 1 / 16

        ' Str puts a leading space before a non-negative number, so the title shows an extra space
        ' after each equals sign.
        DefInstance.Text = "PCI-8144 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)


        pp.Color = Color.Red
        pp.Width = 2

        ' Axis ranges are set only when Autocount is zero. Load and Button1 reset it, so new
        ' parameters rescale the graph, while replots from the scroll bars keep the limits those
        ' handlers have just applied to AxDXYGraph1.
        If Autocount = 0 Then
            Autocount = Autocount + 1
            AxDXYGraph1.XAxis.Minimum = 0
            ' The X axis ends at the first step that is at least the total move time dblTacc +
            ' dblTx + dblTdec. Steps are 0.001 s up to 0.01, 0.01 s up to 0.1, 0.1 s up to 1 and 1
            ' s up to 10, then 20 and 40. For example, a total of 0.0234 s gives 0.03 and a total
            ' of 0.35 s gives 0.4. MaxX, the graph and XAxis_Maximum always receive the same
            ' value.
            If (dblTacc + dblTx + dblTdec > 0.001) And (dblTacc + dblTx + dblTdec <= 0.002) Then
                MaxX.Text = "0.002"
                AxDXYGraph1.XAxis.Maximum = 0.002
                XAxis_Maximum = 0.002
            ElseIf (dblTacc + dblTx + dblTdec > 0.002) And (dblTacc + dblTx + dblTdec <= 0.003) Then
                MaxX.Text = "0.003"
                AxDXYGraph1.XAxis.Maximum = 0.003
                XAxis_Maximum = 0.003
            ElseIf (dblTacc + dblTx + dblTdec > 0.003) And (dblTacc + dblTx + dblTdec <= 0.004) Then
                MaxX.Text = "0.004"
                AxDXYGraph1.XAxis.Maximum = 0.004
                XAxis_Maximum = 0.004
            ElseIf (dblTacc + dblTx + dblTdec > 0.004) And (dblTacc + dblTx + dblTdec <= 0.005) Then
                MaxX.Text = "0.005"
                AxDXYGraph1.XAxis.Maximum = 0.005
                XAxis_Maximum = 0.005
            ElseIf (dblTacc + dblTx + dblTdec > 0.005) And (dblTacc + dblTx + dblTdec <= 0.006) Then
                MaxX.Text = "0.006"
                AxDXYGraph1.XAxis.Maximum = 0.006
                XAxis_Maximum = 0.006
            ElseIf (dblTacc + dblTx + dblTdec > 0.006) And (dblTacc + dblTx + dblTdec <= 0.007) Then
                MaxX.Text = "0.007"
                AxDXYGraph1.XAxis.Maximum = 0.007
                XAxis_Maximum = 0.007
            ElseIf (dblTacc + dblTx + dblTdec > 0.007) And (dblTacc + dblTx + dblTdec <= 0.008) Then
                MaxX.Text = "0.008"
                AxDXYGraph1.XAxis.Maximum = 0.008
                XAxis_Maximum = 0.008
            ElseIf (dblTacc + dblTx + dblTdec > 0.008) And (dblTacc + dblTx + dblTdec <= 0.009) Then
                MaxX.Text = "0.009"
                AxDXYGraph1.XAxis.Maximum = 0.009
                XAxis_Maximum = 0.009
            ElseIf (dblTacc + dblTx + dblTdec > 0.009) And (dblTacc + dblTx + dblTdec <= 0.01) Then
                MaxX.Text = "0.01"
                AxDXYGraph1.XAxis.Maximum = 0.01
                XAxis_Maximum = 0.01
            ElseIf (dblTacc + dblTx + dblTdec > 0.01) And (dblTacc + dblTx + dblTdec <= 0.02) Then
                MaxX.Text = "0.02"
                AxDXYGraph1.XAxis.Maximum = 0.02
                XAxis_Maximum = 0.02
            ElseIf (dblTacc + dblTx + dblTdec > 0.02) And (dblTacc + dblTx + dblTdec <= 0.03) Then
                MaxX.Text = "0.03"
                AxDXYGraph1.XAxis.Maximum = 0.03
                XAxis_Maximum = 0.03
            ElseIf (dblTacc + dblTx + dblTdec > 0.03) And (dblTacc + dblTx + dblTdec <= 0.04) Then
                MaxX.Text = "0.04"
                AxDXYGraph1.XAxis.Maximum = 0.04
                XAxis_Maximum = 0.04
            ElseIf (dblTacc + dblTx + dblTdec > 0.04) And (dblTacc + dblTx + dblTdec <= 0.05) Then
                MaxX.Text = "0.05"
                AxDXYGraph1.XAxis.Maximum = 0.05
                XAxis_Maximum = 0.05

            ElseIf (dblTacc + dblTx + dblTdec > 0.05) And (dblTacc + dblTx + dblTdec <= 0.06) Then
                MaxX.Text = "0.06"
                AxDXYGraph1.XAxis.Maximum = 0.06
                XAxis_Maximum = 0.06
            ElseIf (dblTacc + dblTx + dblTdec > 0.06) And (dblTacc + dblTx + dblTdec <= 0.07) Then
                MaxX.Text = "0.07"
                AxDXYGraph1.XAxis.Maximum = 0.07
                XAxis_Maximum = 0.07
            ElseIf (dblTacc + dblTx + dblTdec > 0.07) And (dblTacc + dblTx + dblTdec <= 0.08) Then
                MaxX.Text = "0.08"
                AxDXYGraph1.XAxis.Maximum = 0.08
                XAxis_Maximum = 0.08
            ElseIf (dblTacc + dblTx + dblTdec > 0.08) And (dblTacc + dblTx + dblTdec <= 0.09) Then
                MaxX.Text = "0.09"
                AxDXYGraph1.XAxis.Maximum = 0.09
                XAxis_Maximum = 0.09
            ElseIf (dblTacc + dblTx + dblTdec > 0.09) And (dblTacc + dblTx + dblTdec <= 0.1) Then
                MaxX.Text = "0.1"
                AxDXYGraph1.XAxis.Maximum = 0.1
                XAxis_Maximum = 0.1
            ElseIf (dblTacc + dblTx + dblTdec > 0.1) And (dblTacc + dblTx + dblTdec <= 0.2) Then
                MaxX.Text = "0.2"
                AxDXYGraph1.XAxis.Maximum = 0.2
                XAxis_Maximum = 0.2
            ElseIf (dblTacc + dblTx + dblTdec > 0.2) And (dblTacc + dblTx + dblTdec <= 0.3) Then
                MaxX.Text = "0.3"
                AxDXYGraph1.XAxis.Maximum = 0.3
                XAxis_Maximum = 0.3
            ElseIf (dblTacc + dblTx + dblTdec > 0.3) And (dblTacc + dblTx + dblTdec <= 0.4) Then
                MaxX.Text = "0.4"
                AxDXYGraph1.XAxis.Maximum = 0.4
                XAxis_Maximum = 0.4
            ElseIf (dblTacc + dblTx + dblTdec > 0.4) And (dblTacc + dblTx + dblTdec <= 0.5) Then
                MaxX.Text = "0.5"
                AxDXYGraph1.XAxis.Maximum = 0.5
                XAxis_Maximum = 0.5

            ElseIf (dblTacc + dblTx + dblTdec > 0.5) And (dblTacc + dblTx + dblTdec <= 0.6) Then
                MaxX.Text = "0.6"
                AxDXYGraph1.XAxis.Maximum = 0.6
                XAxis_Maximum = 0.6

            ElseIf (dblTacc + dblTx + dblTdec > 0.6) And (dblTacc + dblTx + dblTdec <= 0.7) Then
                MaxX.Text = "0.7"
                AxDXYGraph1.XAxis.Maximum = 0.7
                XAxis_Maximum = 0.7
            ElseIf (dblTacc + dblTx + dblTdec > 0.7) And (dblTacc + dblTx + dblTdec <= 0.8) Then
                MaxX.Text = "0.8"
                AxDXYGraph1.XAxis.Maximum = 0.8
                XAxis_Maximum = 0.8
            ElseIf (dblTacc + dblTx + dblTdec > 0.8) And (dblTacc + dblTx + dblTdec <= 0.9) Then
                MaxX.Text = "0.9"
                AxDXYGraph1.XAxis.Maximum = 0.9
                XAxis_Maximum = 0.9
            ElseIf (dblTacc + dblTx + dblTdec > 0.9) And (dblTacc + dblTx + dblTdec <= 1) Then
                ' From 1 s upward, Pdiff(0) spreads 710 pixels over the axis. For any axis from 1
                ' s to 10 s it is fixed at 710 / 10 = 71 pixels per second, and for the 20 s axis
                ' it is 35.5.
                Pdiff(0) = 710 / 10
                MaxX.Text = "1"
                AxDXYGraph1.XAxis.Maximum = 1
                XAxis_Maximum = 1
            ElseIf (dblTacc + dblTx + dblTdec > 1) And (dblTacc + dblTx + dblTdec <= 2) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "2"
                AxDXYGraph1.XAxis.Maximum = 2
                XAxis_Maximum = 2
            ElseIf (dblTacc + dblTx + dblTdec > 2) And (dblTacc + dblTx + dblTdec <= 3) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "3"
                AxDXYGraph1.XAxis.Maximum = 3
                XAxis_Maximum = 3
            ElseIf (dblTacc + dblTx + dblTdec > 3) And (dblTacc + dblTx + dblTdec <= 4) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "4"
                AxDXYGraph1.XAxis.Maximum = 4
                XAxis_Maximum = 4
            ElseIf (dblTacc + dblTx + dblTdec > 4) And (dblTacc + dblTx + dblTdec <= 5) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "5"
                AxDXYGraph1.XAxis.Maximum = 5
                XAxis_Maximum = 5
            ElseIf (dblTacc + dblTx + dblTdec > 5) And (dblTacc + dblTx + dblTdec <= 6) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "6"
                AxDXYGraph1.XAxis.Maximum = 6
                XAxis_Maximum = 6
            ElseIf (dblTacc + dblTx + dblTdec > 6) And (dblTacc + dblTx + dblTdec <= 7) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "7"
                AxDXYGraph1.XAxis.Maximum = 7
                XAxis_Maximum = 7
            ElseIf (dblTacc + dblTx + dblTdec > 7) And (dblTacc + dblTx + dblTdec <= 8) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "8"
                AxDXYGraph1.XAxis.Maximum = 8
                XAxis_Maximum = 8
            ElseIf (dblTacc + dblTx + dblTdec > 8) And (dblTacc + dblTx + dblTdec <= 9) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "9"
                AxDXYGraph1.XAxis.Maximum = 9
                XAxis_Maximum = 9
            ElseIf (dblTacc + dblTx + dblTdec > 9) And (dblTacc + dblTx + dblTdec <= 10) Then
                Pdiff(0) = 710 / 10
                MaxX.Text = "10"
                AxDXYGraph1.XAxis.Maximum = 10
                XAxis_Maximum = 10
            ElseIf (dblTacc + dblTx + dblTdec > 10) And (dblTacc + dblTx + dblTdec <= 20) Then
                Pdiff(0) = 710 / 20
                MaxX.Text = "20"
                AxDXYGraph1.XAxis.Maximum = 20
                XAxis_Maximum = 20
            ElseIf (dblTacc + dblTx + dblTdec > 20) And (dblTacc + dblTx + dblTdec <= 40) Then
                Pdiff(0) = 710 / 40
                MaxX.Text = "40"
                AxDXYGraph1.XAxis.Maximum = 40
                XAxis_Maximum = 40
            ElseIf (dblTacc + dblTx + dblTdec <= 0.001) Then
                MaxX.Text = "0.001"
                AxDXYGraph1.XAxis.Maximum = 0.001
                XAxis_Maximum = 0.001
            Else
                ' Beyond 40 s the axis ends at the total rounded up to a whole second. For
                ' example, 52.4 gives 53.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                MaxX.Text = CStr(Math.Ceiling(dblTacc + dblTx + dblTdec))
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If

            ' The Y range runs from zero to the requested top speed SdblVmax, not to the computed
            ' dblVmax.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0
        End If
        ' Vertical scale: 500 pixels for the requested top speed, for example 0.05 pixel per unit
        ' when SdblVmax is 10000. Unlike the X scale, it is recomputed on every call, and so is
        ' the MaxY label.
        Pdiff(1) = 500 / SdblVmax
        MaxY.Text = CStr(SdblVmax)

        ' With both factors at 1, the plotted pairs are plain seconds and speed units, unlike the
        ' pixel points built from Pdiff.
        Pdiffval(0) = 1
        Pdiffval(1) = 1

        'pre-pulse acc segment
        Pstart(0) = 0
        Pstart(1) = dblVmin
        ' The first curved section ends dblTa after the start, having risen by dblVSvacc from
        ' dblVmin.
        Pend(0) = dblTa
        Pend(1) = (dblVmin + dblVSvacc)
        ' Pixel mapping: x grows from originX with time and y falls from originY as speed rises.
        ' For example, with Pdiff = (71, 0.05), a time of 2 s and a speed of 6000 map to x = 50 +
        ' 142 = 192 and y = 520 − 300 = 220.
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)

        Dim tempShape() As Point

        ' A zero speed span or a zero duration, as in trapezoidal mode, stores only the two
        ' endpoints. Testing dblTa here also keeps the curve formula from dividing by dblTa
        ' squared when it is zero.
        If (dblVSvacc = 0) Or (dblTa = 0) Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            StartP = New Point(x1, y1)
            ' The pixel curve rises as dblVSvacc × (k/16)², because dblStep × k × (Pend − Pstart)
            ' is k/16 of dblTa. Its slope starts at zero, so the speed leaves dblVmin gently.
            P1 = New Point(x1 + (x2 - x1) * dblStep * 1, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P2 = New Point(x1 + (x2 - x1) * dblStep * 2, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P3 = New Point(x1 + (x2 - x1) * dblStep * 3, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P4 = New Point(x1 + (x2 - x1) * dblStep * 4, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P5 = New Point(x1 + (x2 - x1) * dblStep * 5, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P6 = New Point(x1 + (x2 - x1) * dblStep * 6, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P7 = New Point(x1 + (x2 - x1) * dblStep * 7, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P8 = New Point(x1 + (x2 - x1) * dblStep * 8, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P9 = New Point(x1 + (x2 - x1) * dblStep * 9, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P10 = New Point(x1 + (x2 - x1) * dblStep * 10, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P11 = New Point(x1 + (x2 - x1) * dblStep * 11, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P12 = New Point(x1 + (x2 - x1) * dblStep * 12, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P13 = New Point(x1 + (x2 - x1) * dblStep * 13, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P14 = New Point(x1 + (x2 - x1) * dblStep * 14, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P15 = New Point(x1 + (x2 - x1) * dblStep * 15, y1 - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            EndP = New Point(x2, y2)
            tempShape = {StartP, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, EndP}

            ' The same curve in plot units, stored as time/speed pairs from index datavalnum. At
            ' slice k the time is Pstart(0) plus k/16 of the section, and the speed is dblVmin +
            ' dblVSvacc × (k/16)².
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
            ' Worked example: with dblVmin 1000 and dblVSvacc 4500, slice 1 gives 1000 + 4500/256
            ' ≈ 1017.6 and slice 8 gives 1000 + 4500 × 0.25 = 2125.
            dataval(datavalnum + 3) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)

            ' The last pair is the exact endpoint, so the next segment, which starts from Pend,
            ' joins without a gap.
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)

            ' Seventeen pairs fill 34 slots; every later index is relative to this running count.
            datavalnum = datavalnum + 34
        End If
        'end of pre-pulse segment

        'pre-acc segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' The straight part of acceleration runs from the end of the first curve to the start of
        ' the last one. With the S-curve values from Load, dblTa is half of dblTacc and dblVSvacc
        ' is half the speed span, so this segment shrinks to a single point at the midpoint. With
        ' dblTa and dblVSvacc at zero it is the whole ramp from (0, dblVmin) to (dblTacc,
        ' dblVmax).
        Pend(0) = dblTacc - dblTa
        Pend(1) = dblVmax - dblVSvacc
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)
        ' Straight segments store just their start and end pairs, which is four slots.
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4
        'end of pre-acc segment

        'pulse acc segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' The closing curve of acceleration ends exactly at dblTacc and dblVmax.
        Pend(0) = dblTacc
        Pend(1) = dblVmax
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)

        If (dblVSvacc = 0) Or (dblTa = 0) Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            StartP = New Point(x1, y1)
            ' The multipliers run from 15 down to 1 and measure from the far end. The speed falls
            ' short of dblVmax by dblVSvacc × ((16 − k)/16)², so the curve flattens as it reaches
            ' top speed, mirroring the first section.
            P1 = New Point(x1 + (x2 - x1) * dblStep * 1, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P2 = New Point(x1 + (x2 - x1) * dblStep * 2, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P3 = New Point(x1 + (x2 - x1) * dblStep * 3, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P4 = New Point(x1 + (x2 - x1) * dblStep * 4, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P5 = New Point(x1 + (x2 - x1) * dblStep * 5, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P6 = New Point(x1 + (x2 - x1) * dblStep * 6, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P7 = New Point(x1 + (x2 - x1) * dblStep * 7, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P8 = New Point(x1 + (x2 - x1) * dblStep * 8, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P9 = New Point(x1 + (x2 - x1) * dblStep * 9, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P10 = New Point(x1 + (x2 - x1) * dblStep * 10, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P11 = New Point(x1 + (x2 - x1) * dblStep * 11, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P12 = New Point(x1 + (x2 - x1) * dblStep * 12, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P13 = New Point(x1 + (x2 - x1) * dblStep * 13, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P14 = New Point(x1 + (x2 - x1) * dblStep * 14, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P15 = New Point(x1 + (x2 - x1) * dblStep * 15, y2 + ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            EndP = New Point(x2, y2)
            tempShape = {StartP, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, EndP}

            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
            ' Example with dblVmax 10000 and dblVSvacc 4500: slice 1 gives 10000 − 4500 × 225/256
            ' ≈ 6044.9, just above the 5500 midpoint where the straight part left off, and slice
            ' 15 gives 10000 − 4500/256 ≈ 9982.4.
            dataval(datavalnum + 3) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) - ((dblVSvacc / Math.Pow(dblTa, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)

            datavalnum = datavalnum + 34

        End If
        'end of pulse acc segment 

        'pre-uniform segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' Constant speed dblVmax for dblTx seconds; with dblTx at zero the segment has no length
        ' but still adds its four slots.
        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4
        'end of pre-uniform segment

        'pul-uniform segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' Deceleration opens with a curve lasting dblTd that drops the speed by dblVSvdec from
        ' dblVmax.
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)

        ' Same guard as for acceleration: trapezoidal mode, or a zero span or duration, stores a
        ' straight two-point segment.
        If (dblVSvdec = 0) Or (dblTd = 0) Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            StartP = New Point(x1, y1)
            ' Here the offset is added to the pixel y, which lowers the point on screen. The speed
            ' falls by dblVSvdec × (k/16)² from dblVmax, so it leaves top speed with zero slope.
            P1 = New Point(x1 + (x2 - x1) * dblStep * 1, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P2 = New Point(x1 + (x2 - x1) * dblStep * 2, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P3 = New Point(x1 + (x2 - x1) * dblStep * 3, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P4 = New Point(x1 + (x2 - x1) * dblStep * 4, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P5 = New Point(x1 + (x2 - x1) * dblStep * 5, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P6 = New Point(x1 + (x2 - x1) * dblStep * 6, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P7 = New Point(x1 + (x2 - x1) * dblStep * 7, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P8 = New Point(x1 + (x2 - x1) * dblStep * 8, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P9 = New Point(x1 + (x2 - x1) * dblStep * 9, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P10 = New Point(x1 + (x2 - x1) * dblStep * 10, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P11 = New Point(x1 + (x2 - x1) * dblStep * 11, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P12 = New Point(x1 + (x2 - x1) * dblStep * 12, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P13 = New Point(x1 + (x2 - x1) * dblStep * 13, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P14 = New Point(x1 + (x2 - x1) * dblStep * 14, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P15 = New Point(x1 + (x2 - x1) * dblStep * 15, y1 + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            EndP = New Point(x2, y2)
            tempShape = {StartP, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, EndP}

            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
            ' Example with dblVmax 10000 and dblVSvdec 4500: slice 4 gives 10000 − 4500 × 16/256 =
            ' 9718.75.
            dataval(datavalnum + 3) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34
        End If
        'end of pul-uniform segment

        'pre-dec segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' The straight part of deceleration ends dblTd before the move ends, at dblVmin +
        ' dblVSvdec. As with acceleration, it collapses to the midpoint for S-curve values from
        ' Load.
        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec
        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
        datavalnum = datavalnum + 4
        'end of pre-dec segment

        'pul-dec segment
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        ' The final curve ends at the total move time, with the speed back at dblVmin.
        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin

        x1 = originX + Pstart(0) * Pdiff(0)
        y1 = originY - Pstart(1) * Pdiff(1)
        x2 = originX + Pend(0) * Pdiff(0)
        y2 = originY - Pend(1) * Pdiff(1)

        If (dblVSvdec = 0) Or (dblTd = 0) Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 4
        Else
            StartP = New Point(x1, y1)
            ' The multipliers again count down from 15, so the speed sits dblVSvdec × ((16 −
            ' k)/16)² above dblVmin and the curve flattens as it lands on the start speed.
            P1 = New Point(x1 + (x2 - x1) * dblStep * 1, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P2 = New Point(x1 + (x2 - x1) * dblStep * 2, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P3 = New Point(x1 + (x2 - x1) * dblStep * 3, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P4 = New Point(x1 + (x2 - x1) * dblStep * 4, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P5 = New Point(x1 + (x2 - x1) * dblStep * 5, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P6 = New Point(x1 + (x2 - x1) * dblStep * 6, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P7 = New Point(x1 + (x2 - x1) * dblStep * 7, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P8 = New Point(x1 + (x2 - x1) * dblStep * 8, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P9 = New Point(x1 + (x2 - x1) * dblStep * 9, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P10 = New Point(x1 + (x2 - x1) * dblStep * 10, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P11 = New Point(x1 + (x2 - x1) * dblStep * 11, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P12 = New Point(x1 + (x2 - x1) * dblStep * 12, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P13 = New Point(x1 + (x2 - x1) * dblStep * 13, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P14 = New Point(x1 + (x2 - x1) * dblStep * 14, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            P15 = New Point(x1 + (x2 - x1) * dblStep * 15, y2 - ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiff(1))
            EndP = New Point(x2, y2)
            tempShape = {StartP, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, EndP}

            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
            ' Example with dblVmin 1000 and dblVSvdec 4500: slice 1 gives 1000 + 4500 × 225/256 ≈
            ' 4955.1 and slice 15 gives about 1017.6.
            dataval(datavalnum + 3) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 15 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 14 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 13 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 12 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 11 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 10 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 9 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 8 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 7 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 6 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 5 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 4 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 3 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 2 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) + ((dblVSvdec / Math.Pow(dblTd, 2)) * Math.Pow(dblStep * 1 * (Pend(0) - Pstart(0)), 2)) * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum = datavalnum + 34
        End If
        ' ReDim without Preserve gives dataval2 a fresh array of exactly datavalnum slots, so
        ' PlotXY receives only the filled pairs and not the unused tail of dataval. For an S-curve
        ' that is 148 values, indexes 0 to 147.
        ReDim dataval2(datavalnum - 1)
        For i = 0 To (datavalnum - 1)
            dataval2(i) = dataval(i)
        Next
        ' The whole profile goes to the graph control in one call, as a flat array of alternating
        ' time and speed values.
        AxDXYGraph1.PlotXY(dataval2, 0)
    End Sub
    Private Sub SpeedProfile44b_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType <> "PCI-8144" Then GoTo SkipAll
        If Not DefInstance.IsInitializing Then GoTo SkipAll
SkipAll:
    End Sub
    ''' <summary>
    ''' Reads the requested move from Operate44a, asks the motion library for the resulting profile,
    ''' shows the requested and computed values and plots them. Only a run that reaches the end sets
    ''' the flag that enables Button1, the scroll bars and the Closed reset.
    ''' </summary>
    Private Sub SpeedProfile44b_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CDbl on text that is not a number raises an error, which jumps to the handler; the flag
        ' then stays False.
        On Error GoTo Err_Renamed

        intAxisNo = intChoiceAxisNo

        SdblVmax = CDbl(Operate44a.Maximum_Velocity.Text)
        SdblVmin = CDbl(Operate44a.Start_Velocity.Text)
        SdblTacc = CDbl(Operate44a.T_Acceleration.Text)
        ' Zero here makes show_Speed_Profile pick fresh axis ranges for the new values.
        Autocount = 0
        ' Loading goes on, in relative mode, only when DBoolean1 reports 1 for index 1. Otherwise
        ' the sub returns before filling or plotting anything, and the flag stays False.
        If Operate44a.DBoolean1.GetState(1) = 1 Then
            SdblDistance = CDbl(Operate44a.Distance.Text)
            strMode = "relative"
            ' A zero from Single_axis_move_profile for this axis selects the trapezoidal library
            ' call; any other value selects the S-curve one.
            If Operate44a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                ' The requested values are copied into the editable W boxes so Button1 can start
                ' from them.
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WTacc.Text = CStr(SdblTacc)
                WDistance.Text = CStr(SdblDistance)
                ' The axis number and the requested distance, start speed, top speed and
                ' acceleration time are passed together with dblVmin, dblVmax, dblTacc, dblTx and
                ' dblTdec, which are the fields the display and plot read next. A nonzero return
                ' stops loading before anything is shown.
                intret = B_8144_get_start_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, dblVmin, dblVmax, dblTacc, dblTx, dblTdec, 0)
                If intret <> 0 Then GoTo Err_Renamed
                ' Zero curve durations make every curved section of show_Speed_Profile plot as a
                ' straight line, giving a trapezoid.
                dblTa = 0
                dblTd = 0
            Else
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WTacc.Text = CStr(SdblTacc)
                WDistance.Text = CStr(SdblDistance)
                intret = B_8144_get_start_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, dblVmin, dblVmax, dblTacc, dblTx, dblTdec, 0)
                If intret <> 0 Then GoTo Err_Renamed
                ' dblVSvacc and dblVSvdec are zeroed here, so the first branch of each test below
                ' always runs and each curved section spans half the speed change.
                dblVSvacc = 0
                dblVSvdec = 0
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    ' With dblVSvacc equal to half the span, the formula reduces to half of
                    ' dblTacc. Example: dblVmin 1000, dblVmax 10000 and dblTacc 0.1 give dblVSvacc
                    ' 4500 and dblTa = 2 × 4500 × 0.1 / (9000 + 9000) = 0.05. If dblVmax equals
                    ' dblVmin the quotient is 0 / 0, which for Double gives NaN rather than an
                    ' error.
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    ' Deceleration is split the same way, so dblTd is half of dblTdec; for a
                    ' dblTdec of 0.2 with the same speeds, it is 0.1.
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        Else
            Exit Sub
        End If
        txtMode.Text = strMode
        ' CInt rounds the speeds to whole numbers, using banker's rounding at .5, and Mid keeps at
        ' most 10 characters. A speed beyond the Int32 range raises an error and lands in the
        ' handler.
        txtVmax.Text = Mid(CStr(CInt(dblVmax)), 1, 10)
        txtVmin.Text = Mid(CStr(CInt(dblVmin)), 1, 10)
        ' Times are cut to their first six characters without rounding, so 0.123456789 shows as
        ' 0.1234.
        txtTacc.Text = Mid(CStr(dblTacc), 1, 6)
        txtTx.Text = Mid(CStr(dblTx), 1, 6)
        txtTdec.Text = Mid(CStr(dblTdec), 1, 6)
        txtDistance.Text = Mid(CStr(CInt(SdblDistance)), 1, 10)

        ' Plotting comes before the flag is set, so an error raised while plotting reaches this
        ' sub's handler and leaves the handlers that depend on the flag disabled.
        show_Speed_Profile()
        ' The flag is set through DefInstance, so it lands on the default form; Button1, the
        ' scroll bars and Closed read it the same way.
        DefInstance.IsInitializing = True
        Exit Sub
Err_Renamed:
        ' Any runtime error lands here and shows its own description. A rejected library call
        ' shows its return code.
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        Else
            MsgBox(intret)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes and replots the profile from the values edited in the W boxes, repeating Load's
    ''' steps. It needs a completed Load first, and it neither rewrites the W boxes nor sets the
    ''' flag.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Not (DefInstance.IsInitializing) Then Exit Sub
        On Error GoTo Err_Renamed
        intAxisNo = intChoiceAxisNo
        ' Requested top speed, start speed and acceleration time come from this form, but the
        ' distance is still read from Operate44a.Distance below.
        SdblVmax = CDbl(WVmax.Text)
        SdblVmin = CDbl(WVmin.Text)
        SdblTacc = CDbl(WTacc.Text)

        Autocount = 0
        If Operate44a.DBoolean1.GetState(1) = 1 Then
            SdblDistance = CDbl(Operate44a.Distance.Text)
            strMode = "relative"
            If Operate44a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                ' Both curve spans are cleared before the trapezoidal call, so the straight ramp
                ' in show_Speed_Profile runs from dblVmin to dblVmax without offsets.
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8144_get_start_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, dblVmin, dblVmax, dblTacc, dblTx, dblTdec, 0)
                If intret <> 0 Then GoTo Err_Renamed
                dblTa = 0
                dblTd = 0
            Else
                ' The S-curve path matches Load: half-span curves, so dblTa and dblTd come out as
                ' half of dblTacc and dblTdec.
                intret = B_8144_get_start_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, dblVmin, dblVmax, dblTacc, dblTx, dblTdec, 0)
                If intret <> 0 Then GoTo Err_Renamed
                dblVSvacc = 0
                dblVSvdec = 0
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
        txtMode.Text = strMode
        txtVmax.Text = Mid(CStr(CInt(dblVmax)), 1, 10)
        txtVmin.Text = Mid(CStr(CInt(dblVmin)), 1, 10)
        txtTacc.Text = Mid(CStr(dblTacc), 1, 6)
        txtTx.Text = Mid(CStr(dblTx), 1, 6)
        txtTdec.Text = Mid(CStr(dblTdec), 1, 6)
        txtDistance.Text = Mid(CStr(CInt(SdblDistance)), 1, 10)

        ' Autocount was reset above, so the axes are rescaled to the new move and any limits set
        ' by the scroll bars are replaced.
        show_Speed_Profile()


        Exit Sub
Err_Renamed:
        ' As in Load, a raised error shows its description and a rejected call its return code.
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        Else
            MsgBox(intret)
        End If

    End Sub
    ''' <summary>
    ''' Sets the visible X minimum as a fraction of the full span. The scroll value divided by its
    ''' Maximum gives the fraction. The current upper limit is recomputed from ScrollXMax, whose
    ''' scale runs backwards, so a value of 0 keeps the full span.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        Dim ratemin As Double
        With DefInstance
            If Not .IsInitializing Then Exit Sub
        End With
        ratemin = ScrollXMin.Value / ScrollXMin.Maximum
        XAxis_Maxtemp = XAxis_Maximum * (1 - ScrollXMax.Value / ScrollXMax.Maximum)
        Dim dblMintemp As Double = 0 + XAxis_Maximum * ratemin
        ' The new minimum is applied only below that upper limit; otherwise the scroll does
        ' nothing. Example: a full span of 0.4, ScrollXMin at 25 of 100 and ScrollXMax at 50 give
        ' a minimum of 0.1 against an upper limit of 0.2, so 0.1 is accepted.
        If dblMintemp < XAxis_Maxtemp Then
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
            ' Autocount is now 1, so the replot keeps these limits instead of recomputing the
            ' range.
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' ScrollXMax reads backwards, so a value of 75 of 100 leaves 25 % of the span, which is 0.1
    ''' for a 0.4 s axis.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        Dim ratemax As Double
        With DefInstance
            If Not .IsInitializing Then Exit Sub
        End With
        ratemax = 1 - ScrollXMax.Value / ScrollXMax.Maximum
        XAxis_Maxtemp = XAxis_Maximum * ratemax
        ' The upper limit is checked against the last minimum accepted from ScrollXMin, which
        ' starts at zero.
        If XAxis_Maxtemp > XAxis_Mintemp Then
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub
    ''' <summary>
    ''' The Y minimum works like the X one: a fraction of SdblVmax added to YAxis_Minimum, which is
    ''' zero.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        Dim ratemin As Double
        With DefInstance
            If Not .IsInitializing Then Exit Sub
        End With
        ratemin = ScrollYMin.Value / ScrollYMin.Maximum
        YAxis_Maxtemp = YAxis_Maximum * (1 - ScrollYMax.Value / ScrollYMax.Maximum)
        ' Example: a top speed of 10000, ScrollYMin at 10 of 100 and ScrollYMax at 0 give a
        ' minimum of 1000 against an upper limit of 10000, so it is applied.
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * ratemin
        If dblMintemp < YAxis_Maxtemp Then
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' As with ScrollXMax, a value of 0 keeps the full speed range and larger values lower the top.
    ''' </summary>
    Private Sub ScrollYMax_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        Dim ratemax As Double
        With DefInstance
            If Not .IsInitializing Then Exit Sub
        End With
        ratemax = 1 - ScrollYMax.Value / ScrollYMax.Maximum
        YAxis_Maxtemp = YAxis_Maximum * ratemax
        ' A top at or below the last accepted Y minimum is ignored, so it cannot drop below the
        ' minimum it is checked against.
        If YAxis_Maxtemp > YAxis_Mintemp Then
            AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub

End Class
