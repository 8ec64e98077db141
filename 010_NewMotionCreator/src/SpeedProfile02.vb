' Shows, in its own form, the velocity-against-time profile that a PCI-8102 move would follow,
' using the parameters entered on Operate02a. Load reads those text boxes and passes them to the
' B_8102_get_* routines, which return the actual Vmin, Vmax, Tacc, Tdec, Tx and S-curve
' velocities. Load then derives the curve times Ta and Td, fills the read-only text boxes and sets
' IsInitializing on the default instance. Activated and Timer1.Tick check that flag and call
' show_Speed_Profile, which draws seven segments with GDI+. MouseDown turns a clicked pixel back
' into time and velocity using the scale from the last plot.
Option Strict Off
Option Explicit On

Partial Friend Class SpeedProfile02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start and end of the segment being drawn, in profile units: index 0 is time, index 1 is
    ''' velocity. Each segment's start is set from the previous segment's end.
    ''' </summary>
    Dim Pstart(1), Pend(1) As Double

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Registers this instance as the default instance in two cases. One is when the DefInstance
	''' getter is building it, signalled by m_InitializingDefInstance. The other is when it is the
	''' first instance of the start-up form.
	''' </summary>
	Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint can be Nothing, so the lookup is wrapped and any exception simply
                ' leaves the default instance unset.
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
    ''' Backing field for DefInstance. The constructor and the property setter both write to it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile02
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates a replacement whenever the stored form is missing or already disposed. Code
    ''' that holds DefInstance across a Close may therefore get a fresh form with none of the Load
    ''' results.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile02
        Get
            If m_vb6FormDefInstance Is Nothing OrElse _
                m_vb6FormDefInstance.IsDisposed Then
                ' Raised around the New call so the constructor stores itself as the default
                ' instance, and lowered straight after.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile02()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile02)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Return code of the most recent B_8102_get_* call. Load treats any nonzero value as failure.
    ''' </summary>
    Dim intret As Integer
    ''' <summary>
    ''' Captured once when the form is constructed. Load refreshes intAxisNo but never intCardNo, so
    ''' the title shows the card chosen at construction time.
    ''' </summary>
    Dim intCardNo As Integer = intChoiceCardNo
    Dim intAxisNo As Integer = intChoiceAxisNo
    ''' <summary>
    ''' Val runs during construction and gives 0 for non-numeric text in Operate02a. Load reads
    ''' the same boxes again.
    ''' </summary>
    Dim SdblVmax As Double = Val(Operate02a.Maximum_Velocity.Text)
    ''' <summary>
    ''' These requested values feed the profile routines. Only SdblVmax is used by the plot itself,
    ''' as the vertical full scale.
    ''' </summary>
    Dim SdblVmin As Double = Val(Operate02a.Start_Velocity.Text)
    Dim SdblVSvacc As Double = Val(Operate02a.S_Acceleration.Text)
    Dim SdblVSvdec As Double = Val(Operate02a.S_Deceleration.Text)
    Dim SdblTacc As Double = Val(Operate02a.T_Acceleration.Text)
    Dim SdblTdec As Double = Val(Operate02a.T_Deceleration.Text)
    ''' <summary>
    ''' Position1 in absolute mode or Distance in relative mode. A value of zero makes
    ''' show_Speed_Profile draw nothing.
    ''' </summary>
    Dim SdblDistance As Double
    ''' <summary>
    ''' Values returned by the profile routines, plus the derived times Ta (S-curve part of
    ''' acceleration) and Td (S-curve part of deceleration). Tx is the constant-velocity time.
    ''' </summary>
    Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec, dblTa, dblTd, dblTx As Double
    Dim strMode As String
    ''' <summary>
    ''' Kept between calls so the previous surface can be disposed before a new one is created.
    ''' </summary>
    Dim g As Graphics
    ''' <summary>
    ''' Red pen for the profile; pp2 draws the axes and the green guide lines.
    ''' </summary>
    Dim pp As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Red)
    Dim pp2 As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Green)
    ''' <summary>
    ''' Last mouse position in pixels. x1..y2 are the pixel end points of the current segment;
    ''' Double results are rounded when stored in these Integers.
    ''' </summary>
    Dim x, y As Single
    Dim x1, y1, x2, y2 As Integer
    ''' <summary>
    ''' Pixels per unit: index 0 for time, index 1 for velocity. These are set only by
    ''' show_Speed_Profile.
    ''' </summary>
    Dim Pdiff(1) As Double
    ''' <summary>
    ''' True once Load has fetched a valid profile. Both Activated and the timer need it before
    ''' drawing.
    ''' </summary>
    Private m_IsInitializing As Boolean = False

    ''' <summary>
    ''' Restores the caption of the Operate02a button that opens this form. Clearing the flag stops
    ''' a later Activated from drawing stale values.
    ''' </summary>
    Private Sub SpeedProfile02_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Operate02a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub


    ''' <summary>
    ''' Applies the inverse of the plot mapping x = 50 + t·Pdiff(0) and y = 520 − v·Pdiff(1). For
    ''' example, with Pdiff(0) = 177.5 a click at x = 405 reads time (405 − 50)/177.5 = 2.
    ''' </summary>
    Private Sub SpeedProfile02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        x = e.X
        txt_P_0.Text = (x - 50) / Pdiff(0)
        y = e.Y
        ' Pixel row 520 is the time axis, so the rows above it give positive velocities. Row 20
        ' reads SdblVmax.
        txt_P_1.Text = (520 - y) / Pdiff(1)
    End Sub

    Private Sub SpeedProfile02_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
    End Sub

    ''' <summary>
    ''' Plots the profile as seven consecutive segments. Segments 1, 3, 5 and 7 are parabolic
    ''' S-curve pieces, and segments 2, 4 and 6 are straight. Each segment converts its profile end
    ''' points to pixels and draws the piece in red. It then draws green vertical and horizontal
    ''' guide lines through both end points, so the segment boundaries can be read against the axes.
    ''' </summary>
    Public Sub show_Speed_Profile()
        Dim I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16 As System.Drawing.Point

        Dim a As Double

        ' Both guards use fields set by Load. If Load exited early, they stay zero and nothing is
        ' drawn.
        If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub

        ' CreateGraphics draws straight onto the form, and that drawing is not kept when Windows
        ' repaints the form. The plot comes back only when Activated or the timer calls this
        ' method again.
        If g IsNot Nothing Then g.Dispose()
        g = Me.CreateGraphics()


        'Draw X,Y axis
        'X axis from (40, 520) to (760, 520)
        'Y axis from (50, 530) to (50, 20)
        g.DrawLine(pp2, 40, 520, 760, 520)
        g.DrawLine(pp2, 50, 530, 50, 20)

        ' Str puts a leading space before positive numbers, which pads the title.
        DefInstance.Text = "PCI-8102 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)

        ' Each S-curve piece is sampled at 16 equal steps of 1/16, which gives 17 points for
        ' DrawCurve.
        a = 0.0625 'divide area to a parts

        pp.Color = System.Drawing.Color.Red
        pp.Width = 2

        ' The total time is fitted into 710 pixels, from x = 50 to 760, using fixed full scales of
        ' 4, 8 or 16 time units. For example, a total of 2.2 uses 177.5 px per unit, so the
        ' profile ends at pixel 50 + 2.2·177.5 = 440.5, stored as 440.
        If dblTacc + dblTx + dblTdec <= 4 Then
            Pdiff(0) = 177.5 '(710/Tacc+Tx+Tdec)
            MaxX.Text = "4"
        ElseIf (dblTacc + dblTx + dblTdec > 4) And (dblTacc + dblTx + dblTdec <= 8) Then
            Pdiff(0) = 88.75 '(710/Tacc+Tx+Tdec)
            MaxX.Text = "8"
        ElseIf (dblTacc + dblTx + dblTdec > 8) And (dblTacc + dblTx + dblTdec <= 16) Then
            Pdiff(0) = 44.375 '(710/Tacc+Tx+Tdec)
            MaxX.Text = "16"
        Else
            ' Above 16 units the scale fits the total exactly. For example, a total of 20 gives
            ' 35.5 px per unit, and the label is the total rounded to an integer.
            Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec) '(710/Tacc+Tx+Tdec)
            MaxX.Text = CInt(dblTacc + dblTx + dblTdec)
        End If

        ' The requested maximum, not the returned dblVmax, sets the vertical scale: 500 px spans 0
        ' to SdblVmax, so that velocity sits at pixel row 20.
        Pdiff(1) = 500 / SdblVmax '(500/Vmax)

        MaxY.Text = SdblVmax

        'Draw 1st line from (0, Vmin) to (Ta, Vmin+VSvacc)
        Pstart(0) = 0
        Pstart(1) = dblVmin
        ' Segment 1 is the S-curve rise that lasts Ta and gains VSvacc.
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc

        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        ' With a T-curve, or with no S-curve time, a straight line is drawn instead. In the
        ' T-curve case Ta is 0, so this segment collapses to one point.
        If dblVSvacc = 0 Or dblTa = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New System.Drawing.Point(x1, y1)
            ' Here Pend(0) − Pstart(0) equals Ta, so the offset reduces to VSvacc·(k/16)² in
            ' velocity units, a parabola that starts flat. For example, with VSvacc = 100 the
            ' middle point, k = 8, lies 25 above Vmin.
            I1 = New System.Drawing.Point(x1 + (x2 - x1) * a * 1, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I2 = New System.Drawing.Point(x1 + (x2 - x1) * a * 2, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I3 = New System.Drawing.Point(x1 + (x2 - x1) * a * 3, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I4 = New System.Drawing.Point(x1 + (x2 - x1) * a * 4, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I5 = New System.Drawing.Point(x1 + (x2 - x1) * a * 5, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I6 = New System.Drawing.Point(x1 + (x2 - x1) * a * 6, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I7 = New System.Drawing.Point(x1 + (x2 - x1) * a * 7, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I8 = New System.Drawing.Point(x1 + (x2 - x1) * a * 8, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I9 = New System.Drawing.Point(x1 + (x2 - x1) * a * 9, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I10 = New System.Drawing.Point(x1 + (x2 - x1) * a * 10, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I11 = New System.Drawing.Point(x1 + (x2 - x1) * a * 11, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I12 = New System.Drawing.Point(x1 + (x2 - x1) * a * 12, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I13 = New System.Drawing.Point(x1 + (x2 - x1) * a * 13, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I14 = New System.Drawing.Point(x1 + (x2 - x1) * a * 14, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I15 = New System.Drawing.Point(x1 + (x2 - x1) * a * 15, y1 - ((dblVSvacc / (dblTa ^ 2)) * ((a * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            ' The last point is the exact end pixel, so the curve meets the next segment without a
            ' rounding gap.
            I16 = New System.Drawing.Point(x2, y2)
            Dim curvePoints1 As System.Drawing.Point() = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            g.DrawCurve(pp, curvePoints1)
        End If
        ' Green guides through both end points span the full plot, from rows 530 to 20 and columns
        ' 40 to 760.
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)


        'Draw 2nd line from (Ta, Vmin+VSvacc) to (Tacc-Ta, Vmax-VSvacc)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc - dblTa
        Pend(1) = dblVmax - dblVSvacc

        ' Segment 2 is the linear part of acceleration, from Ta to Tacc − Ta. It rises from Vmin +
        ' VSvacc to Vmax − VSvacc.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        'Draw 3rd line from (Tacc-Ta, Vmax-VSvacc) to (Tacc, Vmax)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax

        ' Segment 3 is the S-curve that eases into Vmax over the final Ta of acceleration.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvacc = 0 Or dblTa = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New System.Drawing.Point(x1, y1)
            ' The offsets are measured downward from the end point y2 with the index reversed. So
            ' point k sits at Vmax − VSvacc·((16 − k)/16)², and the curve flattens as it reaches
            ' Vmax. Pend(0) − Pstart(0) is again Ta here.
            I1 = New System.Drawing.Point(x1 + (x2 - x1) * a * 1, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I2 = New System.Drawing.Point(x1 + (x2 - x1) * a * 2, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I3 = New System.Drawing.Point(x1 + (x2 - x1) * a * 3, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I4 = New System.Drawing.Point(x1 + (x2 - x1) * a * 4, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I5 = New System.Drawing.Point(x1 + (x2 - x1) * a * 5, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I6 = New System.Drawing.Point(x1 + (x2 - x1) * a * 6, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I7 = New System.Drawing.Point(x1 + (x2 - x1) * a * 7, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I8 = New System.Drawing.Point(x1 + (x2 - x1) * a * 8, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I9 = New System.Drawing.Point(x1 + (x2 - x1) * a * 9, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I10 = New System.Drawing.Point(x1 + (x2 - x1) * a * 10, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I11 = New System.Drawing.Point(x1 + (x2 - x1) * a * 11, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I12 = New System.Drawing.Point(x1 + (x2 - x1) * a * 12, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I13 = New System.Drawing.Point(x1 + (x2 - x1) * a * 13, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I14 = New System.Drawing.Point(x1 + (x2 - x1) * a * 14, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I15 = New System.Drawing.Point(x1 + (x2 - x1) * a * 15, y2 + ((dblVSvacc / (dblTa ^ 2)) * ((a * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I16 = New System.Drawing.Point(x2, y2)
            Dim curvePoints2 As System.Drawing.Point() = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            g.DrawCurve(pp, curvePoints2)
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)


        'Draw 4th line from (Tacc, Vmax) to (Tacc+Tx, Vmax)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax

        ' Segment 4 is the constant-velocity run at Vmax, lasting Tx.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        'Draw 5th line from (Tacc+Tx, Vmax) to (Tacc+Tx+Td, Vmax-VSvdec)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec

        ' Segment 5 is the S-curve start of deceleration, which lasts Td and loses VSvdec.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvdec = 0 Or dblTd = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New System.Drawing.Point(x1, y1)
            ' This mirrors segment 1 but adds the offset to the pixel row, so the velocity drops
            ' by VSvdec·(k/16)² below Vmax.
            I1 = New System.Drawing.Point(x1 + (x2 - x1) * a * 1, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I2 = New System.Drawing.Point(x1 + (x2 - x1) * a * 2, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I3 = New System.Drawing.Point(x1 + (x2 - x1) * a * 3, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I4 = New System.Drawing.Point(x1 + (x2 - x1) * a * 4, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I5 = New System.Drawing.Point(x1 + (x2 - x1) * a * 5, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I6 = New System.Drawing.Point(x1 + (x2 - x1) * a * 6, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I7 = New System.Drawing.Point(x1 + (x2 - x1) * a * 7, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I8 = New System.Drawing.Point(x1 + (x2 - x1) * a * 8, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I9 = New System.Drawing.Point(x1 + (x2 - x1) * a * 9, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I10 = New System.Drawing.Point(x1 + (x2 - x1) * a * 10, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I11 = New System.Drawing.Point(x1 + (x2 - x1) * a * 11, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I12 = New System.Drawing.Point(x1 + (x2 - x1) * a * 12, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I13 = New System.Drawing.Point(x1 + (x2 - x1) * a * 13, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I14 = New System.Drawing.Point(x1 + (x2 - x1) * a * 14, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I15 = New System.Drawing.Point(x1 + (x2 - x1) * a * 15, y1 + ((dblVSvdec / (dblTd ^ 2)) * ((a * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I16 = New System.Drawing.Point(x2, y2)
            Dim curvePoints3 As System.Drawing.Point() = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            g.DrawCurve(pp, curvePoints3)
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)


        'Draw 6th line from (Tacc+Tx+Td, Vmax-VSvdec) to (Tacc+Tx+Tdec-Td, Vmin+VSvdec)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec

        ' Segment 6 is the linear part of deceleration, from Tacc + Tx + Td to the point Td before
        ' the end.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        'Draw 7th line from (Tacc+Tx+Tdec-Td, Vmin+VSvdec) to (Tacc+Tx+Tdec, Vmin)
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin

        ' Segment 7 is the final S-curve that settles onto Vmin. The span Pend(0) − Pstart(0)
        ' equals Td.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvdec = 0 Or dblTd = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New System.Drawing.Point(x1, y1)
            ' The offsets are measured upward from the end pixel with the index reversed, so the
            ' last points approach Vmin with a flattening slope.
            I1 = New System.Drawing.Point(x1 + (x2 - x1) * a * 1, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I2 = New System.Drawing.Point(x1 + (x2 - x1) * a * 2, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I3 = New System.Drawing.Point(x1 + (x2 - x1) * a * 3, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I4 = New System.Drawing.Point(x1 + (x2 - x1) * a * 4, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I5 = New System.Drawing.Point(x1 + (x2 - x1) * a * 5, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I6 = New System.Drawing.Point(x1 + (x2 - x1) * a * 6, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I7 = New System.Drawing.Point(x1 + (x2 - x1) * a * 7, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I8 = New System.Drawing.Point(x1 + (x2 - x1) * a * 8, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I9 = New System.Drawing.Point(x1 + (x2 - x1) * a * 9, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I10 = New System.Drawing.Point(x1 + (x2 - x1) * a * 10, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I11 = New System.Drawing.Point(x1 + (x2 - x1) * a * 11, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I12 = New System.Drawing.Point(x1 + (x2 - x1) * a * 12, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I13 = New System.Drawing.Point(x1 + (x2 - x1) * a * 13, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I14 = New System.Drawing.Point(x1 + (x2 - x1) * a * 14, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I15 = New System.Drawing.Point(x1 + (x2 - x1) * a * 15, y2 - ((dblVSvdec / (dblTd ^ 2)) * ((a * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1)))
            I16 = New System.Drawing.Point(x2, y2)
            Dim curvePoints4 As System.Drawing.Point() = {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16}
            g.DrawCurve(pp, curvePoints4)
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

    End Sub
  

    ''' <summary>
    ''' Draws whenever the form is activated after a successful Load. Only the PCI-8102 card type is
    ''' handled here.
    ''' </summary>
    Private Sub SpeedProfile02_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType = "PCI-8102" Then
            ' The check reads the flag through DefInstance, not Me, so it relies on this form
            ' being the default instance.
            If SpeedProfile02.DefInstance.IsInitializing = True Then
                show_Speed_Profile()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set by Load after a successful profile query and cleared by Closed. Both Activated and
    ''' Timer1 read it before plotting.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the entry fields again, queries the card library for the real profile, and fills the
    ''' display boxes. Any conversion error jumps to Disp_Error, so the flag stays False and nothing
    ''' is plotted.
    ''' </summary>
    Private Sub SpeedProfile02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Disp_Error
        intAxisNo = intChoiceAxisNo
        ' Unlike Val in the field initialisers, CDbl raises an error on non-numeric text. That
        ' error is routed to Disp_Error.
        SdblVmax = CDbl(Operate02a.Maximum_Velocity.Text)
        SdblVmin = CDbl(Operate02a.Start_Velocity.Text)
        SdblVSvacc = CDbl(Operate02a.S_Acceleration.Text)
        SdblVSvdec = CDbl(Operate02a.S_Deceleration.Text)
        SdblTacc = CDbl(Operate02a.T_Acceleration.Text)
        SdblTdec = CDbl(Operate02a.T_Deceleration.Text)


        ' State 4 selects an absolute move to Position1 and state 3 selects a relative move by
        ' Distance. State 4 is tested first.
        If Operate02a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = CDbl(Operate02a.Position1.Text)
            strMode = "absolute"
            ' A value of 0 picks a T-curve profile. Otherwise an S-curve profile is fetched.
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                ' The T-curve routines take no S-curve arguments. The S-curve velocities and times
                ' are therefore zeroed here, and the plot becomes straight lines.
                intret = B_8102_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8102_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                If Not dblVSvacc = 0 Then
                    ' This Ta makes the parabola's end slope, 2·VSvacc/Ta, equal the slope of the
                    ' linear part. For example, Vmax = 1000, Vmin = 0, VSvacc = 100 and Tacc = 0.6
                    ' give Ta = 120/1200 = 0.1. The linear slope is then 800/0.4 = 2000, which
                    ' matches 200/0.1.
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 0
                End If
                If Not dblVSvdec = 0 Then
                    ' This is the same slope-matching rule applied to deceleration, using VSvdec
                    ' and Tdec.
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 0
                End If
            End If
        ElseIf Operate02a.DBoolean1.GetState(3) = 1 Then
            SdblDistance = CDbl(Operate02a.Distance.Text)
            strMode = "relative"
            If Operate02a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = B_8102_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = B_8102_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                If Not dblVSvacc = 0 Then
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    dblTa = 0
                End If
                If Not dblVSvdec = 0 Then
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 0
                End If
            End If
        Else
            ' When neither mode box is set, Load leaves without setting the flag, so the form
            ' stays empty.
            Exit Sub
        End If

        ' A nonzero code is shown as a bare number and the flag is not set, so nothing is plotted.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If

        txtMode.Text = strMode
        txtVmax.Text = CStr(dblVmax)
        txtVmin.Text = CStr(dblVmin)
        txtVSvacc.Text = CStr(dblVSvacc)
        txtVSvdec.Text = CStr(dblVSvdec)
        txtTacc.Text = CStr(dblTacc)
        txtTdec.Text = CStr(dblTdec)
        txtDistance.Text = CStr(SdblDistance)
        ' Setting this last ensures that drawing starts only after every value above has been
        ' stored.
        SpeedProfile02.DefInstance.IsInitializing = True
        Exit Sub

Disp_Error:
        ' Shows the description of the error that stopped Load.
        MsgBox(Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Provides a one-time drawing pass in case Activated fires before Load has set the flag.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo Err_Timer1_tick
        If ChoiceCardType = "PCI-8102" Then
            If SpeedProfile02.DefInstance.IsInitializing = True Then
                show_Speed_Profile()
                ' Disabled after the first successful plot, so later ticks never redraw.
                Timer1.Enabled = False
            End If
        End If
        Exit Sub

Err_Timer1_tick:
        ' The timer is stopped before the message box is shown, so the same error is not reported
        ' on every tick.
        Timer1.Enabled = False
        MsgBox(Err.Description)
        Exit Sub
    End Sub

End Class
