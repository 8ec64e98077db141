' Shows the planned speed profile of one axis move as a plot of velocity over time. On Load, or
' when Button1 is clicked, the form reads the requested velocities, S-curve amounts and times, and
' asks PCI_8174 for the planned profile in absolute or relative mode. It writes the results into
' text boxes and calls show_Speed_Profile. That method picks the time-axis range once per
' recompute, fills dataval with up to seven joined segments of alternating time and velocity
' values, and passes a trimmed copy to AxDXYGraph1.PlotXY. The four scroll bars narrow the visible
' axis window and replot from the same stored results, but only once the IsInitializing flag read
' through DefInstance has been set True at the end of a successful Load.
Imports System.Drawing.Drawing2D
Imports AxDBGRAPHLib
Imports DBGRAPHLib

Partial Friend Class SpeedProfile74b
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Return code of the last profile query. Any nonzero value is shown in a message box and stops
    ''' the update before the text boxes and the plot change.
    ''' </summary>
    Dim intret As Integer
    ''' <summary>
    ''' Card and axis numbers are copied from intChoiceCardNo and intChoiceAxisNo when the form
    ''' object is created. Load and Button1 refresh only the axis number, so the card number in the
    ''' title keeps its value from construction.
    ''' </summary>
    Dim intCardNo As Integer = intChoiceCardNo
    Dim intAxisNo As Integer = intChoiceAxisNo
    ''' <summary>
    ''' Requested inputs, read from the Operate74a text boxes on Load and from the W-prefixed boxes
    ''' on Button1, then passed into the profile query. SdblVmax also sets the top of the velocity
    ''' axis and the vertical pixel scale in show_Speed_Profile.
    ''' </summary>
    Dim SdblVmax, SdblVmin, SdblVSvacc, SdblVSvdec, SdblTacc, SdblTdec, SdblDistance As Double
    ''' <summary>
    ''' Planned results read back after the profile query. dblTa and dblTd are not passed to it:
    ''' they are derived here as the length of each curved part of acceleration and deceleration.
    ''' Both are 0 in the T-curve path, which makes show_Speed_Profile store straight pieces instead
    ''' of curves.
    ''' </summary>
    Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec, dblTa, dblTd, dblTx As Double
    ''' <summary>
    ''' Shown in txtMode as absolute or relative, depending on which DBoolean1 state selected the
    ''' move.
    ''' </summary>
    Dim strMode As String
    ''' <summary>
    ''' Full time-axis top chosen by the range ladder in show_Speed_Profile; both X scroll bars take
    ''' fractions of it.
    ''' </summary>
    Dim XAxis_Maximum As Double
    Dim XAxis_Minimum As Double = 0
    ''' <summary>
    ''' Full velocity-axis range, set to 0 and SdblVmax on each rescale; ScrollYMin adds its offset
    ''' to YAxis_Minimum.
    ''' </summary>
    Dim YAxis_Maximum As Double
    Dim YAxis_Minimum As Double
    ''' <summary>
    ''' Current zoom window from the scroll bars. Each Min handler rebuilds the max from its partner
    ''' bar, and each Max handler compares against the last applied min, so a new bound is applied
    ''' only while min stays below max.
    ''' </summary>
    Dim XAxis_Maxtemp As Double
    Dim XAxis_Mintemp As Double
    Dim YAxis_Maxtemp As Double
    Dim YAxis_Mintemp As Double
    ''' <summary>
    ''' pp is set to red with width 2 at the start of every draw.
    ''' </summary>
    Dim pp As New Pen(Color.Red)
    Dim pp2 As New Pen(Color.Green)
    Dim x, y As Single
    ''' <summary>
    ''' Screen coordinates of the current segment's start and end. Assigning Double expressions to
    ''' these Integer fields rounds to the nearest whole pixel, with halves going to the even
    ''' neighbour.
    ''' </summary>
    Dim x1, y1, x2, y2 As Integer
    ''' <summary>
    ''' Pixels per unit on each axis: Pdiff(0) per second of time, set by the range ladder, and
    ''' Pdiff(1) per unit of velocity, set to 500 / SdblVmax on every draw.
    ''' </summary>
    Dim Pdiff(1) As Double
    ''' <summary>
    ''' 0 means the next show_Speed_Profile call rescales both axes. It becomes 1 after that, so
    ''' redraws from the scroll bars keep the current range; Load and Button1 put it back to 0.
    ''' </summary>
    Dim Autocount As Integer = 0
    ''' <summary>
    ''' Scratch buffer of alternating time and velocity values, refilled from index 0 by each draw.
    ''' At most 148 values are written (four curves of 34 and three lines of 4), far below its 65536
    ''' slots.
    ''' </summary>
    Dim dataval(65535) As Double
    ''' <summary>
    ''' Trimmed copy of dataval that is handed to PlotXY; it is re-dimensioned to exactly datavalnum
    ''' entries on each draw.
    ''' </summary>
    Dim dataval2(65535) As Double
    ''' <summary>
    ''' Count of values written into dataval so far. It stays even, since every point adds one time
    ''' and one velocity.
    ''' </summary>
    Dim datavalnum As Integer
    ''' <summary>
    ''' Scale applied to the stored values. Both entries are set to 1 before filling, so dataval
    ''' holds raw seconds and velocities while only the screen points use Pdiff.
    ''' </summary>
    Dim Pdiffval(1) As Double


    Private Sub SpeedProfile74b_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Only a form whose flag is True goes on; the flag is set True at the end of a successful
        ' Load.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Restores the caption of the button on Operate74a and clears this instance's flag.
        Operate74a.CMD_Speed_Profile.Text = "Show Speed_Profile"
        m_IsInitializing = False
    End Sub

    Private Sub SpeedProfile74b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    End Sub

    Private Sub SpeedProfile74b_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    End Sub

    ''' <summary>
    ''' Builds the plotted profile from the planned results in seven segments: a rising curve from
    ''' (0, dblVmin) to (dblTa, dblVmin + dblVSvacc), a line up to (dblTacc - dblTa, dblVmax -
    ''' dblVSvacc), a curve flattening into (dblTacc, dblVmax), the constant part up to dblTacc +
    ''' dblTx, and the mirror of the first three down to (dblTacc + dblTx + dblTdec, dblVmin). Each
    ''' segment starts at the previous Pend, so the pieces join end to end.
    ''' </summary>
    Sub show_Speed_Profile()
        ' The count is reset first, so the buffer is refilled from the front on each call, whether
        ' or not anything ends up plotted.
        datavalnum = 0
        ' Nothing is plotted when the requested distance or the planned maximum velocity is 0, and
        ' the graph keeps whatever it showed before.
        If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub
        Dim i As Integer = 0
        ' Each curve is sampled at sixteenths of its duration, giving 17 points for k = 0 to 16.
        Dim dblStep As Double = 0.0625
        pp.Color = Color.Red
        pp.Width = 2
        ' Str puts a leading space in front of non-negative numbers, which is why the numbers in
        ' the title are padded.
        DefInstance.Text = "PCI-8174 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)
        ' The axes are rescaled only on the first draw after Load or Button1. Scroll redraws skip
        ' this block, so the zoom set by the bars stays in place.
        If Autocount = 0 Then
            Autocount += 1
            AxDXYGraph1.XAxis.Minimum = 0
            ' Ladder for the time-axis top. The total move time dblTacc + dblTx + dblTdec is
            ' rounded up to the next step: steps of 0.001 up to 0.01, of 0.01 up to 0.1, of 0.1 up
            ' to 1 and of 1 up to 10, then 20 and 40. Upper bounds are inclusive, so a total of
            ' exactly 0.002 gives 0.002 and a total of 0.0035 gives 0.004.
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
                ' Every branch for totals above 0.9 up to 10 sets 710 / 10 = 71 pixels per second.
                ' A time of 0.5 s then maps to x = 50 + 35.5, stored as 86.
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
                ' For totals above 10 up to 20 the scale is 710 / 20 = 35.5 pixels per second; the
                ' next branch, above 20 up to 40, uses 710 / 40 = 17.75.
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
                ' Only totals above 40 reach this branch. The range is the total rounded up to a
                ' whole second, so 55.3 gives 56, while Pdiff(0) divides 710 by the unrounded
                ' total: 710 / 55.3 ≈ 12.84.
                Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
                MaxX.Text = CStr(Math.Ceiling(dblTacc + dblTx + dblTdec))
                AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
                XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
            End If
            ' The velocity axis spans 0 to the requested maximum, not to the planned dblVmax.
            AxDXYGraph1.YAxis.Maximum = SdblVmax
            AxDXYGraph1.YAxis.Minimum = 0
            YAxis_Maximum = SdblVmax
            YAxis_Minimum = 0
        End If
        ' Recomputed on every call. 500 pixels cover the requested maximum: with SdblVmax = 10000
        ' the scale is 0.05 pixels per unit, so a velocity of 5000 sits at y = 520 - 250 = 270.
        Pdiff(1) = 500 / SdblVmax
        ' The MaxY label is refreshed on every draw, including the scroll redraws that skip the
        ' rescale block.
        MaxY.Text = CStr(SdblVmax)
        ' Both data scales are 1, so the time and velocity values stored below are not changed by
        ' the multiplications.
        Pdiffval(0) = 1
        Pdiffval(1) = 1
        ' Pstart and Pend hold a (time, velocity) pair each and are reused for every segment. The
        ' first segment runs from (0, dblVmin) to (dblTa, dblVmin + dblVSvacc).
        Pstart(0) = 0
        Pstart(1) = dblVmin
        Pend(0) = dblTa
        Pend(1) = dblVmin + dblVSvacc
        ' Screen mapping used by every segment: x = 50 + t * Pdiff(0) and y = 520 - v * Pdiff(1),
        ' so velocity grows upward from a baseline at y = 520.
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' With no curved part the segment is stored as just its two end points and the sampling
        ' below is skipped. In the T-curve path both values are 0, and the two points coincide at
        ' (0, dblVmin).
        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            ' Two points, four values.
            datavalnum += 4
            GoTo showprofile2
        End If

        ' Screen points of the rising curve. x steps evenly, and the rise above y1 is dblVSvacc *
        ' (k/16)^2 velocity units, because Pend(0) - Pstart(0) equals dblTa and cancels the dblTa
        ' ^ 2 divisor.
        Dim I0 As New Point(x1, y1)
        ' With x1 = 50 and x2 = 90, I1 lands at x = 50 + 40 * 0.0625 = 52.5, which CInt turns into
        ' 52 because halves go to the even integer.
        Dim I1 As New Point(CInt(x1 + (x2 - x1) * dblStep * 1), CInt(y1 - dblVSvacc / (dblTa ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I2 As New Point(CInt(x1 + (x2 - x1) * dblStep * 2), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I3 As New Point(CInt(x1 + (x2 - x1) * dblStep * 3), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I4 As New Point(CInt(x1 + (x2 - x1) * dblStep * 4), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I5 As New Point(CInt(x1 + (x2 - x1) * dblStep * 5), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I6 As New Point(CInt(x1 + (x2 - x1) * dblStep * 6), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I7 As New Point(CInt(x1 + (x2 - x1) * dblStep * 7), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I8 As New Point(CInt(x1 + (x2 - x1) * dblStep * 8), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I9 As New Point(CInt(x1 + (x2 - x1) * dblStep * 9), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I10 As New Point(CInt(x1 + (x2 - x1) * dblStep * 10), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I11 As New Point(CInt(x1 + (x2 - x1) * dblStep * 11), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I12 As New Point(CInt(x1 + (x2 - x1) * dblStep * 12), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I13 As New Point(CInt(x1 + (x2 - x1) * dblStep * 13), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I14 As New Point(CInt(x1 + (x2 - x1) * dblStep * 14), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I15 As New Point(CInt(x1 + (x2 - x1) * dblStep * 15), CInt(y1 - dblVSvacc / dblTa ^ 2 * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        Dim I16 As New Point(x2, y2)
        ' Holds the 17 screen points in order from start to end.
        Dim linearray(16) As Point
        linearray(0) = I0
        linearray(1) = I1
        linearray(2) = I2
        linearray(3) = I3
        linearray(4) = I4
        linearray(5) = I5
        linearray(6) = I6
        linearray(7) = I7
        linearray(8) = I8
        linearray(9) = I9
        linearray(10) = I10
        linearray(11) = I11
        linearray(12) = I12
        linearray(13) = I13
        linearray(14) = I14
        linearray(15) = I15
        linearray(16) = I16
        ' Data values for the same curve: time k/16 * dblTa and velocity dblVmin + dblVSvacc *
        ' (k/16)^2. With dblVmin = 1000 and dblVSvacc = 2000, k = 8 gives 1000 + 2000 * 0.25 =
        ' 1500, and k = 16 would reach 3000, the Pend velocity.
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)

        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
        dataval(datavalnum + 3) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
        ' The last point is written straight from Pend, so the curve ends exactly where the next
        ' segment begins.
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
        ' 17 points of 2 values each gives 34.
        datavalnum += 34
' Straight part of acceleration, from the end of the first curve to (dblTacc - dblTa, dblVmax -
' dblVSvacc). When dblVSvacc = (dblVmax - dblVmin) / 2 and dblTa = dblTacc / 2, both ends coincide
' and this line has zero length.
showprofile2:
        ' Each segment starts where the previous one ended.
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
        ' The third segment ends at (dblTacc, dblVmax), the top of acceleration.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc
        Pend(1) = dblVmax
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' In the T-curve path this pair is (dblTacc, dblVmax) twice, a piece of zero length.
        If dblVSvacc = 0 Or dblTa = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
            GoTo showprofile3
        End If

        ' Mirror of the rising curve: point k sits dblVSvacc * ((16 - k)/16)^2 below the end
        ' velocity, so the slope shrinks to zero at dblVmax. On screen that offset is added to y2,
        ' because larger y is lower on the form.
        I0 = New Point(x1, y1)
        I1 = New Point(CInt(x1 + (x2 - x1) * dblStep * 1), CInt(y2 + dblVSvacc / (dblTa ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I2 = New Point(CInt(x1 + (x2 - x1) * dblStep * 2), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I3 = New Point(CInt(x1 + (x2 - x1) * dblStep * 3), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I4 = New Point(CInt(x1 + (x2 - x1) * dblStep * 4), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I5 = New Point(CInt(x1 + (x2 - x1) * dblStep * 5), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I6 = New Point(CInt(x1 + (x2 - x1) * dblStep * 6), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I7 = New Point(CInt(x1 + (x2 - x1) * dblStep * 7), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I8 = New Point(CInt(x1 + (x2 - x1) * dblStep * 8), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I9 = New Point(CInt(x1 + (x2 - x1) * dblStep * 9), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I10 = New Point(CInt(x1 + (x2 - x1) * dblStep * 10), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I11 = New Point(CInt(x1 + (x2 - x1) * dblStep * 11), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I12 = New Point(CInt(x1 + (x2 - x1) * dblStep * 12), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I13 = New Point(CInt(x1 + (x2 - x1) * dblStep * 13), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I14 = New Point(CInt(x1 + (x2 - x1) * dblStep * 14), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I15 = New Point(CInt(x1 + (x2 - x1) * dblStep * 15), CInt(y2 + dblVSvacc / dblTa ^ 2 * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I16 = New Point(x2, y2)
        ' ReDim gives a fresh 17-point array for this curve.
        ReDim linearray(16)
        linearray(0) = I0
        linearray(1) = I1
        linearray(2) = I2
        linearray(3) = I3
        linearray(4) = I4
        linearray(5) = I5
        linearray(6) = I6
        linearray(7) = I7
        linearray(8) = I8
        linearray(9) = I9
        linearray(10) = I10
        linearray(11) = I11
        linearray(12) = I12
        linearray(13) = I13
        linearray(14) = I14
        linearray(15) = I15
        linearray(16) = I16
        ' Data form of the same curve: velocity dblVmax - dblVSvacc * ((16 - k)/16)^2. With
        ' dblVmax = 10000 and dblVSvacc = 2000, k = 8 gives 9500 and k = 15 gives 10000 - 2000 /
        ' 256 ≈ 9992.
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)

        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pend(1) - dblVSvacc / (dblTa ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
        datavalnum += 34
' Constant-velocity part: dblVmax is held for dblTx seconds. A dblTx of 0 stores two identical
' points.
showprofile3:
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
' First deceleration curve, from (dblTacc + dblTx, dblVmax) down to dblVmax - dblVSvdec after
' dblTd seconds.
showprofile4:
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTd
        Pend(1) = dblVmax - dblVSvdec
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' As on the acceleration side, a zero dblVSvdec or dblTd stores only the two end points;
        ' both are 0 in the T-curve path, giving (dblTacc + dblTx, dblVmax) twice.
        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
            GoTo showprofile5
        End If

        ' Falling curve that starts flat: point k lies dblVSvdec * (k/16)^2 below dblVmax. On
        ' screen the offset is added to y1, since larger y is lower.
        I0 = New Point(x1, y1)
        I1 = New Point(CInt(x1 + (x2 - x1) * dblStep * 1), CInt(y1 + dblVSvdec / (dblTd ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I2 = New Point(CInt(x1 + (x2 - x1) * dblStep * 2), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I3 = New Point(CInt(x1 + (x2 - x1) * dblStep * 3), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I4 = New Point(CInt(x1 + (x2 - x1) * dblStep * 4), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I5 = New Point(CInt(x1 + (x2 - x1) * dblStep * 5), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I6 = New Point(CInt(x1 + (x2 - x1) * dblStep * 6), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I7 = New Point(CInt(x1 + (x2 - x1) * dblStep * 7), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I8 = New Point(CInt(x1 + (x2 - x1) * dblStep * 8), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I9 = New Point(CInt(x1 + (x2 - x1) * dblStep * 9), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I10 = New Point(CInt(x1 + (x2 - x1) * dblStep * 10), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I11 = New Point(CInt(x1 + (x2 - x1) * dblStep * 11), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I12 = New Point(CInt(x1 + (x2 - x1) * dblStep * 12), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I13 = New Point(CInt(x1 + (x2 - x1) * dblStep * 13), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I14 = New Point(CInt(x1 + (x2 - x1) * dblStep * 14), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I15 = New Point(CInt(x1 + (x2 - x1) * dblStep * 15), CInt(y1 + dblVSvdec / dblTd ^ 2 * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I16 = New Point(x2, y2)
        ReDim linearray(16)
        linearray(0) = I0
        linearray(1) = I1
        linearray(2) = I2
        linearray(3) = I3
        linearray(4) = I4
        linearray(5) = I5
        linearray(6) = I6
        linearray(7) = I7
        linearray(8) = I8
        linearray(9) = I9
        linearray(10) = I10
        linearray(11) = I11
        linearray(12) = I12
        linearray(13) = I13
        linearray(14) = I14
        linearray(15) = I15
        linearray(16) = I16
        ' With dblVmax = 10000 and dblVSvdec = 2000, k = 4 gives 10000 - 2000 / 16 = 9875.
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)

        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
        dataval(datavalnum + 3) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
        datavalnum += 34
' Straight part of deceleration, ending at (dblTacc + dblTx + dblTdec - dblTd, dblVmin +
' dblVSvdec).
showprofile5:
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
        ' The last segment ends at the total move time, with velocity back at dblVmin.
        Pstart(0) = Pend(0)
        Pstart(1) = Pend(1)
        Pend(0) = dblTacc + dblTx + dblTdec
        Pend(1) = dblVmin
        x1 = 50 + Pstart(0) * Pdiff(0)
        y1 = 520 - Pstart(1) * Pdiff(1)
        x2 = 50 + Pend(0) * Pdiff(0)
        y2 = 520 - Pend(1) * Pdiff(1)
        ' In the T-curve path this pair is (dblTacc + dblTx + dblTdec, dblVmin) twice.
        If dblVSvdec = 0 Or dblTd = 0 Then
            dataval(datavalnum) = Pstart(0) * Pdiffval(0)
            dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
            dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
            dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
            datavalnum += 4
            GoTo showprofile6
        End If

        ' Closing curve: point k lies dblVSvdec * ((16 - k)/16)^2 above dblVmin, so it flattens
        ' out at the end. On screen that offset is subtracted from y2.
        I0 = New Point(x1, y1)
        I1 = New Point(CInt(x1 + (x2 - x1) * dblStep * 1), CInt(y2 - dblVSvdec / (dblTd ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I2 = New Point(CInt(x1 + (x2 - x1) * dblStep * 2), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I3 = New Point(CInt(x1 + (x2 - x1) * dblStep * 3), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I4 = New Point(CInt(x1 + (x2 - x1) * dblStep * 4), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I5 = New Point(CInt(x1 + (x2 - x1) * dblStep * 5), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I6 = New Point(CInt(x1 + (x2 - x1) * dblStep * 6), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I7 = New Point(CInt(x1 + (x2 - x1) * dblStep * 7), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I8 = New Point(CInt(x1 + (x2 - x1) * dblStep * 8), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I9 = New Point(CInt(x1 + (x2 - x1) * dblStep * 9), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I10 = New Point(CInt(x1 + (x2 - x1) * dblStep * 10), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I11 = New Point(CInt(x1 + (x2 - x1) * dblStep * 11), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I12 = New Point(CInt(x1 + (x2 - x1) * dblStep * 12), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I13 = New Point(CInt(x1 + (x2 - x1) * dblStep * 13), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I14 = New Point(CInt(x1 + (x2 - x1) * dblStep * 14), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I15 = New Point(CInt(x1 + (x2 - x1) * dblStep * 15), CInt(y2 - dblVSvdec / dblTd ^ 2 * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
        I16 = New Point(x2, y2)
        ReDim linearray(16)
        linearray(0) = I0
        linearray(1) = I1
        linearray(2) = I2
        linearray(3) = I3
        linearray(4) = I4
        linearray(5) = I5
        linearray(6) = I6
        linearray(7) = I7
        linearray(8) = I8
        linearray(9) = I9
        linearray(10) = I10
        linearray(11) = I11
        linearray(12) = I12
        linearray(13) = I13
        linearray(14) = I14
        linearray(15) = I15
        linearray(16) = I16
        ' With dblVmin = 1000 and dblVSvdec = 2000, k = 12 gives 1000 + 2000 / 16 = 1125.
        dataval(datavalnum) = Pstart(0) * Pdiffval(0)
        dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)

        dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 1) * Pdiffval(0)
        dataval(datavalnum + 3) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 15) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 2) * Pdiffval(0)
        dataval(datavalnum + 5) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 14) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 3) * Pdiffval(0)
        dataval(datavalnum + 7) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 13) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 4) * Pdiffval(0)
        dataval(datavalnum + 9) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 12) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 5) * Pdiffval(0)
        dataval(datavalnum + 11) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 11) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 6) * Pdiffval(0)
        dataval(datavalnum + 13) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 10) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 7) * Pdiffval(0)
        dataval(datavalnum + 15) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 9) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 8) * Pdiffval(0)
        dataval(datavalnum + 17) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 8) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 9) * Pdiffval(0)
        dataval(datavalnum + 19) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 7) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 10) * Pdiffval(0)
        dataval(datavalnum + 21) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 6) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 11) * Pdiffval(0)
        dataval(datavalnum + 23) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 5) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 12) * Pdiffval(0)
        dataval(datavalnum + 25) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 4) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 13) * Pdiffval(0)
        dataval(datavalnum + 27) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 3) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 14) * Pdiffval(0)
        dataval(datavalnum + 29) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 2) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)

        dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * dblStep * 15) * Pdiffval(0)
        dataval(datavalnum + 31) = Pend(1) + dblVSvdec / (dblTd ^ 2) * ((dblStep * 1) * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
        dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
        dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
        datavalnum += 34
' Every path that passed the check at the top ends here with at least 28 values (seven segments of
' at least 4), so datavalnum - 1 is a valid upper bound.
showprofile6:
        ' ReDim without Preserve creates a new array of datavalnum entries, and the loop copies
        ' the filled part into it.
        ReDim dataval2(datavalnum - 1)
        For i = 0 To datavalnum - 1
            dataval2(i) = dataval(i)
        Next
        ' PlotXY receives only the values written by this draw, not the older tail of dataval.
        AxDXYGraph1.PlotXY(dataval2)
    End Sub


    Private Sub SpeedProfile74b_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If ChoiceCardType = "PCI-8174" AndAlso DefInstance.IsInitializing = False Then
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Reads the move settings from Operate74a, asks the driver for the planned profile, fills both
    ''' parameter columns and draws. Any error jumps to ErrHandler.
    ''' </summary>
    Private Sub SpeedProfile74b_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        ' The axis can change between openings, so it is read again from intChoiceAxisNo on each
        ' load.
        intAxisNo = intChoiceAxisNo
        ' Text is converted to Double implicitly, so empty or non-numeric text raises and goes to
        ' ErrHandler.
        SdblVmax = Operate74a.Maximum_Velocity.Text
        SdblVmin = Operate74a.Start_Velocity.Text
        SdblVSvacc = Operate74a.S_Acceleration.Text
        SdblVSvdec = Operate74a.S_Deceleration.Text
        SdblTacc = Operate74a.T_Acceleration.Text
        SdblTdec = Operate74a.T_Deceleration.Text
        ' Forces the next draw to pick fresh axis ranges.
        Autocount = 0
        ' DBoolean1 state 4 selects absolute mode with the target taken from Position1, and state
        ' 3 selects relative mode with Distance. State 4 is checked first, so it wins if both are
        ' 1.
        If Operate74a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Operate74a.Position1.Text
            strMode = "absolute"
            ' Single_axis_move_profile for the axis picks the curve type. 0 takes the T-curve
            ' query, which has no S inputs, so the S boxes are disabled and the S values are
            ' cleared to 0.
            If Operate74a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                ' The W-prefixed boxes get the requested values so that Button1 can resubmit them
                ' after editing.
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WTacc.Text = CStr(SdblTacc)
                WTdec.Text = CStr(SdblTdec)
                WDistance.Text = CStr(SdblDistance)
                dblVSvacc = 0
                dblVSvdec = 0
                ' The requested values go in first, and the d-prefixed fields after them are read
                ' back as the planned profile.
                intret = PCI_8174.B_8174_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                ' Zero curve lengths make every curve in show_Speed_Profile collapse to a straight
                ' piece, so the plot becomes a trapezoid.
                dblTa = 0
                dblTd = 0
            Else
                ' S-curve path: the S boxes are enabled and filled as well, since Button1
                ' resubmits them.
                WVSvacc.Enabled = True
                WVSvdec.Enabled = True
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WVSvacc.Text = CStr(SdblVSvacc)
                WVSvdec.Text = CStr(SdblVSvdec)
                WTacc.Text = CStr(SdblTacc)
                WTdec.Text = CStr(SdblTdec)
                WDistance.Text = CStr(SdblDistance)

                ' The S-curve query also fills dblVSvacc and dblVSvdec, which the curve-length
                ' rule below reads.
                intret = PCI_8174.B_8174_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                ' A returned S amount of 0 is replaced by half the velocity change. Then dblTa = 2
                ' * VSvacc * Tacc / (Vmax - Vmin + 2 * VSvacc); for Vmax = 10000, Vmin = 0, VSvacc
                ' = 5000 and Tacc = 0.1 this is 1000 / 20000 = 0.05, half of Tacc, so the straight
                ' middle part vanishes.
                If dblVSvacc = 0 Then
                    dblVSvacc = (dblVmax - dblVmin) / 2
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                Else
                    ' Example with a nonzero amount: VSvacc = 2000 with the same 10000, 0 and 0.1
                    ' gives 400 / 14000 ≈ 0.0286 s of curve at each end of acceleration, leaving
                    ' about 0.0429 s of straight line.
                    dblTa = 2 * dblVSvacc * dblTacc / (dblVmax - dblVmin + 2 * dblVSvacc)
                End If
                ' Deceleration follows the same rule, using dblVSvdec and dblTdec.
                If dblVSvdec = 0 Then
                    dblVSvdec = (dblVmax - dblVmin) / 2
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                Else
                    dblTd = 2 * dblVSvdec * dblTdec / (dblVmax - dblVmin + 2 * dblVSvdec)
                End If
            End If
        ElseIf Operate74a.DBoolean1.GetState(3) = 1 Then
            ' Relative mode mirrors the absolute branch, using Distance and the tr and sr queries.
            SdblDistance = Operate74a.Distance.Text
            strMode = "relative"
            If Operate74a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                WVSvacc.Enabled = False
                WVSvdec.Enabled = False
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WTacc.Text = CStr(SdblTacc)
                WTdec.Text = CStr(SdblTdec)
                WDistance.Text = CStr(SdblDistance)
                dblVSvacc = 0
                dblVSvdec = 0
                ' Same call shape as the absolute T-curve query.
                intret = PCI_8174.B_8174_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                WVSvacc.Enabled = True
                WVSvdec.Enabled = True
                WVmax.Text = CStr(SdblVmax)
                WVmin.Text = CStr(SdblVmin)
                WVSvacc.Text = CStr(SdblVSvacc)
                WVSvdec.Text = CStr(SdblVSvdec)
                WTacc.Text = CStr(SdblTacc)
                WTdec.Text = CStr(SdblTdec)
                WDistance.Text = CStr(SdblDistance)
                ' After the relative S-curve query, the same curve-length rule as in the absolute
                ' branch fills dblTa and dblTd.
                intret = PCI_8174.B_8174_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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
            ' With neither mode state set, the form returns before drawing and before the flag is
            ' set, so its buttons and scroll bars stay inactive.
            Exit Sub
        End If
        ' A nonzero return code is shown as a bare number. The flag stays False, so later clicks
        ' and scrolls are ignored.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode
        ' CInt rounds half to even and raises on values beyond the Integer range, which also lands
        ' in ErrHandler. Velocities are shown as whole PPS, cut to 10 characters.
        txtVmax.Text = Mid(CStr(CInt(dblVmax)), 1, 10)
        txtVmin.Text = Mid(CStr(CInt(dblVmin)), 1, 10)
        ' These show the values after the zero replacement, so a returned 0 appears as half the
        ' velocity change.
        txtVSvacc.Text = Mid(CStr(CInt(dblVSvacc)), 1, 10)
        txtVSvdec.Text = Mid(CStr(CInt(dblVSvdec)), 1, 10)
        ' Times are cut to their first 6 characters; for example, 0.0285714 shows as 0.0285.
        txtTacc.Text = Mid(CStr(dblTacc), 1, 6)
        txtTx.Text = Mid(CStr(dblTx), 1, 6)
        txtTdec.Text = Mid(CStr(dblTdec), 1, 6)
        ' The distance is shown rounded to a whole number.
        txtDistance.Text = Mid(CStr(CInt(SdblDistance)), 1, 10)
        ' Drawing happens before the flag is set; show_Speed_Profile does not check the flag
        ' itself, so it runs here anyway.
        show_Speed_Profile()
        ' Setting the flag enables Button1, the scroll bars and the Closed handler.
        DefInstance.IsInitializing = True
        Exit Sub
' The message shows the description of the error that occurred.
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Recomputes the profile from the edited W-prefixed boxes and redraws, without refilling those
    ''' boxes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Ignored until Load has finished without error.
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        intAxisNo = intChoiceAxisNo
        ' All six boxes are converted to Double, including the S boxes that are disabled in the
        ' T-curve path, so each must hold a number or ErrHandler shows the conversion error.
        SdblVmax = WVmax.Text
        SdblVmin = WVmin.Text
        SdblVSvacc = WVSvacc.Text
        SdblVSvdec = WVSvdec.Text
        SdblTacc = WTacc.Text
        SdblTdec = WTdec.Text
        ' Reset so that the redraw rescales both axes for the new values.
        Autocount = 0
        ' Mode and distance still come from Operate74a, and the same four queries and curve-length
        ' rules as in Load follow.
        If Operate74a.DBoolean1.GetState(4) = 1 Then
            SdblDistance = Operate74a.Position1.Text
            strMode = "absolute"
            If Operate74a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8174.B_8174_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = PCI_8174.B_8174_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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
        ElseIf Operate74a.DBoolean1.GetState(3) = 1 Then
            SdblDistance = Operate74a.Distance.Text
            strMode = "relative"
            If Operate74a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                dblVSvacc = 0
                dblVSvdec = 0
                intret = PCI_8174.B_8174_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                dblTa = 0
                dblTd = 0
            Else
                intret = PCI_8174.B_8174_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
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
        ' On a nonzero code the previous text boxes and plot are left as they were.
        If intret <> 0 Then
            MsgBox(intret)
            Exit Sub
        End If
        txtMode.Text = strMode
        txtVmax.Text = Mid(CStr(CInt(dblVmax)), 1, 10)
        txtVmin.Text = Mid(CStr(CInt(dblVmin)), 1, 10)
        txtVSvacc.Text = Mid(CStr(CInt(dblVSvacc)), 1, 10)
        txtVSvdec.Text = Mid(CStr(CInt(dblVSvdec)), 1, 10)
        txtTacc.Text = Mid(CStr(dblTacc), 1, 6)
        txtTx.Text = Mid(CStr(dblTx), 1, 6)
        txtTdec.Text = Mid(CStr(dblTdec), 1, 6)
        txtDistance.Text = Mid(CStr(CInt(SdblDistance)), 1, 10)
        ' Unlike Load, this handler leaves the flag alone; it is already True.
        show_Speed_Profile()
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Moves the lower time bound to a fraction of the full range.
    ''' </summary>
    Private Sub ScrollXMin_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        ' a is the bar position as a fraction of its Maximum.
        Dim a As Double = ScrollXMin.Value / ScrollXMin.Maximum
        ' The current upper bound is rebuilt from ScrollXMax, whose fraction counts from the other
        ' end: that bar at 0 means the full top.
        XAxis_Maxtemp = XAxis_Maximum * (1 - ScrollXMax.Value / ScrollXMax.Maximum)
        Dim dblMintemp As Double = 0 + XAxis_Maximum * a
        ' The new minimum is applied only while it stays below the maximum. For example, a full
        ' range of 0.2 with ScrollXMin at 25 of 100 and ScrollXMax at 10 of 100 gives a minimum of
        ' 0.05 and a maximum of 0.18, so the minimum is applied.
        If dblMintemp < XAxis_Maxtemp Then
            XAxis_Mintemp = dblMintemp
            AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
            ' The redraw rebuilds the same data. Autocount is already 1, so the ladder does not
            ' reset the axis just narrowed.
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' Lowers the upper time bound from the full range as the bar moves from 0 toward its Maximum.
    ''' </summary>
    Private Sub ScrollXMax_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        ' A full range of 0.2 with the bar at 40 of 100 gives a maximum of 0.12.
        Dim a As Double = 1 - ScrollXMax.Value / ScrollXMax.Maximum
        XAxis_Maxtemp = XAxis_Maximum * a
        ' XAxis_Mintemp is the last minimum applied by ScrollXMin, and it is 0 until that bar
        ' moves.
        If XAxis_Maxtemp > XAxis_Mintemp Then
            AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' Sets the lower velocity bound from its bar in the same way ScrollXMin does for time.
    ''' </summary>
    Private Sub ScrollYMin_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        Dim a As Double = ScrollYMin.Value / ScrollYMin.Maximum
        YAxis_Maxtemp = YAxis_Maximum * (1 - ScrollYMax.Value / ScrollYMax.Maximum)
        ' The offset is taken from YAxis_Minimum, which show_Speed_Profile sets to 0. With
        ' SdblVmax = 10000 and the bar at 30 of 100, the minimum becomes 3000.
        Dim dblMintemp As Double = YAxis_Minimum + YAxis_Maximum * a
        If dblMintemp < YAxis_Maxtemp Then
            YAxis_Mintemp = dblMintemp
            AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
            show_Speed_Profile()
        End If
    End Sub

    Private Sub ScrollYMax_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Works like ScrollXMax, but for velocity, and is checked against the last minimum
        ' applied by ScrollYMin.
        Dim a As Double = 1 - ScrollYMax.Value / ScrollYMax.Maximum
        ' With SdblVmax = 10000 and the bar at 20 of 100, the top becomes 8000.
        YAxis_Maxtemp = YAxis_Maximum * a
        If YAxis_Maxtemp > YAxis_Mintemp Then
            AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
            show_Speed_Profile()
        End If
    End Sub

    ''' <summary>
    ''' The flag is read through DefInstance by the handlers above. Load sets it True only after
    ''' drawing without error, and the Closed handler clears this instance's field.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field, which starts False for each new form object.
    ''' </summary>
    Private m_IsInitializing As Boolean = False

End Class
