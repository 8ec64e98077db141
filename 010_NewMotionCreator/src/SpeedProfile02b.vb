' Draws the velocity-against-time profile that the motion card's library computes for one axis,
' and lets the user recompute it and zoom the plot. Load reads the requested move from the main
' screen. It picks one of four library profile calls by absolute or relative mode and by T-curve
' or S-curve, shows the returned values, then calls show_Speed_Profile. show_Speed_Profile turns
' the returned dbl* fields into seven joined segments, stores them as alternating time and
' velocity values, and hands that array to the graph control. Button1 repeats the same path from
' this form's own boxes, and the four scroll bars narrow the axis ranges and replot. Button1,
' Closed and the scroll handlers do nothing until the IsInitializing flag is True; Load sets it
' through DefInstance only after a successful first plot.
Imports System.ComponentModel
Partial Friend Class SpeedProfile02b
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start point of the segment being built: index 0 is time, index 1 is velocity.
    ''' show_Speed_Profile copies each segment's end into it before setting the next end, so every
    ''' segment starts exactly where the previous one stopped.
    ''' </summary>
    Dim Pstart(1) As Double
    ''' <summary>
    ''' End point of the segment being built, with the same time and velocity layout as Pstart.
    ''' </summary>
    Dim Pend(1) As Double
    ''' <summary>
    ''' Status from the last profile library call; Load and Button1 show it in a message box and
    ''' stop when it is nonzero.
    ''' </summary>
    Dim intret As Int32
    ''' <summary>
    ''' These values are read once when the form is built, before InitializeComponent runs. Val
    ''' gives 0 for a main-screen box that is not numeric. Load reads the boxes again.
    ''' </summary>
    Dim intCardNo As Int32 = intChoiceCardNo
    Dim intAxisNo As Int32 = intChoiceAxisNo
    Dim SdblVmax As Double = Val(Operate02a.Maximum_Velocity.Text)
    Dim SdblVmin As Double = Val(Operate02a.Start_Velocity.Text)
    Dim SdblVSvacc As Double = Val(Operate02a.S_Acceleration.Text)
    Dim SdblVSvdec As Double = Val(Operate02a.S_Deceleration.Text)
    Dim SdblTacc As Double = Val(Operate02a.T_Acceleration.Text)
    Dim SdblTdec As Double = Val(Operate02a.T_Deceleration.Text)
    ''' <summary>
    ''' Requested move length or target position. Load and Button1 take it from a different box for
    ''' each mode, and show_Speed_Profile draws nothing while it is 0.
    ''' </summary>
    Dim SdblDistance As Double
    ''' <summary>
    ''' The dbl* fields from here to dblTx hold the profile the library calls return. These, not the
    ''' S* requests, are what show_Speed_Profile plots and the txt boxes show.
    ''' </summary>
    Dim dblVmax As Double
    Dim dblVmin As Double
    Dim dblVSvacc As Double
    Dim dblVSvdec As Double
    Dim dblTacc As Double
    Dim dblTdec As Double
    ''' <summary>
    ''' Duration of each curved part at either end of the acceleration. It is 0 for a T-curve, which
    ''' turns those parts into zero-length lines; for an S-curve, Load and Button1 derive it from
    ''' dblVSvacc, dblTacc and the velocity span.
    ''' </summary>
    Dim dblTa As Double
    ''' <summary>
    ''' Same as dblTa for the deceleration, derived from dblVSvdec and dblTdec.
    ''' </summary>
    Dim dblTd As Double
    ''' <summary>
    ''' Time the plot spends at dblVmax, between the end of acceleration at dblTacc and the start of
    ''' deceleration.
    ''' </summary>
    Dim dblTx As Double
    ''' <summary>
    ''' Mode text that Load and Button1 copy into txtMode.
    ''' </summary>
    Dim strMode As String
    ''' <summary>
    ''' Full X range in seconds, chosen from the step table in show_Speed_Profile; the X scroll bars
    ''' take fractions of it.
    ''' </summary>
    Dim XAxis_Maximum As Double
    Dim XAxis_Minimum As Double = 0

    ''' <summary>
    ''' Full Y range, set to the requested SdblVmax when axis ranges are chosen; YAxis_Minimum is 0
    ''' from then on.
    ''' </summary>
    Dim YAxis_Maximum As Double
    Dim YAxis_Minimum As Double
    ''' <summary>
    ''' Current zoom bounds from the scroll bars. Each scroll handler compares its new bound with
    ''' the other bound kept here, so that an applied minimum stays below the maximum.
    ''' </summary>
    Dim XAxis_Maxtemp As Double
    Dim XAxis_Mintemp As Double
    Dim YAxis_Maxtemp As Double
    Dim YAxis_Mintemp As Double
    Dim pp As New System.Drawing.Pen(System.Drawing.Color.Red)
    Dim pp2 As New System.Drawing.Pen(System.Drawing.Color.Green)
    Dim x As Single
    Dim y As Single
    Dim x1 As Integer
    Dim y1 As Integer
    Dim x2 As Integer
    Dim y2 As Integer
    ''' <summary>
    ''' Pixel scale per second (index 0) and per velocity unit (index 1). Index 1 is 500/SdblVmax on
    ''' each plot, so SdblVmax maps to 500 pixels.
    ''' </summary>
    Dim Pdiff(1) As Double
    ''' <summary>
    ''' 0 means the next plot must choose fresh axis ranges. show_Speed_Profile raises it to 1, so
    ''' redraws from the scroll bars keep their zoomed ranges until Load or Button1 reset it.
    ''' </summary>
    Dim Autocount As Int32 = 0
    ''' <summary>
    ''' Working buffer of alternating time and velocity values. A plot with every curve filled uses
    ''' 148 of its 65536 slots.
    ''' </summary>
    Dim dataval(65535) As Double
    ''' <summary>
    ''' Copy of the filled part of dataval. It is resized to exactly datavalnum entries before it
    ''' goes to the graph.
    ''' </summary>
    Dim dataval2(65535) As Double
    ''' <summary>
    ''' Number of values written to dataval. It is always even, because each write stores a time and
    ''' its velocity.
    ''' </summary>
    Dim datavalnum As Int32
    ''' <summary>
    ''' Scales applied to the stored data values. Both entries are set to 1 on every plot, so stored
    ''' values stay in the units the library returned.
    ''' </summary>
    Dim Pdiffval(1) As Double
#Region "Windows Form 設計工具產生的程式碼 "
    ''' <summary>
    ''' Registers the first suitable instance as the shared default. That is either the one
    ''' DefInstance is creating, or the first one built when this form's type holds the program's
    ''' entry point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing when the assembly has no entry point. The empty
                ' Catch turns any failure of this lookup into "no default instance yet".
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
#End Region
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As SpeedProfile02b
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared default form. It builds a new one when there is none or the last one was
    ''' disposed. m_InitializingDefInstance is raised around New so that the constructor registers
    ''' that object itself.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile02b
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile02b()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile02b)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private m_IsInitializing As Boolean = False

    ''' <summary>
    ''' Despite the name, True means Load has finished a successful plot, and Closed clears it.
    ''' Button1, Closed and the scroll handlers read it through DefInstance, so it governs this form
    ''' when this form is the default instance.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property


    Private Sub SpeedProfile02b_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Only a form that finished loading restores the main screen's button caption. A form
        ' closed before a successful Load leaves that caption alone.
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub
        ' Close Form
        Operate02a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        ' Clears this instance's flag, so its button and scroll bars stay inactive until Load
        ' plots again.
        m_IsInitializing = False
    End Sub
    Private Sub SpeedProfile02b_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
    End Sub

    Private Sub SpeedProfile02b_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
    End Sub
    ''' <summary>
    ''' Builds the profile as seven segments: a curved rise from dblVmin, a straight rise, a curved
    ''' rise into dblVmax, a flat stretch, a curved fall, a straight fall and a curved fall into
    ''' dblVmin. Each curved segment stores 17 points, 16 equal time steps of r, and each straight
    ''' one stores only its two ends, so every junction point appears twice. It reads no boxes, so
    ''' the dbl* profile fields and SdblVmax must already be set by Load or Button1.
    ''' </summary>
    Public Sub show_Speed_Profile()

        Dim i As Integer
        ' The buffer is refilled from index 0 on every call, including redraws from the scroll
        ' bars.
        datavalnum = 0

        ' While the distance or the returned maximum velocity is 0, the method returns before the
        ' graph is called.
        If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub

        ' Str puts a leading space before non-negative numbers, so each number in the title
        ' follows the equals sign by two spaces. The title is written through DefInstance rather
        ' than Me.
        SpeedProfile02b.DefInstance.Text = "PCI-8102 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)

        ' Step fraction for the curved segments, each of which is cut into 16 equal time steps.
        Dim r As Double = 1 / 16

        ' Here we adjust line thickness.
        pp.Color = System.Drawing.Color.Red
        pp.Width = 2.0!
        ' Axis ranges are chosen only on the first plot after Load or Button1. Scroll redraws skip
        ' this block, so the ranges their bars set survive the replot.
        If Autocount = 0 Then
            Autocount = Autocount + 1
            ' Here we adjust the max and min for the XY Grid.
            AxDXYGraph1.XAxis.Minimum = 0

            ' The X maximum is the first step at or above the total time dblTacc + dblTx +
            ' dblTdec. Steps are 0.001 s up to 0.01 s, 0.01 s up to 0.1 s, 0.1 s up to 1 s, 1 s up
            ' to 10 s, then 20 s and 40 s. Each band excludes its lower bound and includes its
            ' upper one. Example: a total of 0.0234 s falls in the band above 0.02 and gives 0.03;
            ' exactly 0.02 gives 0.02.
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
                ' For every band from above 0.9 s through 10 s, Pdiff(0) is 710/10 whatever the
                ' band. The 20 s and 40 s bands divide 710 by their own span, and the open range
                ' divides it by the total time.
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
                Pdiff(0) = 710 / 20
                MaxX.Text = "20"
                AxDXYGraph1.XAxis.Maximum = 20
                XAxis_Maximum = 20
            ElseIf dblTacc + dblTx + dblTdec > 20 And dblTacc + dblTx + dblTdec <= 40 Then
                Pdiff(0) = 710 / 40
                MaxX.Text = "40"
                AxDXYGraph1.XAxis.Maximum = 40
                XAxis_Maximum = 40
            ElseIf dblTacc + dblTx + dblTdec <= 0.001 Then
                MaxX.Text = "0.001"
                AxDXYGraph1.XAxis.Maximum = 0.001
                XAxis_Maximum = 0.001
            Else
                ' Above 40 s the maximum is the total rounded up to a whole second. Example: 57.2
                ' gives 58.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                MaxX.Text = Math.Ceiling(dblTacc + dblTx + dblTdec)
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If

            ' The Y range runs from 0 to the requested maximum velocity SdblVmax, not to the
            ' returned dblVmax.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0

        End If
        ' Recomputed on every call: 500/SdblVmax places a velocity of SdblVmax 500 pixels above
        ' the baseline at y 520.
        Pdiff(1) = 500 / SdblVmax
        MaxY.Text = SdblVmax
        Pdiffval(0) = 1
        Pdiffval(1) = 1

        ' Segment 1, curved rise: from (0, dblVmin) to (dblTa, dblVmin + dblVSvacc).
        Pstart(0) = 0
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc

        ' Pixel coordinates put time 0 at x 50 and velocity 0 at y 520. Because y grows downward,
        ' a higher velocity gives a smaller y.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' A T-curve (dblTa 0) or a zero curve height stores just the two ends. For a T-curve both
        ' ends are (0, dblVmin), a zero-length segment.
        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
        Else
            Dim p1 As New Point(x1, y1)
            ' Each point rises by dblVSvacc times (elapsed/dblTa) squared. Elapsed is k/16 of a
            ' segment that lasts dblTa, so the 16th step reaches the full dblVSvacc.
            Dim p2 As New Point(x1 + (x2 - x1) * r * 1, y1 - dblVSvacc / dblTa ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p3 As New Point(x1 + (x2 - x1) * r * 2, y1 - dblVSvacc / dblTa ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p4 As New Point(x1 + (x2 - x1) * r * 3, y1 - dblVSvacc / dblTa ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p5 As New Point(x1 + (x2 - x1) * r * 4, y1 - dblVSvacc / dblTa ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p6 As New Point(x1 + (x2 - x1) * r * 5, y1 - dblVSvacc / dblTa ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p7 As New Point(x1 + (x2 - x1) * r * 6, y1 - dblVSvacc / dblTa ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p8 As New Point(x1 + (x2 - x1) * r * 7, y1 - dblVSvacc / dblTa ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p9 As New Point(x1 + (x2 - x1) * r * 8, y1 - dblVSvacc / dblTa ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p10 As New Point(x1 + (x2 - x1) * r * 9, y1 - dblVSvacc / dblTa ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p11 As New Point(x1 + (x2 - x1) * r * 10, y1 - dblVSvacc / dblTa ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p12 As New Point(x1 + (x2 - x1) * r * 11, y1 - dblVSvacc / dblTa ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p13 As New Point(x1 + (x2 - x1) * r * 12, y1 - dblVSvacc / dblTa ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p14 As New Point(x1 + (x2 - x1) * r * 13, y1 - dblVSvacc / dblTa ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p15 As New Point(x1 + (x2 - x1) * r * 14, y1 - dblVSvacc / dblTa ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p16 As New Point(x1 + (x2 - x1) * r * 15, y1 - dblVSvacc / dblTa ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p17 As New Point(x2, y2)
            Dim Pingju(16) As Point
            Pingju(0) = p1
            Pingju(1) = p2
            Pingju(2) = p3
            Pingju(3) = p4
            Pingju(4) = p5
            Pingju(5) = p6
            Pingju(6) = p7
            Pingju(7) = p8
            Pingju(8) = p9
            Pingju(9) = p10
            Pingju(10) = p11
            Pingju(11) = p12
            Pingju(12) = p13
            Pingju(13) = p14
            Pingju(14) = p15
            Pingju(15) = p16
            Pingju(16) = p17

            ' Stored values follow the same parabola in library units: the velocity at step k is
            ' dblVmin + dblVSvacc*(k/16)^2. Example: dblVSvacc 250 gives 15.625 above dblVmin at k
            ' = 4 and 62.5 at k = 8.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) + dblVSvacc / dblTa ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            ' One curved segment adds 17 time and velocity pairs, that is 34 values.
            datavalnum += 34
        End If
        ' Segment 2, straight rise to (dblTacc - dblTa, dblVmax - dblVSvacc); for a T-curve it is
        ' the whole ramp from (0, dblVmin) to (dblTacc, dblVmax). The dblTa formula in Load gives
        ' this line the curve's end slope 2*dblVSvacc/dblTa, so both joins are smooth.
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
        datavalnum += 4
        ' Segment 3, curved rise into dblVmax over the last dblTa of the acceleration.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' Same guard as segment 1; for a T-curve both ends are (dblTacc, dblVmax).
        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
        Else
            Dim p1 As New Point(x1, y1)
            ' Mirror of segment 1. The drop below the end point uses the steps counted back from
            ' the end, 15 down to 1, so the curve flattens as it reaches dblVmax.
            Dim p2 As New Point(x1 + (x2 - x1) * r * 1, y2 + dblVSvacc / dblTa ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p3 As New Point(x1 + (x2 - x1) * r * 2, y2 + dblVSvacc / dblTa ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p4 As New Point(x1 + (x2 - x1) * r * 3, y2 + dblVSvacc / dblTa ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p5 As New Point(x1 + (x2 - x1) * r * 4, y2 + dblVSvacc / dblTa ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p6 As New Point(x1 + (x2 - x1) * r * 5, y2 + dblVSvacc / dblTa ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p7 As New Point(x1 + (x2 - x1) * r * 6, y2 + dblVSvacc / dblTa ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p8 As New Point(x1 + (x2 - x1) * r * 7, y2 + dblVSvacc / dblTa ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p9 As New Point(x1 + (x2 - x1) * r * 8, y2 + dblVSvacc / dblTa ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p10 As New Point(x1 + (x2 - x1) * r * 9, y2 + dblVSvacc / dblTa ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p11 As New Point(x1 + (x2 - x1) * r * 10, y2 + dblVSvacc / dblTa ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p12 As New Point(x1 + (x2 - x1) * r * 11, y2 + dblVSvacc / dblTa ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p13 As New Point(x1 + (x2 - x1) * r * 12, y2 + dblVSvacc / dblTa ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p14 As New Point(x1 + (x2 - x1) * r * 13, y2 + dblVSvacc / dblTa ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p15 As New Point(x1 + (x2 - x1) * r * 14, y2 + dblVSvacc / dblTa ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p16 As New Point(x1 + (x2 - x1) * r * 15, y2 + dblVSvacc / dblTa ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p17 As New Point(x2, y2)
            Dim Pingju(16) As Point
            Pingju(0) = p1
            Pingju(1) = p2
            Pingju(2) = p3
            Pingju(3) = p4
            Pingju(4) = p5
            Pingju(5) = p6
            Pingju(6) = p7
            Pingju(7) = p8
            Pingju(8) = p9
            Pingju(9) = p10
            Pingju(10) = p11
            Pingju(11) = p12
            Pingju(12) = p13
            Pingju(13) = p14
            Pingju(14) = p15
            Pingju(15) = p16
            Pingju(16) = p17

            ' The stored velocity at step k is dblVmax - dblVSvacc*((16 - k)/16)^2. Example:
            ' dblVSvacc 250 at k = 12 gives dblVmax - 15.625.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) - dblVSvacc / dblTa ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum += 34
        End If
        ' Segment 4, flat at dblVmax from dblTacc to dblTacc + dblTx; it has zero length when
        ' dblTx is 0.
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
        datavalnum += 4
        ' Segment 5, curved fall: from dblVmax down by dblVSvdec over dblTd.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec


        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' A T-curve (dblTd 0) makes this a zero-length line at (dblTacc + dblTx, dblVmax).
        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
        Else
            Dim p1 As New Point(x1, y1)
            ' On screen a falling velocity moves down, so the drop is added to y1 here instead of
            ' subtracted.
            Dim p2 As New Point(x1 + (x2 - x1) * r * 1, y1 + dblVSvdec / dblTd ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p3 As New Point(x1 + (x2 - x1) * r * 2, y1 + dblVSvdec / dblTd ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p4 As New Point(x1 + (x2 - x1) * r * 3, y1 + dblVSvdec / dblTd ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p5 As New Point(x1 + (x2 - x1) * r * 4, y1 + dblVSvdec / dblTd ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p6 As New Point(x1 + (x2 - x1) * r * 5, y1 + dblVSvdec / dblTd ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p7 As New Point(x1 + (x2 - x1) * r * 6, y1 + dblVSvdec / dblTd ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p8 As New Point(x1 + (x2 - x1) * r * 7, y1 + dblVSvdec / dblTd ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p9 As New Point(x1 + (x2 - x1) * r * 8, y1 + dblVSvdec / dblTd ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p10 As New Point(x1 + (x2 - x1) * r * 9, y1 + dblVSvdec / dblTd ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p11 As New Point(x1 + (x2 - x1) * r * 10, y1 + dblVSvdec / dblTd ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p12 As New Point(x1 + (x2 - x1) * r * 11, y1 + dblVSvdec / dblTd ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p13 As New Point(x1 + (x2 - x1) * r * 12, y1 + dblVSvdec / dblTd ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p14 As New Point(x1 + (x2 - x1) * r * 13, y1 + dblVSvdec / dblTd ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p15 As New Point(x1 + (x2 - x1) * r * 14, y1 + dblVSvdec / dblTd ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p16 As New Point(x1 + (x2 - x1) * r * 15, y1 + dblVSvdec / dblTd ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p17 As New Point(x2, y2)
            Dim Pingju(16) As Point
            Pingju(0) = p1
            Pingju(1) = p2
            Pingju(2) = p3
            Pingju(3) = p4
            Pingju(4) = p5
            Pingju(5) = p6
            Pingju(6) = p7
            Pingju(7) = p8
            Pingju(8) = p9
            Pingju(9) = p10
            Pingju(10) = p11
            Pingju(11) = p12
            Pingju(12) = p13
            Pingju(13) = p14
            Pingju(14) = p15
            Pingju(15) = p16
            Pingju(16) = p17

            ' The stored velocity at step k is dblVmax - dblVSvdec*(k/16)^2. The curve is flat at
            ' the start and steepest at the end, where the straight fall takes over.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pstart(1) - dblVSvdec / dblTd ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum += 34
        End If
        ' Segment 6, straight fall to (total time - dblTd, dblVmin + dblVSvdec). For a T-curve it
        ' is the whole fall from dblVmax to dblVmin over dblTdec.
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
        datavalnum += 4
        ' Segment 7, curved fall that ends at (dblTacc + dblTx + dblTdec, dblVmin), the end of the
        ' move.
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
            datavalnum += 4
        Else
            Dim p1 As New Point(x1, y1)
            ' Mirror of segment 5, with steps counted back from the end so that the curve flattens
            ' as it reaches dblVmin.
            Dim p2 As New Point(x1 + (x2 - x1) * r * 1, y2 - dblVSvdec / dblTd ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p3 As New Point(x1 + (x2 - x1) * r * 2, y2 - dblVSvdec / dblTd ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p4 As New Point(x1 + (x2 - x1) * r * 3, y2 - dblVSvdec / dblTd ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p5 As New Point(x1 + (x2 - x1) * r * 4, y2 - dblVSvdec / dblTd ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p6 As New Point(x1 + (x2 - x1) * r * 5, y2 - dblVSvdec / dblTd ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p7 As New Point(x1 + (x2 - x1) * r * 6, y2 - dblVSvdec / dblTd ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p8 As New Point(x1 + (x2 - x1) * r * 7, y2 - dblVSvdec / dblTd ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p9 As New Point(x1 + (x2 - x1) * r * 8, y2 - dblVSvdec / dblTd ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p10 As New Point(x1 + (x2 - x1) * r * 9, y2 - dblVSvdec / dblTd ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p11 As New Point(x1 + (x2 - x1) * r * 10, y2 - dblVSvdec / dblTd ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p12 As New Point(x1 + (x2 - x1) * r * 11, y2 - dblVSvdec / dblTd ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p13 As New Point(x1 + (x2 - x1) * r * 12, y2 - dblVSvdec / dblTd ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p14 As New Point(x1 + (x2 - x1) * r * 13, y2 - dblVSvdec / dblTd ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p15 As New Point(x1 + (x2 - x1) * r * 14, y2 - dblVSvdec / dblTd ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p16 As New Point(x1 + (x2 - x1) * r * 15, y2 - dblVSvdec / dblTd ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1))
            Dim p17 As New Point(x2, y2)
            Dim Pingju(16) As Point
            Pingju(0) = p1
            Pingju(1) = p2
            Pingju(2) = p3
            Pingju(3) = p4
            Pingju(4) = p5
            Pingju(5) = p6
            Pingju(6) = p7
            Pingju(7) = p8
            Pingju(8) = p9
            Pingju(9) = p10
            Pingju(10) = p11
            Pingju(11) = p12
            Pingju(12) = p13
            Pingju(13) = p14
            Pingju(14) = p15
            Pingju(15) = p16
            Pingju(16) = p17

            ' The stored velocity at step k is dblVmin + dblVSvdec*((16 - k)/16)^2, which is
            ' dblVmin exactly at k = 16.
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 1) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 2) * Pdiffval(0)
            dataval(datavalnum + 5) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 3) * Pdiffval(0)
            dataval(datavalnum + 7) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 4) * Pdiffval(0)
            dataval(datavalnum + 9) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 5) * Pdiffval(0)
            dataval(datavalnum + 11) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 6) * Pdiffval(0)
            dataval(datavalnum + 13) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 7) * Pdiffval(0)
            dataval(datavalnum + 15) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 8) * Pdiffval(0)
            dataval(datavalnum + 17) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 9) * Pdiffval(0)
            dataval(datavalnum + 19) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 10) * Pdiffval(0)
            dataval(datavalnum + 21) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 11) * Pdiffval(0)
            dataval(datavalnum + 23) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 12) * Pdiffval(0)
            dataval(datavalnum + 25) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 13) * Pdiffval(0)
            dataval(datavalnum + 27) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 14) * Pdiffval(0)
            dataval(datavalnum + 29) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * r * 15) * Pdiffval(0)
            dataval(datavalnum + 31) = Pend(1) + dblVSvdec / dblTd ^ 2 * ((r * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
            dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
            datavalnum += 34
        End If
        ' ReDim without Preserve makes a fresh array of exactly datavalnum entries, so no unused
        ' buffer slots reach the graph. The counts are 148 values (74 points) with every curve,
        ' and 28 values (14 points) for a T-curve.
        ReDim dataval2(datavalnum - 1)

        For i = 0 To datavalnum - 1
            dataval2(i) = dataval(i)
        Next i
        ' The flat array passed here alternates time and velocity, the layout in which dataval was
        ' filled.
        AxDXYGraph1.PlotXY(dataval2, 0)

    End Sub

    Private Sub SpeedProfile02b_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType = "PCI-8102" Then
            If SpeedProfile02b.DefInstance.IsInitializing = False Then
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reads the requested move from the main screen, asks the library for the profile, shows the
    ''' returned values and plots them. The plot is drawn and the flag set only when a mode option
    ''' is on, no conversion fails and intret is 0; otherwise the form stays inactive.
    ''' </summary>
    Private Sub SpeedProfile02b_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error below, such as non-numeric text in a main-screen box, jumps to the label.
        ' There its description is shown and Load ends without setting the flag.
        On Error GoTo SpeedProfile02b_Load_Error

        intAxisNo = intChoiceAxisNo

        ' Unlike Val in the field initializers, assigning Text to a Double converts strictly, so
        ' non-numeric or empty text raises an error here.
        SdblVmax = Operate02a.Maximum_Velocity.Text
        SdblVmin = Operate02a.Start_Velocity.Text
        SdblVSvacc = Operate02a.S_Acceleration.Text
        SdblVSvdec = Operate02a.S_Deceleration.Text
        SdblTacc = Operate02a.T_Acceleration.Text
        SdblTdec = Operate02a.T_Deceleration.Text
        ' Forces the next plot to choose fresh axis ranges.
        Autocount = 0

        ' State 4 of the mode option selects absolute mode, with Position1 as the target. It is
        ' tested first, so it wins when state 3 is also set.
        If Operate02a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Operate02a.Position1.Text
            strMode = "absolute"
            ' A profile setting of 0 for the chosen axis means a T-curve. The S-curve boxes are
            ' disabled and the call used takes no S-curve inputs.
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                ' With both heights 0, and dblTa and dblTd zeroed after the call, every curved
                ' segment in the plot collapses to a point.
                dblVSvacc = 0
                dblVSvdec = 0
                ' The plot and the read-only boxes use the dbl* variables passed after the S*
                ' requests. What is shown is therefore whatever those variables hold after this
                ' call. A nonzero intret is shown and stops the plot.
                intret = B_8102_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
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
                ' The S-curve call also supplies the curve heights dblVSvacc and dblVSvdec used
                ' below.
                intret = B_8102_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                ' A height of 0 is replaced with half the velocity span, which makes the curves
                ' take the whole ramp. Example: dblVmax 1000 and dblVmin 200 give 400.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    ' dblTa is chosen so that the straight part's slope equals the parabola's end
                    ' slope 2*dblVSvacc/dblTa, which solves 2*dblVSvacc*(dblTacc - 2*dblTa) =
                    ' dblTa*(span - 2*dblVSvacc). Example: span 1000, dblVSvacc 250 and dblTacc
                    ' 0.1 give 50/1500 = 0.0333 s. With the half-span default, dblTa is dblTacc/2
                    ' and the straight part vanishes.
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    ' Deceleration follows the same rule with dblVSvdec and dblTdec.
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If

        ElseIf Operate02a.DBoolean1.GetState(3) = 1 Then
            ' State 3 selects relative mode, with Distance as the move length. The branches below
            ' mirror the absolute ones, using the relative library calls.
            SdblDistance = Operate02a.Distance.Text
            strMode = "relative"
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = SdblVmax
                WVmin.Text = SdblVmin
                WTacc.Text = SdblTacc
                WTdec.Text = SdblTdec
                WDistance.Text = SdblDistance
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8102_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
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
                intret = B_8102_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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
            ' With neither mode set, nothing is shown or plotted and the flag keeps its value.
            Exit Sub
        End If

        ' A nonzero status is shown as a bare number and stops before the boxes, the plot and the
        ' flag.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode

        ' CInt rounds velocities to whole numbers, taking halves to the even neighbour, and the
        ' text is cut to 10 characters. A value outside the Int32 range raises an error that goes
        ' to the error label.
        txtVmax.Text = Mid(CInt(dblVmax), 1, 10)
        txtVmin.Text = Mid(CInt(dblVmin), 1, 10)
        txtVSvacc.Text = Mid(CInt(dblVSvacc), 1, 10)
        txtVSvdec.Text = Mid(CInt(dblVSvdec), 1, 10)
        ' Times keep the first 6 characters of their string form. Example: 0.0333333 shows as
        ' 0.0333.
        txtTacc.Text = Mid(dblTacc, 1, 6)
        txtTx.Text = Mid(dblTx, 1, 6)
        txtTdec.Text = Mid(dblTdec, 1, 6)
        txtDistance.Text = Mid(CInt(SdblDistance), 1, 10)

        ' Axis ranges are chosen afresh here because Autocount was reset above.
        show_Speed_Profile()

        ' Set last, so the button, the scroll bars and Closed act only after a successful first
        ' plot.
        SpeedProfile02b.DefInstance.IsInitializing = True
        Exit Sub
SpeedProfile02b_Load_Error:
        ' This shows the description of the error that occurred.
        MsgBox(Err.Description)


    End Sub

    ''' <summary>
    ''' Recomputes the profile from this form's own W boxes instead of the main screen, then replots
    ''' with fresh axis ranges. It follows the same branches, defaults and display steps as Load.
    ''' The main screen still decides the mode and the T- or S-curve choice.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Ignored until Load has plotted; this test runs before the error handler is set up.
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Button1_Click_Error

        intAxisNo = intChoiceAxisNo

        ' Strict Text-to-Double conversion. A non-numeric box goes to the error label, which shows
        ' the description without replotting.
        SdblVmax = WVmax.Text
        SdblVmin = WVmin.Text
        SdblVSvacc = WVSvacc.Text
        SdblVSvdec = WVSvdec.Text
        SdblTacc = WTacc.Text
        SdblTdec = WTdec.Text
        Autocount = 0

        If Operate02a.DBoolean1.GetState(4) = 1 Then
            ' Both modes take the length or target from WDistance, so an edit there applies in
            ' either mode.
            SdblDistance = WDistance.Text
            strMode = "absolute"
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8102_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8102_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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
        ElseIf Operate02a.DBoolean1.GetState(3) = 1 Then
            SdblDistance = WDistance.Text
            strMode = "relative"
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8102_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8102_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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

        ' Same status check as Load; this handler never changes the flag.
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

Button1_Click_Error:
        MsgBox(Err.Description)

    End Sub


    ''' <summary>
    ''' Raises the X axis minimum to the fraction of the full X range given by this bar's position.
    ''' The move applies only while that minimum stays below the maximum implied by the X maximum
    ''' bar.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub

        Dim DisplayZoomFactor As Double
        ' Example: Value 20 of 100 on a 0.5 s range gives a minimum of 0.1 s. With ScrollXMax at
        ' 30 of 100 the upper bound is 0.35 s, so the move is applied.
        DisplayZoomFactor = ScrollXMin.Value / ScrollXMin.Maximum
        ' XAxis_Maxtemp is refreshed from the other bar even when this move is rejected.
        XAxis_Maxtemp = XAxis_Maximum * (1 - ScrollXMax.Value / ScrollXMax.Maximum)
        Dim dblMintemp As Double = 0 + XAxis_Maximum * DisplayZoomFactor
        ' A rejected move changes neither the axis nor XAxis_Mintemp, so later checks still see
        ' the last applied minimum.
        If dblMintemp < XAxis_Maxtemp Then
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
            ' The replot keeps the zoomed ranges because Autocount is already 1.
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' Lowers the X axis maximum by this bar's position: position 0 keeps the full range, and
    ''' higher positions shrink it toward 0.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub

        Dim DisplayZoomFactor As Double
        DisplayZoomFactor = 1 - ScrollXMax.Value / ScrollXMax.Maximum
        ' Example: Value 30 of 100 on a 0.5 s span gives 0.35 s. The check uses XAxis_Mintemp,
        ' which starts at 0 and changes only when a minimum bar move is applied.
        XAxis_Maxtemp = XAxis_Maximum * DisplayZoomFactor
        If XAxis_Maxtemp > XAxis_Mintemp Then
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' Same rule as ScrollXMin on the velocity axis, with YAxis_Minimum at the 0 set by the last
    ''' fresh plot. Example: SdblVmax 1000 with this bar at 25 of 100 gives a minimum of 250.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub

        Dim DisplayZoomFactor As Double
        DisplayZoomFactor = ScrollYMin.Value / ScrollYMin.Maximum
        YAxis_Maxtemp = YAxis_Maximum * (1 - ScrollYMax.Value / ScrollYMax.Maximum)
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * DisplayZoomFactor
        If dblMintemp < YAxis_Maxtemp Then
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
            show_Speed_Profile()
        End If

    End Sub

    ''' <summary>
    ''' Same rule as ScrollXMax on the velocity axis. Example: SdblVmax 1000 with the bar at 40 of
    ''' 100 gives a maximum of 600. It is applied only if above YAxis_Mintemp, which starts at 0.
    ''' </summary>
    Private Sub ScrollYMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        If SpeedProfile02b.DefInstance.IsInitializing = False Then Exit Sub

        Dim DisplayZoomFactor As Double
        DisplayZoomFactor = 1 - ScrollYMax.Value / ScrollYMax.Maximum
        YAxis_Maxtemp = YAxis_Maximum * DisplayZoomFactor
        If YAxis_Maxtemp > YAxis_Mintemp Then
            AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
            show_Speed_Profile()
        End If

    End Sub
End Class
