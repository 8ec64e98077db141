' Plans a single-axis move from the values typed on Operate58a and draws its velocity against time
' on this form. Load converts the requested speeds, times and distance, picks absolute or relative
' mode, asks a PCI_8158 profile routine for the planned values, works out how long each curved
' part lasts and, on success, sets IsInitializing on DefInstance. Activated and Timer1 then call
' show_Speed_Profile, which draws straight and curved segments in time order into a 710 by 500
' pixel area with its origin at (50, 520). MouseDown reuses the pixel scale stored in Pdiff to
' turn a click back into time and velocity, and Closed clears the flag and resets the caller's
' button text.
Partial Friend Class SpeedProfile58
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start of the segment being drawn, as (time, velocity); show_Speed_Profile copies each
    ''' segment's end into it so the pieces join end to end.
    ''' </summary>
    Dim Pstart(1) As Double
    ''' <summary>
    ''' End of the current segment, in the same (time, velocity) units.
    ''' </summary>
    Dim Pend(1) As Double
    ''' <summary>
    ''' Card and axis numbers are copied from the shared choices when the form is built, and Load
    ''' refreshes only the axis number; intret holds the status of the last PCI_8158 profile call,
    ''' and a nonzero status stops Load.
    ''' </summary>
    Dim intret As Integer, intCardNo As Integer = intChoiceCardNo, intAxisNo As Integer = intChoiceAxisNo

    ''' <summary>
    ''' These initializers read Operate58a when the form is constructed; Val gives 0 for text that
    ''' is not a number. Load reads them again.
    ''' </summary>
    Dim SdblVmax As Double = Val(Operate58a.Maximum_Velocity.Text), _
        SdblVmin As Double = Val(Operate58a.Start_Velocity.Text), _
        SdblVSvacc As Double = Val(Operate58a.S_Acceleration.Text), _
        SdblVSvdec As Double = Val(Operate58a.S_Deceleration.Text), _
        SdblTacc As Double = Val(Operate58a.T_Acceleration.Text), _
        SdblTdec As Double = Val(Operate58a.T_Deceleration.Text), _
        SdblDistance As Double
    ''' <summary>
    ''' Planned profile values, read after the PCI_8158 call in Load; show_Speed_Profile draws from
    ''' these rather than from the requested S-prefixed values, except that the vertical scale uses
    ''' SdblVmax.
    ''' </summary>
    Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec As Double
    ''' <summary>
    ''' Duration of the curved start and end of acceleration (dblTa) and of deceleration (dblTd);
    ''' Load sets both to 0 when no S values are used, so those curves shrink to single points.
    ''' </summary>
    Dim dblTa, dblTd As Double
    ''' <summary>
    ''' Time spent at dblVmax between acceleration and deceleration; a value of 0 gives a profile
    ''' with no flat top.
    ''' </summary>
    Dim dblTx As Double
    ''' <summary>
    ''' Text shown in txtMode, set to absolute or relative by whichever Load branch ran.
    ''' </summary>
    Dim strMode As String

    ''' <summary>
    ''' Drawing surface from CreateGraphics, kept so that the previous one can be disposed before
    ''' each redraw; what it draws lasts only until the form repaints that area.
    ''' </summary>
    Dim g As Graphics
    ''' <summary>
    ''' Red pen for the profile itself; show_Speed_Profile sets its width to 2.
    ''' </summary>
    Dim pp As New Pen(Color.Red)
    ''' <summary>
    ''' Green pen for the axes and for the guide lines at every segment boundary.
    ''' </summary>
    Dim pp2 As New Pen(Color.Green)
    ''' <summary>
    ''' Last clicked pixel position, stored by MouseDown.
    ''' </summary>
    Dim x, y As Single
    ''' <summary>
    ''' Pixel endpoints of the current segment, recomputed for each of the seven segments and
    ''' rounded to whole pixels on assignment.
    ''' </summary>
    Dim x1, y1, x2, y2 As Integer
    ''' <summary>
    ''' Pixels per time unit (index 0) and per velocity unit (index 1); show_Speed_Profile sets them
    ''' and MouseDown reads them, and both stay 0 until the first draw.
    ''' </summary>
    Dim Pdiff(1) As Double

    ''' <summary>
    ''' Shared default form returned by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As SpeedProfile58
    ''' <summary>
    ''' True only while DefInstance is constructing a form, so the constructor registers that new
    ''' form as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Set by Load once a profile has been planned; Activated and Timer1 draw only while it is
    ''' True, and Closed clears it.
    ''' </summary>
    Private m_IsInitializing As Boolean = False

    ''' <summary>
    ''' Registers this form as the default instance when none exists and either DefInstance is
    ''' creating it or this form's type declares the program entry point; any exception during the
    ''' entry-point check is swallowed, which leaves the default unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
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
    ''' Returns the shared form, creating a new one when there is none or the previous one was
    ''' disposed, for example after closing; the setter replaces it outright.
    ''' </summary>
    Public Shared Property DefInstance() As SpeedProfile58
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New SpeedProfile58()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As SpeedProfile58)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    ''' <summary>
    ''' On close, restores the caller's button text and clears the flag, so this instance will not
    ''' draw again until Load succeeds.
    ''' </summary>
    Private Sub SpeedProfile58_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Operate58a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub

    ''' <summary>
    ''' Turns the click back into profile units by undoing the drawing transform: time = (x - 50) /
    ''' Pdiff(0) and velocity = (520 - y) / Pdiff(1). With Pdiff(0) = 177.5, a click at x = 405
    ''' shows 2.
    ''' </summary>
    Private Sub SpeedProfile58_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        x = e.X
        txt_P_0.Text = CStr((x - 50) / Pdiff(0))
        y = e.Y
        txt_P_1.Text = CStr((520 - y) / Pdiff(1))

    End Sub
    Private Sub SpeedProfile58_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub
    ''' <summary>
    ''' Draws the profile as seven joined segments: a curved rise from dblVmin, straight
    ''' acceleration, a curved approach to dblVmax, a flat run for dblTx, a curved start of
    ''' deceleration, straight deceleration and a curved finish at dblVmin. Each segment starts
    ''' where the last one ended, maps (time, velocity) to pixels with x = 50 + t * Pdiff(0) and y =
    ''' 520 - v * Pdiff(1), and gets green guide lines through both of its endpoints.
    ''' </summary>
    Public Sub show_Speed_Profile()
        ' Seventeen points for one curved segment, taken at sixteenths of its width; the array
        ' passed to DrawCurve lists them from I0 to I16 in order.
        Dim I0, I16, I1, I2 As Point
        Dim I9, I10, I3, I4 As Point
        Dim I11, I12 As Point
        Dim I13, I14, I5, I6 As Point
        Dim I15, I7, I8 As Point
        Dim dblStep As Double
        ' Nothing is drawn until Load has planned a profile with a nonzero distance and a nonzero
        ' planned maximum speed.
        If SdblDistance = 0 Or dblVmax = 0 Then
            Exit Sub
        End If

        ' Releases the surface from the previous draw before taking a new one.
        If g IsNot Nothing Then g.Dispose()
        g = Me.CreateGraphics()
        ' Time axis along y = 520 and velocity axis along x = 50, each drawn 10 pixels past the
        ' origin.
        g.DrawLine(pp2, 40, 520, 760, 520)
        g.DrawLine(pp2, 50, 530, 50, 20)
        ' Sets the caption of DefInstance; Str puts a leading space before non-negative numbers,
        ' which adds a gap after each equals sign.
        DefInstance.Text = "PCI-8158 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)

        ' Sixteen equal steps give the 17 points of each curved segment.
        dblStep = 1 / 16.0
        pp.Color = Color.Red
        pp.Width = 2

        ' Picks the time span shown on the 710-pixel axis: totals up to 4, 8 or 16 snap to that
        ' span, and larger totals fit exactly. For example, a total of 3 gives 710 / 4 = 177.5
        ' pixels per unit, and a total of 10 gives 710 / 16 = 44.375.
        If dblTacc + dblTx + dblTdec <= 4 Then
            Pdiff(0) = 710 / 4
            MaxX.Text = "4"
        ElseIf (dblTacc + dblTx + dblTdec > 4) And (dblTacc + dblTx + dblTdec <= 8) Then
            Pdiff(0) = 710 / 8
            MaxX.Text = "8"
        ElseIf (dblTacc + dblTx + dblTdec > 8) And (dblTacc + dblTx + dblTdec <= 16) Then
            Pdiff(0) = 710 / 16
            MaxX.Text = "16"
        Else

            ' Longer moves fill the axis exactly; CInt rounds halves to even, so a total of 20.5
            ' is labelled 20.
            Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
            MaxX.Text = CStr(CInt(dblTacc + dblTx + dblTdec))
        End If

        ' The requested maximum velocity maps to 500 pixels, the top of the plot at y = 20; with
        ' SdblVmax = 1000 each unit is 0.5 pixel, so velocity 400 lands at y = 320.
        Pdiff(1) = 500 / SdblVmax
        MaxY.Text = SdblVmax
        '========== Start and Init Velocity
        Pstart(0) = 0
        ' The first segment runs from (0, dblVmin) to (dblTa, dblVmin + dblVSvacc).
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' With no S part the segment is drawn straight; when dblTa is also 0 its two ends coincide
        ' and only the guide lines show.
        If dblVSvacc = 0 Or dblTa = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New Point(x1, y1)
            ' Points follow the parabola v = dblVmin + dblVSvacc * (t / dblTa)^2, because Pend(0)
            ' - Pstart(0) equals dblTa here. With dblTa = 0.1, dblVSvacc = 250 and Pdiff(1) = 0.5,
            ' the midpoint (k = 8) rises 250 * 0.25 = 62.5 units, which is 31.25 pixels above y1;
            ' the Point constructor rounds this to whole pixels.
            I1 = New Point(x1 + (x2 - x1) * dblStep * 1, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * dblStep * 2, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * dblStep * 3, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * dblStep * 4, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * dblStep * 5, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * dblStep * 6, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * dblStep * 7, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * dblStep * 8, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I9 = New Point(x1 + (x2 - x1) * dblStep * 9, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * dblStep * 10, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * dblStep * 11, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * dblStep * 12, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * dblStep * 13, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * dblStep * 14, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * dblStep * 15, y1 - (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I16 = New Point(x2, y2)
            ' DrawCurve fits a cardinal spline through the points, so the 16 chords appear as one
            ' smooth curve.
            g.DrawCurve(pp, New Point() {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16})
        End If
        ' Vertical and horizontal guide lines through both ends of the segment, spanning the whole
        ' plot.
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)
        '========== Accelation
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc - dblTa
        Pend(1) = dblVmax - dblVSvacc
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        '========== Start and Init Velocity
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvacc = 0 Or dblTa = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New Point(x1, y1)
            ' Mirror of the first curve: the offset below y2 uses step 16 - k, so point k sits
            ' dblVSvacc * ((16 - k) / 16)^2 under dblVmax and the curve flattens as it reaches top
            ' speed.
            I1 = New Point(x1 + (x2 - x1) * dblStep * 1, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * dblStep * 2, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * dblStep * 3, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * dblStep * 4, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * dblStep * 5, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * dblStep * 6, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * dblStep * 7, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * dblStep * 8, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I9 = New Point(x1 + (x2 - x1) * dblStep * 9, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * dblStep * 10, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * dblStep * 11, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * dblStep * 12, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * dblStep * 13, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * dblStep * 14, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * dblStep * 15, y2 + (dblVSvacc / (dblTa ^ 2)) * ((dblStep * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I16 = New Point(x2, y2)
            g.DrawCurve(pp, New Point() {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16})
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)
        ' Flat run at dblVmax from dblTacc to dblTacc + dblTx; when dblTx is 0 this segment has no
        ' length.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx
        Pend(1) = dblVmax
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        '========== End and Accelation
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        If dblVSvdec = 0 Or dblTd = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New Point(x1, y1)
            ' Adding to y moves the point down the screen: velocity falls by dblVSvdec * (k /
            ' 16)^2, starting level with the flat run.
            I1 = New Point(x1 + (x2 - x1) * dblStep * 1, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * dblStep * 2, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * dblStep * 3, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * dblStep * 4, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * dblStep * 5, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * dblStep * 6, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * dblStep * 7, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * dblStep * 8, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I9 = New Point(x1 + (x2 - x1) * dblStep * 9, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * dblStep * 10, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * dblStep * 11, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * dblStep * 12, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * dblStep * 13, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * dblStep * 14, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * dblStep * 15, y1 + (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I16 = New Point(x2, y2)
            g.DrawCurve(pp, New Point() {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16})
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)
        '========== Deceleration
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec - dblTd
        Pend(1) = dblVmin + dblVSvdec
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        g.DrawLine(pp, x1, y1, x2, y2)
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)

        '========== End and Init Velocity
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)

        If dblVSvdec = 0 Or dblTd = 0 Then
            g.DrawLine(pp, x1, y1, x2, y2)
        Else
            I0 = New Point(x1, y1)
            ' Mirrored like the approach curve: point k lies dblVSvdec * ((16 - k) / 16)^2 above
            ' dblVmin, so the profile levels out at the end speed.
            I1 = New Point(x1 + (x2 - x1) * dblStep * 1, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 15 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I2 = New Point(x1 + (x2 - x1) * dblStep * 2, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 14 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I3 = New Point(x1 + (x2 - x1) * dblStep * 3, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 13 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I4 = New Point(x1 + (x2 - x1) * dblStep * 4, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 12 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I5 = New Point(x1 + (x2 - x1) * dblStep * 5, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 11 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I6 = New Point(x1 + (x2 - x1) * dblStep * 6, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 10 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I7 = New Point(x1 + (x2 - x1) * dblStep * 7, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 9 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I8 = New Point(x1 + (x2 - x1) * dblStep * 8, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 8 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I9 = New Point(x1 + (x2 - x1) * dblStep * 9, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 7 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I10 = New Point(x1 + (x2 - x1) * dblStep * 10, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 6 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I11 = New Point(x1 + (x2 - x1) * dblStep * 11, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 5 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I12 = New Point(x1 + (x2 - x1) * dblStep * 12, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 4 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I13 = New Point(x1 + (x2 - x1) * dblStep * 13, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 3 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I14 = New Point(x1 + (x2 - x1) * dblStep * 14, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 2 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I15 = New Point(x1 + (x2 - x1) * dblStep * 15, y2 - (dblVSvdec / (dblTd ^ 2)) * ((dblStep * 1 * (Pend(0) - Pstart(0))) ^ 2) * Pdiff(1))
            I16 = New Point(x2, y2)
            g.DrawCurve(pp, New Point() {I0, I1, I2, I3, I4, I5, I6, I7, I8, I9, I10, I11, I12, I13, I14, I15, I16})
        End If
        g.DrawLine(pp2, x1, 530, x1, 20)
        g.DrawLine(pp2, 40, y1, 760, y1)
        g.DrawLine(pp2, x2, 530, x2, 20)
        g.DrawLine(pp2, 40, y2, 760, y2)
    End Sub

    ''' <summary>
    ''' Redraws on each activation once Load has stored a profile, and only when the PCI-8158 card
    ''' is the chosen card type.
    ''' </summary>
    Private Sub SpeedProfile58_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType = "PCI-8158" Then
            If DefInstance.IsInitializing Then
                Call show_Speed_Profile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the requested values, plans the move and fills the text boxes; CDbl raises on
    ''' non-numeric text, which jumps to Disp_Error and leaves the drawing flag unset.
    ''' </summary>
    Private Sub SpeedProfile58_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Disp_Error

        intAxisNo = intChoiceAxisNo
        SdblVmax = CDbl(Operate58a.Maximum_Velocity.Text)
        SdblVmin = CDbl(Operate58a.Start_Velocity.Text)
        SdblVSvacc = CDbl(Operate58a.S_Acceleration.Text)
        SdblVSvdec = CDbl(Operate58a.S_Deceleration.Text)
        SdblTacc = CDbl(Operate58a.T_Acceleration.Text)
        SdblTdec = CDbl(Operate58a.T_Deceleration.Text)
        ' The mode comes from Operate58a.DBoolean1: state 4 selects an absolute target from
        ' Position1 and state 3 a relative distance; with neither set, Load leaves without
        ' planning.
        If Operate58a.DBoolean1.GetState(4) = 1 Then 'absolute
            SdblDistance = CDbl(Operate58a.Position1.Text)
            strMode = "absolute"

            ' A zero entry in Single_axis_move_profile selects the call without S values; both S
            ' values and dblTa and dblTd are then forced to 0, so show_Speed_Profile draws only
            ' straight lines.
            If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8158.B_8158_get_ta_move_profile(intAxisNo, _
                                       SdblDistance, _
                                       SdblVmin, _
                                       SdblVmax, _
                                       SdblTacc, _
                                       SdblTdec, _
                                       dblVmin, _
                                       dblVmax, _
                                       dblTacc, _
                                       dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = PCI_8158.B_8158_get_sa_move_profile(intAxisNo, _
                                       SdblDistance, _
                                       SdblVmin, _
                                       SdblVmax, _
                                       SdblTacc, _
                                       SdblTdec, _
                                       SdblVSvacc, SdblVSvdec, dblVmin, _
                                       dblVmax, _
                                       dblTacc, _
                                       dblTdec, _
                                       dblVSvacc, _
                                       dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblTa = 0
                Else
                    ' Length of each curved part, chosen so that the parabola's end slope 2 *
                    ' dblVSvacc / dblTa equals the slope of the straight part. For example,
                    ' dblVmin 0, dblVmax 1000, dblVSvacc 250 and dblTacc 0.3 give 2 * 250 * 0.3 /
                    ' 1500 = 0.1, and both slopes are then 5000.
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                If dblVSvdec = 0 Then
                    dblTd = 0
                Else
                    ' Same rule for deceleration: dblTdec 0.4 and dblVSvdec 200, with the speeds
                    ' above, give 160 / 1400, about 0.114.
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        ElseIf Operate58a.DBoolean1.GetState(3) = 1 Then 'relative
            SdblDistance = CDbl(Operate58a.Distance.Text)
            strMode = "relative"
            ' Relative mode splits and zeroes values the same way as the absolute branch.
            If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8158.B_8158_get_tr_move_profile(intAxisNo, _
                                       SdblDistance, _
                                       SdblVmin, _
                                       SdblVmax, _
                                       SdblTacc, _
                                       SdblTdec, _
                                       dblVmin, _
                                       dblVmax, _
                                       dblTacc, _
                                       dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = PCI_8158.B_8158_get_sr_move_profile(intAxisNo, _
                                       SdblDistance, _
                                       SdblVmin, _
                                       SdblVmax, _
                                       SdblTacc, _
                                       SdblTdec, _
                                       SdblVSvacc, SdblVSvdec, dblVmin, _
                                       dblVmax, _
                                       dblTacc, _
                                       dblTdec, _
                                       dblVSvacc, _
                                       dblVSvdec, dblTx)

                If dblVSvacc = 0 Then
                    dblTa = 0
                Else
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If

                If dblVSvdec = 0 Then
                    dblTd = 0
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        Else
            Exit Sub
        End If
        ' A nonzero status is shown as a bare number, and the flag stays unset, so nothing is
        ' drawn.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        ' Shows the planned values; the distance box shows the requested distance, which the calls
        ' take as input.
        txtMode.Text = strMode
        txtVmax.Text = CStr(dblVmax)
        txtVmin.Text = CStr(dblVmin)
        txtVSvacc.Text = CStr(dblVSvacc)
        txtVSvdec.Text = CStr(dblVSvdec)
        txtTacc.Text = CStr(dblTacc)
        txtTdec.Text = CStr(dblTdec)
        txtDistance.Text = CStr(SdblDistance)

        ' Marks a profile as ready on DefInstance, which Activated and Timer1 check before
        ' drawing.
        DefInstance.IsInitializing = True
        Exit Sub
Disp_Error:
        ' Shows the description of the error that stopped Load.
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Draws only when the PCI-8158 card is the chosen card type; the timer keeps ticking until
    ''' Load has set the flag.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo Disp_Error
        If ChoiceCardType = "PCI-8158" Then
            If DefInstance.IsInitializing Then
                ' Draws once after Load has stored a profile, then stops. If drawing raises, the
                ' timer stops and the error is shown.
                Call show_Speed_Profile()
                Timer1.Enabled = False
            End If
        End If
        Exit Sub
Disp_Error:
        Timer1.Enabled = False
        MsgBox(Err.Description)
    End Sub

End Class
