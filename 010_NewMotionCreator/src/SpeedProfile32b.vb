' Draws the velocity-versus-time profile of one motion axis on the AxDXYGraph1 chart. Load, or
' Button1 using the form's own edit boxes, reads the requested speeds, times and distance. It
' passes them to one of four B_8132_get_*_move_profile calls, picked by absolute or relative mode
' and by curve mode, and derives the S-segment times dblTa and dblTd. show_Speed_Profile turns
' those class fields into up to seven segments of time/velocity pairs and plots them, and the
' scroll handlers narrow the axis limits and replot. The default instance's IsInitializing flag,
' set when Load succeeds, gates the button, scroll and Closed handlers.
Partial Friend Class SpeedProfile32b
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pstart and Pend hold the two ends of the segment being built, with index 0 as time and index
    ''' 1 as velocity. Each new segment starts by copying Pend into Pstart, so the curve stays
    ''' continuous from one segment to the next.
    ''' </summary>
    Private Pstart(1) As Double
    Private Pend(1) As Double
    ''' <summary>
    ''' Return code of the last B_8132_get_*_move_profile call. A nonzero value is shown in a
    ''' message box and stops Load or Button1 before anything is drawn.
    ''' </summary>
    Dim intret As Integer
    ''' <summary>
    ''' Both numbers are copied from the shared selection when the object is created. Load and
    ''' Button1 refresh intAxisNo from intChoiceAxisNo, but intCardNo keeps its construction value
    ''' and appears only in the window title.
    ''' </summary>
    Dim intCardNo As Integer = intChoiceCardNo
    Dim intAxisNo As Integer = intChoiceAxisNo
    ''' <summary>
    ''' These requested values are read from Operate32a's text when the form object is created;
    ''' Val gives 0 for text that is not a number. Load reads them again, so these start values
    ''' matter only until the first Load.
    ''' </summary>
    Dim SdblVmax As Double = Val(Operate32a.Maximum_Velocity.Text)
    Dim SdblVmin As Double = Val(Operate32a.Start_Velocity.Text)
    Dim SdblVSvacc As Double = Val(Operate32a.S_Acceleration.Text)
    Dim SdblVSvdec As Double = Val(Operate32a.S_Deceleration.Text)
    Dim SdblTacc As Double = Val(Operate32a.Acceleration.Text)
    Dim SdblTdec As Double = Val(Operate32a.Deceleration.Text)
    ''' <summary>
    ''' SdblDistance is the requested move length or target position, and show_Speed_Profile draws
    ''' nothing while it is 0. The Sdbl fields hold the requested values; the dbl fields below are
    ''' read back after the profile call and are the ones the plot uses.
    ''' </summary>
    Dim SdblDistance As Double
    Dim dblVmax As Double
    Dim dblVmin As Double
    Dim dblVSvacc As Double
    Dim dblVSvdec As Double
    Dim dblTacc As Double
    Dim dblTdec As Double
    ''' <summary>
    ''' dblTa and dblTd are the lengths of the curved parts at each end of the acceleration and
    ''' deceleration phases, derived in Load and Button1 from the S-velocity values. Both stay 0 in
    ''' Curve_Mode 0, which turns every curved segment into a straight line.
    ''' </summary>
    Dim dblTa As Double
    Dim dblTd As Double
    ''' <summary>
    ''' dblTx is the constant-velocity time between the end of acceleration at dblTacc and the start
    ''' of deceleration. The whole profile spans dblTacc + dblTx + dblTdec.
    ''' </summary>
    Dim dblTx As Double
    Dim strMode As String
    ''' <summary>
    ''' XAxis_Maximum and YAxis_Maximum are the full ranges chosen by show_Speed_Profile, and the
    ''' scroll handlers scale them by the scroll positions. The *temp fields keep the narrowed
    ''' limits, so a scroll handler can refuse a minimum at or above the current maximum and the
    ''' reverse.
    ''' </summary>
    Dim XAxis_Maximum As Double
    Dim XAxis_Minimum As Double = 0
    Dim YAxis_Maximum As Double
    Dim YAxis_Minimum As Double
    Dim XAxis_Maxtemp As Double
    Dim XAxis_Mintemp As Double
    Dim YAxis_Maxtemp As Double
    Dim YAxis_Mintemp As Double
    Dim pp As New Pen(Color.Red)
    Dim pp2 As New Pen(Color.Green)
    ''' <summary>
    ''' x1, y1, x2 and y2 are drawing coordinates of the current segment's ends, with x = 50 + time
    ''' × Pdiff(0) and y = 520 − velocity × Pdiff(1). A higher velocity therefore gets a smaller y.
    ''' </summary>
    Dim x As Single, y As Single, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer
    ''' <summary>
    ''' Pdiff holds the time and velocity scale factors for the drawing coordinates. Pdiffval holds
    ''' the factors for the plotted data; both are set to 1, so the data stays in raw time and
    ''' velocity units.
    ''' </summary>
    Dim Pdiff(1) As Double
    ''' <summary>
    ''' While this is 0, the next show_Speed_Profile call recomputes the axis limits and then sets
    ''' it to 1. Load and Button1 reset it to 0, but the scroll handlers leave it at 1 so that their
    ''' own limits survive the replot.
    ''' </summary>
    Dim Autocount As Integer = 0
    ''' <summary>
    ''' Flat buffer of alternating time and velocity values, refilled from index 0 on each
    ''' show_Speed_Profile call, with datavalnum counting the values used. A full S profile uses 4 ×
    ''' 34 + 3 × 4 = 148 entries out of the 65536 slots.
    ''' </summary>
    Dim dataval(65535) As Double
    ''' <summary>
    ''' Replaced on each plot by a copy trimmed to datavalnum entries; this copy is the array PlotXY
    ''' receives.
    ''' </summary>
    Dim dataval2(65535) As Double
    Dim datavalnum As Integer
    Dim Pdiffval(1) As Double

    ''' <summary>
    ''' Backing field of IsInitializing. It becomes True at the end of a successful Load and goes
    ''' back to False when the form closes.
    ''' </summary>
    Dim m_IsInitializing As Boolean = False
    ''' <summary>
    ''' Shared default instance reached through DefInstance. m_InitializingDefInstance is True only
    ''' while the DefInstance getter is building a replacement, and it tells the constructor to
    ''' register itself.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile32b
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Registers this object as the default instance when none exists and either the DefInstance
    ''' getter is creating it or this class is the entry point's declaring type. Any exception from
    ''' the entry-point check is swallowed and leaves the default unset. Later instances leave an
    ''' existing default untouched.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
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
    ''' Returns the shared instance and builds a new one when none exists or the old one is
    ''' disposed, so a caller using DefInstance after a close gets a fresh form. The flag around New
    ''' makes the constructor store itself, and the getter then stores the same object again. The
    ''' setter replaces the instance without any check.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile32b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile32b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile32b)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' The button, scroll and close handlers check DefInstance.IsInitializing and return at once
    ''' while it is False. Load sets it to True only after a successful plot.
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
    ''' Acts only when the default instance has its flag set, which happens after a successful Load.
    ''' It restores the CMD_Speed_Profile caption on Operate32a and clears this object's flag, so
    ''' the handlers stay inactive until the next Load sets it again.
    ''' </summary>
    Private Sub SpeedProfile32b_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If DefInstance.IsInitializing Then
        Else
            Exit Sub
        End If

        Operate32a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub

    Private Sub SpeedProfile32b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

    End Sub

    Private Sub SpeedProfile32b_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub

    ''' <summary>
    ''' Builds the plotted curve from the class fields that Load or Button1 set. The curve rises in
    ''' S shape to dblVmax over dblTacc, runs flat for dblTx, then falls in mirror shape to dblVmin
    ''' over dblTdec. Each curved part is sampled at 17 points (34 values) and each straight part at
    ''' 2 points (4 values). Matching drawing Points are built with the Pdiff scales, and axis
    ''' limits are chosen only while Autocount is 0.
    ''' </summary>
    Sub show_Speed_Profile()
        Dim P0 As Point
        Dim p1 As Point
        Dim p2 As Point
        Dim p3 As Point
        Dim p4 As Point
        Dim p5 As Point
        Dim p6 As Point
        Dim p7 As Point
        Dim p8 As Point
        Dim p9 As Point
        Dim p10 As Point
        Dim p11 As Point
        Dim p12 As Point
        Dim p13 As Point
        Dim p14 As Point
        Dim p15 As Point
        Dim p16 As Point
        Dim xaxnum As Integer
        ' The count is reset first, so every call rebuilds the data list from index 0.
        datavalnum = 0
        ' A zero distance or a zero computed maximum velocity leaves nothing to draw. The method
        ' returns before touching the title, the axes or the plot.
        If SdblDistance = 0 Or dblVmax = 0 Then
            Exit Sub
        End If
        ' The window title shows the card and axis numbers held in intCardNo and intAxisNo.
        DefInstance.Text = "PCI-8132 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)
        ' Each curved segment is cut into 16 equal time steps of 1/16 = 0.0625 of its length,
        ' giving sample points k = 0 to 16.
        Dim AddDs As Double = 0.0625  '分割曲線
        pp.Color = Color.Red
        pp.Width = 2
        If Autocount = 0 Then '最初執行的，需要設定x，y軸資料
            Autocount = Autocount + 1
            AxDXYGraph1.XAxis.Minimum = 0
            ' The chain picks the smallest listed limit at or above the total time dblTacc + dblTx
            ' + dblTdec. Steps are 0.001 up to 0.01, 0.01 up to 0.1, 0.1 up to 1 and 1 up to 10,
            ' then 20 and 40. For example, a total of 0.0345 falls in the 0.03-to-0.04 branch and
            ' the axis ends at 0.04.
            If (dblTacc + dblTx + dblTdec) > 0.001 And (dblTacc + dblTx + dblTdec) <= 0.002 Then
                Me.MaxX.Text = "0.002"
                AxDXYGraph1.XAxis.Maximum = 0.002
                XAxis_Maximum = 0.002
            ElseIf (dblTacc + dblTx + dblTdec) > 0.002 And (dblTacc + dblTx + dblTdec) <= 0.003 Then
                Me.MaxX.Text = "0.003"
                AxDXYGraph1.XAxis.Maximum = 0.003
                XAxis_Maximum = 0.003
            ElseIf (dblTacc + dblTx + dblTdec) > 0.003 And (dblTacc + dblTx + dblTdec) <= 0.004 Then
                Me.MaxX.Text = "0.004"
                AxDXYGraph1.XAxis.Maximum = 0.004
                XAxis_Maximum = 0.004
            ElseIf (dblTacc + dblTx + dblTdec) > 0.004 And (dblTacc + dblTx + dblTdec) <= 0.005 Then
                Me.MaxX.Text = "0.005"
                AxDXYGraph1.XAxis.Maximum = 0.005
                XAxis_Maximum = 0.005
            ElseIf (dblTacc + dblTx + dblTdec) > 0.005 And (dblTacc + dblTx + dblTdec) <= 0.006 Then
                Me.MaxX.Text = "0.006"
                AxDXYGraph1.XAxis.Maximum = 0.006
                XAxis_Maximum = 0.006
            ElseIf (dblTacc + dblTx + dblTdec) > 0.006 And (dblTacc + dblTx + dblTdec) <= 0.007 Then
                Me.MaxX.Text = "0.007"
                AxDXYGraph1.XAxis.Maximum = 0.007
                XAxis_Maximum = 0.007
            ElseIf (dblTacc + dblTx + dblTdec) > 0.007 And (dblTacc + dblTx + dblTdec) <= 0.008 Then
                Me.MaxX.Text = "0.008"
                AxDXYGraph1.XAxis.Maximum = 0.008
                XAxis_Maximum = 0.008
            ElseIf (dblTacc + dblTx + dblTdec) > 0.008 And (dblTacc + dblTx + dblTdec) <= 0.009 Then
                Me.MaxX.Text = "0.009"
                AxDXYGraph1.XAxis.Maximum = 0.009
                XAxis_Maximum = 0.009
            ElseIf (dblTacc + dblTx + dblTdec) > 0.009 And (dblTacc + dblTx + dblTdec) <= 0.01 Then
                Me.MaxX.Text = "0.01"
                AxDXYGraph1.XAxis.Maximum = 0.01
                XAxis_Maximum = 0.01
            ElseIf (dblTacc + dblTx + dblTdec) > 0.01 And (dblTacc + dblTx + dblTdec) <= 0.02 Then
                Me.MaxX.Text = "0.02"
                AxDXYGraph1.XAxis.Maximum = 0.02
                XAxis_Maximum = 0.02
            ElseIf (dblTacc + dblTx + dblTdec) > 0.02 And (dblTacc + dblTx + dblTdec) <= 0.03 Then
                Me.MaxX.Text = "0.03"
                AxDXYGraph1.XAxis.Maximum = 0.03
                XAxis_Maximum = 0.03
            ElseIf (dblTacc + dblTx + dblTdec) > 0.03 And (dblTacc + dblTx + dblTdec) <= 0.04 Then
                Me.MaxX.Text = "0.04"
                AxDXYGraph1.XAxis.Maximum = 0.04
                XAxis_Maximum = 0.04
            ElseIf (dblTacc + dblTx + dblTdec) > 0.04 And (dblTacc + dblTx + dblTdec) <= 0.05 Then
                Me.MaxX.Text = "0.05"
                AxDXYGraph1.XAxis.Maximum = 0.05
                XAxis_Maximum = 0.05
            ElseIf (dblTacc + dblTx + dblTdec) > 0.05 And (dblTacc + dblTx + dblTdec) <= 0.06 Then
                Me.MaxX.Text = "0.06"
                AxDXYGraph1.XAxis.Maximum = 0.06
                XAxis_Maximum = 0.06
            ElseIf (dblTacc + dblTx + dblTdec) > 0.06 And (dblTacc + dblTx + dblTdec) <= 0.07 Then
                Me.MaxX.Text = "0.07"
                AxDXYGraph1.XAxis.Maximum = 0.07
                XAxis_Maximum = 0.07
            ElseIf (dblTacc + dblTx + dblTdec) > 0.07 And (dblTacc + dblTx + dblTdec) <= 0.08 Then
                Me.MaxX.Text = "0.08"
                AxDXYGraph1.XAxis.Maximum = 0.08
                XAxis_Maximum = 0.08
            ElseIf (dblTacc + dblTx + dblTdec) > 0.08 And (dblTacc + dblTx + dblTdec) <= 0.09 Then
                Me.MaxX.Text = "0.09"
                AxDXYGraph1.XAxis.Maximum = 0.09
                XAxis_Maximum = 0.09
            ElseIf (dblTacc + dblTx + dblTdec) > 0.09 And (dblTacc + dblTx + dblTdec) <= 0.1 Then
                Me.MaxX.Text = "0.1"
                AxDXYGraph1.XAxis.Maximum = 0.1
                XAxis_Maximum = 0.1
            ElseIf (dblTacc + dblTx + dblTdec) > 0.1 And (dblTacc + dblTx + dblTdec) <= 0.2 Then
                Me.MaxX.Text = "0.2"
                AxDXYGraph1.XAxis.Maximum = 0.2
                XAxis_Maximum = 0.2
            ElseIf (dblTacc + dblTx + dblTdec) > 0.2 And (dblTacc + dblTx + dblTdec) <= 0.3 Then
                Me.MaxX.Text = "0.3"
                AxDXYGraph1.XAxis.Maximum = 0.3
                XAxis_Maximum = 0.3
            ElseIf (dblTacc + dblTx + dblTdec) > 0.3 And (dblTacc + dblTx + dblTdec) <= 0.4 Then
                Me.MaxX.Text = "0.4"
                AxDXYGraph1.XAxis.Maximum = 0.4
                XAxis_Maximum = 0.4
            ElseIf (dblTacc + dblTx + dblTdec) > 0.4 And (dblTacc + dblTx + dblTdec) <= 0.5 Then
                Me.MaxX.Text = "0.5"
                AxDXYGraph1.XAxis.Maximum = 0.5
                XAxis_Maximum = 0.5
            ElseIf (dblTacc + dblTx + dblTdec) > 0.5 And (dblTacc + dblTx + dblTdec) <= 0.6 Then
                Me.MaxX.Text = "0.6"
                AxDXYGraph1.XAxis.Maximum = 0.6
                XAxis_Maximum = 0.6
            ElseIf (dblTacc + dblTx + dblTdec) > 0.6 And (dblTacc + dblTx + dblTdec) <= 0.7 Then
                Me.MaxX.Text = "0.7"
                AxDXYGraph1.XAxis.Maximum = 0.7
                XAxis_Maximum = 0.7
            ElseIf (dblTacc + dblTx + dblTdec) > 0.7 And (dblTacc + dblTx + dblTdec) <= 0.8 Then
                Me.MaxX.Text = "0.8"
                AxDXYGraph1.XAxis.Maximum = 0.8
                XAxis_Maximum = 0.8
            ElseIf (dblTacc + dblTx + dblTdec) > 0.8 And (dblTacc + dblTx + dblTdec) <= 0.9 Then
                Me.MaxX.Text = "0.9"
                AxDXYGraph1.XAxis.Maximum = 0.9
                XAxis_Maximum = 0.9
            ElseIf (dblTacc + dblTx + dblTdec) > 0.9 And (dblTacc + dblTx + dblTdec) <= 1 Then
                ' From 0.9 upward, Pdiff(0) is also set: 71 per time unit up to 10, then 35.5 and
                ' 17.75. The limits 10, 20 and 40 therefore each map to 710 units right of x = 50.
                Pdiff(0) = 71
                Me.MaxX.Text = "1"
                AxDXYGraph1.XAxis.Maximum = 1
                XAxis_Maximum = 1
            ElseIf (dblTacc + dblTx + dblTdec) > 1 And (dblTacc + dblTx + dblTdec) <= 2 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "2"
                AxDXYGraph1.XAxis.Maximum = 2
                XAxis_Maximum = 2
            ElseIf (dblTacc + dblTx + dblTdec) > 2 And (dblTacc + dblTx + dblTdec) <= 3 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "3"
                AxDXYGraph1.XAxis.Maximum = 3
                XAxis_Maximum = 3
            ElseIf (dblTacc + dblTx + dblTdec) > 3 And (dblTacc + dblTx + dblTdec) <= 4 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "4"
                AxDXYGraph1.XAxis.Maximum = 4
                XAxis_Maximum = 4
            ElseIf (dblTacc + dblTx + dblTdec) > 4 And (dblTacc + dblTx + dblTdec) <= 5 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "5"
                AxDXYGraph1.XAxis.Maximum = 5
                XAxis_Maximum = 5
            ElseIf (dblTacc + dblTx + dblTdec) > 5 And (dblTacc + dblTx + dblTdec) <= 6 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "6"
                AxDXYGraph1.XAxis.Maximum = 6
                XAxis_Maximum = 6
            ElseIf (dblTacc + dblTx + dblTdec) > 6 And (dblTacc + dblTx + dblTdec) <= 7 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "7"
                AxDXYGraph1.XAxis.Maximum = 7
                XAxis_Maximum = 7
            ElseIf (dblTacc + dblTx + dblTdec) > 7 And (dblTacc + dblTx + dblTdec) <= 8 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "8"
                AxDXYGraph1.XAxis.Maximum = 8
                XAxis_Maximum = 8
            ElseIf (dblTacc + dblTx + dblTdec) > 8 And (dblTacc + dblTx + dblTdec) <= 9 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "9"
                AxDXYGraph1.XAxis.Maximum = 9
                XAxis_Maximum = 9
            ElseIf (dblTacc + dblTx + dblTdec) > 9 And (dblTacc + dblTx + dblTdec) <= 10 Then
                Pdiff(0) = 71
                Me.MaxX.Text = "10"
                AxDXYGraph1.XAxis.Maximum = 10
                XAxis_Maximum = 10
            ElseIf (dblTacc + dblTx + dblTdec) > 10 And (dblTacc + dblTx + dblTdec) <= 20 Then
                Pdiff(0) = 35.5
                Me.MaxX.Text = "20"
                AxDXYGraph1.XAxis.Maximum = 20
                XAxis_Maximum = 20
            ElseIf (dblTacc + dblTx + dblTdec) > 20 And (dblTacc + dblTx + dblTdec) <= 40 Then
                Pdiff(0) = 17.75
                Me.MaxX.Text = "40"
                AxDXYGraph1.XAxis.Maximum = 40
                XAxis_Maximum = 40
            ElseIf (dblTacc + dblTx + dblTdec) <= 0.001 Then
                Me.MaxX.Text = "0.001"
                AxDXYGraph1.XAxis.Maximum = 0.001
                XAxis_Maximum = 0.001
            Else
                ' Beyond 40, the limit is the total rounded up to a whole number, and Pdiff(0) =
                ' 710 / total puts the profile's end at x = 760. A total of 57.3 gives an axis
                ' ending at 58 and a Pdiff(0) of about 12.39.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                Me.MaxX.Text = Math.Ceiling(dblTacc + dblTx + dblTdec)
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If

            ' The velocity axis runs from 0 to the requested SdblVmax, not the computed dblVmax.
            ' YAxis_Maximum keeps this range for the Y scroll handlers.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0
        End If

        ' This is the velocity scale: y = 520 − v × 500 / SdblVmax, so v = 0 sits at y = 520 and v
        ' = SdblVmax at y = 20. MaxY shows the requested maximum as text.
        Pdiff(1) = 500 / SdblVmax
        MaxY.Text = SdblVmax
        Pdiffval(0) = 1
        Pdiffval(1) = 1
        ' Segment 1 runs from (0, dblVmin) to (dblTa, dblVmin + dblVSvacc) and is the first curved
        ' part of acceleration.
        Pstart(0) = 0
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        '執行stsrt~start+TA的加速時間S曲線段，以產生15條資料
        If dblVSvacc = 0 Or dblTa = 0 Then
            ' With no S velocity or no S time, the curve is replaced by its two end points, which
            ' also avoids the division by dblTa ^ 2 below. Two points take 4 values, so datavalnum
            ' advances by 4 instead of 34.
            dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 4
            GoTo startTd
        End If
        P0 = New Point(x1, y1)
        ' Point k is offset by dblVSvacc × (k/16 × span / dblTa)², where span = Pend(0) −
        ' Pstart(0) = dblTa, so the offset reduces to dblVSvacc × (k/16)². The offset is
        ' subtracted from y1 because y grows downward.
        p1 = New Point(x1 + (x2 - x1) * AddDs * 1, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p2 = New Point(x1 + (x2 - x1) * AddDs * 2, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p3 = New Point(x1 + (x2 - x1) * AddDs * 3, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p4 = New Point(x1 + (x2 - x1) * AddDs * 4, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p5 = New Point(x1 + (x2 - x1) * AddDs * 5, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p6 = New Point(x1 + (x2 - x1) * AddDs * 6, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p7 = New Point(x1 + (x2 - x1) * AddDs * 7, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p8 = New Point(x1 + (x2 - x1) * AddDs * 8, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p9 = New Point(x1 + (x2 - x1) * AddDs * 9, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p10 = New Point(x1 + (x2 - x1) * AddDs * 10, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p11 = New Point(x1 + (x2 - x1) * AddDs * 11, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p12 = New Point(x1 + (x2 - x1) * AddDs * 12, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p13 = New Point(x1 + (x2 - x1) * AddDs * 13, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p14 = New Point(x1 + (x2 - x1) * AddDs * 14, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p15 = New Point(x1 + (x2 - x1) * AddDs * 15, y1 - dblVSvacc / (dblTa ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        ' Each Double expression is rounded to Integer when its Point is built. p16 uses x2 and y2
        ' directly, so the last sample sits exactly on the segment's end point.
        p16 = New Point(x2, y2)

        Dim drawaxisP(16) As Point

        drawaxisP(0) = P0
        drawaxisP(1) = p1
        drawaxisP(2) = p2
        drawaxisP(3) = p3
        drawaxisP(4) = p4
        drawaxisP(5) = p5
        drawaxisP(6) = p6
        drawaxisP(7) = p7
        drawaxisP(8) = p8
        drawaxisP(9) = p9
        drawaxisP(10) = p10
        drawaxisP(11) = p11
        drawaxisP(12) = p12
        drawaxisP(13) = p13
        drawaxisP(14) = p14
        drawaxisP(15) = p15
        drawaxisP(16) = p16
        ' The data list gets the same curve in raw units, v(k) = dblVmin + dblVSvacc × (k/16)².
        ' For dblVSvacc = 1000, point k = 8 lies 250 above dblVmin and k = 16 reaches the full
        ' 1000.
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 1) * Pdiffval(0) '接續上次的資料
        dataval(datavalnum + 3) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)

        ' The end point is written straight from Pend, so the curve closes exactly at dblVmin +
        ' dblVSvacc, making 34 values in all.
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 34

startTd:
        ' Segment 2 is a straight line from the end of the first curve to (dblTacc − dblTa,
        ' dblVmax − dblVSvacc). When dblTa is half of dblTacc and dblVSvacc is half the speed
        ' range, both ends coincide and the line has zero length.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = (dblTacc - dblTa)
        Pend(1) = dblVmax - dblVSvacc
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 4
        ' Segment 3 ends at (dblTacc, dblVmax). It mirrors segment 1 and flattens out into the top
        ' speed.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)


        '執行start+Sacc+TA~start+Tacc的減速時間S曲線段，以產生15條資料
        If dblVSvacc = 0 Or dblTa = 0 Then
            ' This is the same two-point fallback as segment 1, guarded by the same test, so both
            ' acceleration curves are either drawn or replaced together.
            dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 4
            GoTo startTx
        End If

        P0 = New Point(x1, y1)
        ' Here the offset is measured from the top end: y2 plus dblVSvacc × ((16 − k)/16)². The
        ' span is again dblTa, because the segment runs from dblTacc − dblTa to dblTacc.
        p1 = New Point(x1 + (x2 - x1) * AddDs * 1, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p2 = New Point(x1 + (x2 - x1) * AddDs * 2, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p3 = New Point(x1 + (x2 - x1) * AddDs * 3, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p4 = New Point(x1 + (x2 - x1) * AddDs * 4, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p5 = New Point(x1 + (x2 - x1) * AddDs * 5, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p6 = New Point(x1 + (x2 - x1) * AddDs * 6, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p7 = New Point(x1 + (x2 - x1) * AddDs * 7, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p8 = New Point(x1 + (x2 - x1) * AddDs * 8, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))

        p9 = New Point(x1 + (x2 - x1) * AddDs * 9, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p10 = New Point(x1 + (x2 - x1) * AddDs * 10, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p11 = New Point(x1 + (x2 - x1) * AddDs * 11, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p12 = New Point(x1 + (x2 - x1) * AddDs * 12, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p13 = New Point(x1 + (x2 - x1) * AddDs * 13, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p14 = New Point(x1 + (x2 - x1) * AddDs * 14, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p15 = New Point(x1 + (x2 - x1) * AddDs * 15, y2 + dblVSvacc / (dblTa ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p16 = New Point(x2, y2)

        Dim drawaxisP_1(16) As Point

        drawaxisP_1(0) = P0
        drawaxisP_1(1) = p1
        drawaxisP_1(2) = p2
        drawaxisP_1(3) = p3
        drawaxisP_1(4) = p4
        drawaxisP_1(5) = p5
        drawaxisP_1(6) = p6
        drawaxisP_1(7) = p7
        drawaxisP_1(8) = p8
        drawaxisP_1(9) = p9
        drawaxisP_1(10) = p10
        drawaxisP_1(11) = p11
        drawaxisP_1(12) = p12
        drawaxisP_1(13) = p13
        drawaxisP_1(14) = p14
        drawaxisP_1(15) = p15
        drawaxisP_1(16) = p16

        ' Raw data follows v(k) = dblVmax − dblVSvacc × ((16 − k)/16)². At k = 0 it starts at
        ' dblVmax − dblVSvacc, joining segment 2 without a jump, and at k = 16 it reaches dblVmax.
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 1) * Pdiffval(0) '接續上次的資料
        dataval(datavalnum + 3) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 34
startTx:
        ' Segment 4 holds dblVmax from dblTacc to dblTacc + dblTx using two points only. With
        ' dblTx = 0, both points coincide.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        '執行start+Tacc~start+Tacc+Tx的等速時間S曲線段，以產生2條資料
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 4

        ' Segment 5 is the first deceleration curve. It runs from (dblTacc + dblTx, dblVmax) down
        ' to (dblTacc + dblTx + dblTd, dblVmax − dblVSvdec).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = (dblTacc + dblTx + dblTd)
        Pend(1) = (dblVmax - dblVSvdec)
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        '執行start+Tacc+Tx~start+Tacc+Tx+TD的減速時間S曲線段，以產生15條資料

        If dblVSvdec = 0 Or dblTd = 0 Then
            ' The deceleration values are checked independently of the acceleration check. One
            ' side can be curved while the other is straight, as long as its S velocity or S time
            ' is 0.
            dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 4
            GoTo startTdec
        End If

        P0 = New Point(x1, y1)
        ' Offsets grow as dblVSvdec × (k/16)² below the starting level. They are added to y1
        ' because a lower velocity has a larger y.
        p1 = New Point(x1 + (x2 - x1) * AddDs * 1, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p2 = New Point(x1 + (x2 - x1) * AddDs * 2, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p3 = New Point(x1 + (x2 - x1) * AddDs * 3, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p4 = New Point(x1 + (x2 - x1) * AddDs * 4, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p5 = New Point(x1 + (x2 - x1) * AddDs * 5, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p6 = New Point(x1 + (x2 - x1) * AddDs * 6, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p7 = New Point(x1 + (x2 - x1) * AddDs * 7, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p8 = New Point(x1 + (x2 - x1) * AddDs * 8, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p9 = New Point(x1 + (x2 - x1) * AddDs * 9, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p10 = New Point(x1 + (x2 - x1) * AddDs * 10, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p11 = New Point(x1 + (x2 - x1) * AddDs * 11, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p12 = New Point(x1 + (x2 - x1) * AddDs * 12, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p13 = New Point(x1 + (x2 - x1) * AddDs * 13, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p14 = New Point(x1 + (x2 - x1) * AddDs * 14, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p15 = New Point(x1 + (x2 - x1) * AddDs * 15, y1 + dblVSvdec / (dblTd ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p16 = New Point(x2, y2)
        Dim drawaxisP_2(16) As Point

        drawaxisP_2(0) = P0
        drawaxisP_2(1) = p1
        drawaxisP_2(2) = p2
        drawaxisP_2(3) = p3
        drawaxisP_2(4) = p4
        drawaxisP_2(5) = p5
        drawaxisP_2(6) = p6
        drawaxisP_2(7) = p7
        drawaxisP_2(8) = p8
        drawaxisP_2(9) = p9
        drawaxisP_2(10) = p10
        drawaxisP_2(11) = p11
        drawaxisP_2(12) = p12
        drawaxisP_2(13) = p13
        drawaxisP_2(14) = p14
        drawaxisP_2(15) = p15
        drawaxisP_2(16) = p16
        ' Raw data follows v(k) = dblVmax − dblVSvdec × (k/16)², the deceleration counterpart of
        ' segment 1.
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 1) * Pdiffval(0) '接續上次的資料
        dataval(datavalnum + 3) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)

        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 34

startTdec:
        ' Segment 6 is a straight fall to (total − dblTd, dblVmin + dblVSvdec), where total =
        ' dblTacc + dblTx + dblTdec.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 4

        ' Segment 7 ends the profile at (total, dblVmin).
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = (dblTacc + dblTx + dblTdec)
        Pend(1) = (dblVmin)
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        '執行start+Tacc+Tx+TD~start+Tacc+Tx+TD+Tdec的減速(start+Sdec~start)時間S曲線段，以產生15條資料
        If dblVSvdec = 0 Or dblTd = 0 Then
            ' This straight fallback skips the curve and goes directly to the copy-and-plot step.
            dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = (Pend(1) * Pdiffval(1))
            datavalnum = datavalnum + 4
            GoTo startEndAll
        End If
        P0 = New Point(x1, y1)
        ' This mirrors segment 5: y2 minus dblVSvdec × ((16 − k)/16)², with span = dblTd here.
        p1 = New Point(x1 + (x2 - x1) * AddDs * 1, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p2 = New Point(x1 + (x2 - x1) * AddDs * 2, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p3 = New Point(x1 + (x2 - x1) * AddDs * 3, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p4 = New Point(x1 + (x2 - x1) * AddDs * 4, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p5 = New Point(x1 + (x2 - x1) * AddDs * 5, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p6 = New Point(x1 + (x2 - x1) * AddDs * 6, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p7 = New Point(x1 + (x2 - x1) * AddDs * 7, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p8 = New Point(x1 + (x2 - x1) * AddDs * 8, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p9 = New Point(x1 + (x2 - x1) * AddDs * 9, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p10 = New Point(x1 + (x2 - x1) * AddDs * 10, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p11 = New Point(x1 + (x2 - x1) * AddDs * 11, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p12 = New Point(x1 + (x2 - x1) * AddDs * 12, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p13 = New Point(x1 + (x2 - x1) * AddDs * 13, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p14 = New Point(x1 + (x2 - x1) * AddDs * 14, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p15 = New Point(x1 + (x2 - x1) * AddDs * 15, y2 - dblVSvdec / (dblTd ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
        p16 = New Point(x2, y2)
        Dim drawaxisP_3(16) As Point

        drawaxisP_3(0) = P0
        drawaxisP_3(1) = p1
        drawaxisP_3(2) = p2
        drawaxisP_3(3) = p3
        drawaxisP_3(4) = p4
        drawaxisP_3(5) = p5
        drawaxisP_3(6) = p6
        drawaxisP_3(7) = p7
        drawaxisP_3(8) = p8
        drawaxisP_3(9) = p9
        drawaxisP_3(10) = p10
        drawaxisP_3(11) = p11
        drawaxisP_3(12) = p12
        drawaxisP_3(13) = p13
        drawaxisP_3(14) = p14
        drawaxisP_3(15) = p15
        drawaxisP_3(16) = p16
        ' Raw data follows v(k) = dblVmin + dblVSvdec × ((16 − k)/16)². It falls from dblVmin +
        ' dblVSvdec at k = 0 to dblVmin at k = 16.
        dataval(datavalnum) = (Pstart(0) * Pdiffval(0))
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 1) * Pdiffval(0) '接續上次的資料
        dataval(datavalnum + 3) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * AddDs * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((AddDs * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiffval(1)
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = (Pend(1) * Pdiffval(1))
        datavalnum = datavalnum + 34

startEndAll:
        ' Exactly datavalnum values are copied into a new array, so the plot gets only this call's
        ' points. That is 148 for a full S profile and 28 when all seven segments are straight. A
        ' mix such as a curved acceleration with a straight deceleration gives 34 + 4 + 34 + 4 + 4
        ' + 4 + 4 = 88.
        Dim dataval3(datavalnum - 1) As Double
        For xaxnum = 0 To datavalnum - 1
            dataval3(xaxnum) = dataval(xaxnum)
        Next
        dataval2 = dataval3
        ' The array alternates time and velocity, so it carries datavalnum / 2 points.
        AxDXYGraph1.PlotXY(dataval2, 0)
    End Sub

    Private Sub SpeedProfile32b_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType = "PCI-8132" Then
            If DefInstance.IsInitializing Then
            Else
                Exit Sub
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the form loads. It reads the request from Operate32a, copies it into the
    ''' form's W edit boxes, calls the matching profile routine, shows the results and draws the
    ''' curve. Only a run that reaches the plot sets IsInitializing, so after an early exit or an
    ''' error the other handlers stay as they were.
    ''' </summary>
    Private Sub SpeedProfile32b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any runtime error here ends at ErrHandler. Examples are text that does not convert to
        ' Double and a CInt overflow. The message shows the error's description.
        On Error GoTo ErrHandler
        ' The request is read again on every load, replacing the values taken when the object was
        ' created.
        intAxisNo = intChoiceAxisNo
        SdblVmax = Operate32a.Maximum_Velocity.Text
        SdblVmin = Operate32a.Start_Velocity.Text
        SdblVSvacc = Operate32a.S_Acceleration.Text
        SdblVSvdec = Operate32a.S_Deceleration.Text
        SdblTacc = Operate32a.Acceleration.Text
        SdblTdec = Operate32a.Deceleration.Text
        ' In Move_Mode 2 with Curve_Mode 1, the deceleration request is forced equal to the
        ' acceleration request. Both ends of the profile then use the same time and S velocity.
        If Operate32a.Move_Mode(intChoiceAxisNo) = 2 And Operate32a.Curve_Mode(intChoiceAxisNo) = 1 Then
            SdblTdec = SdblTacc
            SdblVSvdec = SdblVSvacc
        End If
        ' This forces show_Speed_Profile to recompute the axis limits for the new profile.
        Autocount = 0
        ' State 4 of DBoolean1 selects the absolute branch using Position1, and state 3 the
        ' relative branch using Distance. State 4 is tested first. When neither state is 1, Load
        ' exits without drawing and without setting IsInitializing.
        If Operate32a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Operate32a.Position1.Text
            strMode = "absolute"
            ' Curve_Mode 0 uses the ta call without S values. The S-velocity boxes are disabled,
            ' dblVSvacc and dblVSvdec are cleared, and dblTa and dblTd are set to 0 after the
            ' call, so the plot uses straight lines only.
            If Operate32a.Curve_Mode(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8132_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                ' Any other curve mode uses the sa call, which also takes the requested S
                ' velocities and is given the dblVSvacc and dblVSvdec fields read afterwards.
                WVSvacc.Enabled = True
                WVSvdec.Enabled = True
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WVSvacc.Text = SdblVSvacc
                WVSvdec.Text = SdblVSvdec
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                intret = B_8132_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                ' A returned S velocity of 0 is replaced by half the speed range. dblTa = 2 ×
                ' VSvacc × Tacc / (Vmax − Vmin + 2 × VSvacc), so Vmax = 10000, Vmin = 0, VSvacc =
                ' 2000 and Tacc = 0.1 give 400 / 14000 ≈ 0.0286. With the half-range default and
                ' Vmax ≠ Vmin, this simplifies to Tacc / 2.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                ' Deceleration follows the same rule using dblVSvdec and dblTdec, so dblTd becomes
                ' dblTdec / 2 under the half-range default.
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        ElseIf Operate32a.DBoolean1.GetState(3) = 1 Then
            ' The relative branch is handled the same way, except the distance comes from
            ' Operate32a.Distance and the tr or sr call is used.
            SdblDistance = Operate32a.Distance.Text
            strMode = "relative"
            If Operate32a.Curve_Mode(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8132_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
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
                intret = B_8132_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        Else

            Exit Sub
        End If
        ' A nonzero return shows only the numeric code and skips both the result boxes and the
        ' plot.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode
        ' Velocities and the distance are rounded by CInt, which rounds halves to even, and then
        ' cut to 10 characters. Times keep only the first 6 characters of their text, so 0.0285714
        ' appears as 0.0285.
        txtVmax.Text = Mid(CInt(dblVmax), 1, 10)
        txtVmin.Text = Mid(CInt(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(CInt(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(CInt(dblVSvdec), 1, 10)
        txtTacc.Text = Mid(dblTacc, 1, 6)
        txtTx.Text = Mid(dblTx, 1, 6)
        txtTdec.Text = Mid(dblTdec, 1, 6)
        txtDistance.Text = Mid(CInt(SdblDistance), 1, 10)

        ' The flag is set before the plot and again after it, so it is True once the curve is
        ' drawn. From then on, Button1, the scroll bars and Closed respond.
        DefInstance.IsInitializing = True
        show_Speed_Profile()
        DefInstance.IsInitializing = True
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Recomputes and replots from the values edited in the W boxes instead of those on Operate32a,
    ''' using the same mode tests as Load. It does nothing until Load has succeeded. It neither
    ''' applies Load's equal-deceleration rule nor writes back to the W boxes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        ' Text in a W box that does not convert to Double ends at ErrHandler, which shows the
        ' error's description.
        On Error GoTo ErrHandler
        intAxisNo = intChoiceAxisNo
        SdblVmax = WVmax.Text
        SdblVmin = WVmin.Text
        SdblVSvacc = WVSvacc.Text
        SdblVSvdec = WVSvdec.Text
        SdblTacc = WTacc.Text
        SdblTdec = WTdec.Text
        ' Cleared so the axes are refitted to the new total time and SdblVmax, which replaces any
        ' limits set by scrolling.
        Autocount = 0
        If Operate32a.DBoolean1.GetState(4) = 1 Then
            ' The distance comes from WDistance in both modes, while the Operate32a states still
            ' decide the mode and curve type.
            SdblDistance = WDistance.Text
            strMode = "absolute"
            If Operate32a.Curve_Mode(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8132_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8132_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        ElseIf Operate32a.DBoolean1.GetState(3) = 1 Then
            SdblDistance = WDistance.Text
            strMode = "relative"
            If Operate32a.Curve_Mode(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8132_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8132_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        Else
            Exit Sub
        End If
        ' As in Load, a nonzero code is shown and nothing is redrawn.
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
        ' Autocount is 0 here, so this call refits both axes before plotting.
        show_Speed_Profile()
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Shrinks the time-axis maximum as the bar moves, with pvalue = 1 − Value / Maximum. With
    ''' Maximum 100, a value of 25 keeps 75 % of XAxis_Maximum. A position that would put the
    ''' maximum at or below the applied minimum is ignored.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        If DefInstance.IsInitializing Then
        Else
            Exit Sub
        End If
        Dim pvalue As Double

        pvalue = 1 - ScrollXMax.Value / ScrollXMax.Maximum
        XAxis_Maxtemp = XAxis_Maximum * pvalue
        If XAxis_Maxtemp <= XAxis_Mintemp Then
            Exit Sub
        Else
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
        End If
        ' Autocount is already 1, so the replot keeps the limit just set instead of recomputing
        ' the axes.
        show_Speed_Profile()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Raises the time-axis minimum to Value / Maximum of XAxis_Maximum, so XAxis_Maximum 0.04 with
    ''' ScrollXMin at 50 of 100 gives 0.02. The current maximum is recomputed from ScrollXMax's
    ''' position, and a minimum at or above it is ignored.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        If DefInstance.IsInitializing Then
        Else
            Exit Sub
        End If

        Dim pvalue As Double

        pvalue = ScrollXMin.Value / ScrollXMin.Maximum
        XAxis_Maxtemp = XAxis_Maximum * (1 - ScrollXMax.Value / ScrollXMax.Maximum)
        Dim dblMintemp As Double = 0 + XAxis_Maximum * pvalue
        If dblMintemp >= XAxis_Maxtemp Then
            Exit Sub
        Else
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
        End If
        show_Speed_Profile()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Applies the same rule to velocity: the minimum is YAxis_Minimum plus Value / Maximum of
    ''' YAxis_Maximum, checked against the maximum implied by ScrollYMax. With YAxis_Minimum 0 and
    ''' YAxis_Maximum 5000, a position of 20 of 100 gives 1000.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        If DefInstance.IsInitializing Then
        Else
            Exit Sub
        End If

        Dim pvalue As Double

        pvalue = ScrollYMin.Value / ScrollYMin.Maximum
        YAxis_Maxtemp = YAxis_Maximum * (1 - ScrollYMax.Value / ScrollYMax.Maximum)
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * pvalue
        If dblMintemp >= YAxis_Maxtemp Then
            Exit Sub
        Else
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
        End If
        show_Speed_Profile()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lowers the velocity-axis maximum to (1 − Value / Maximum) × YAxis_Maximum. A result at or
    ''' below the applied minimum YAxis_Mintemp is ignored; otherwise the curve is replotted with
    ''' the new limit.
    ''' </summary>
    Private Sub ScrollYMax_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        If DefInstance.IsInitializing Then
        Else
            Exit Sub
        End If
        Dim pvalue As Double

        pvalue = 1 - ScrollYMax.Value / ScrollYMax.Maximum
        YAxis_Maxtemp = YAxis_Maximum * pvalue
        If YAxis_Maxtemp <= YAxis_Mintemp Then
            Exit Sub
        End If
        AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
        show_Speed_Profile()
        Exit Sub
    End Sub
End Class
