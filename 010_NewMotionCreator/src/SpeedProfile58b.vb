' Shows the velocity-versus-time curve of a planned move for one axis of the card chosen on the
' Operate58a screen, and lets the user re-plan the move and zoom the graph. Load reads the
' requested speeds, times and distance from the main screen; Button1 later does the same with the
' values typed in the W boxes. Each passes them to one of four B_8158_get_*_move_profile calls,
' chosen by the main screen's absolute/relative state and the axis's Single_axis_move_profile
' value, and copies the planned values into the txt boxes. show_Speed_Profile then turns the
' planned values held in the dbl* fields into seven joined segments of (time, velocity) pairs and
' hands them to AxDXYGraph1.PlotXY. The four scroll bars narrow the graph's axis range and replot
' without recomputing the plan, and IsInitializing, set True only at the end of a successful Load,
' keeps Button1, the scroll handlers and Closed inert until then.
Option Strict Off
Option Explicit On

Imports DBGRAPHLib
Partial Friend Class SpeedProfile58b
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Return code of the last B_8158_get_*_move_profile call; Load and Button1 show any nonzero
	''' value in a message box and stop before plotting.
	''' </summary>
	Dim intret As Integer
	''' <summary>
	''' Copied from the shared intChoiceCardNo once, when the form is constructed; only the window
	''' title uses it, and unlike intAxisNo it is not read again by Load.
	''' </summary>
	Dim intCardNo As Integer = intChoiceCardNo
	''' <summary>
	''' Initial axis from intChoiceAxisNo; Load and Button1 copy it again before each library call,
	''' so a change on the main screen is picked up on the next Load or Button1.
	''' </summary>
	Dim intAxisNo As Integer = intChoiceAxisNo
	''' <summary>
	''' These run at construction, outside Load's error handler; Val gives 0 for non-numeric
	''' main-screen text, and Load reads the boxes again.
	''' </summary>
	Dim SdblVmax As Double = Val(Operate58a.Maximum_Velocity.Text)
	Dim SdblVmin As Double = Val(Operate58a.Start_Velocity.Text)
	Dim SdblVSvacc As Double = Val(Operate58a.S_Acceleration.Text)
	Dim SdblVSvdec As Double = Val(Operate58a.S_Deceleration.Text)
	Dim SdblTacc As Double = Val(Operate58a.T_Acceleration.Text)
	Dim SdblTdec As Double = Val(Operate58a.T_Deceleration.Text)
	''' <summary>
	''' Requested move distance, set only by Load or Button1 from Position1 (absolute) or Distance
	''' (relative); while it is 0, show_Speed_Profile returns without plotting.
	''' </summary>
	Dim SdblDistance As Double
	''' <summary>
	''' Planned profile: start and top velocity, the velocity covered by each curved part of the
	''' rise and fall, accel and decel times, the constant-speed time dblTx, and dblTa/dblTd, the
	''' duration of each curved part, derived here after the library call. dblTa and dblTd stay 0
	''' after the calls without VS inputs, which makes each ramp a straight line.
	''' </summary>
	Dim dblVmax, dblVmin, dblVSvacc, dblVSvdec, dblTacc, dblTdec, dblTa, dblTd, dblTx As Double
	''' <summary>
	''' Shown in txtMode; "absolute" or "relative" depending on which state of Operate58a.DBoolean1
	''' chose the distance.
	''' </summary>
	Dim strMode As String
	
	''' <summary>
	''' Full X range picked by the first show_Speed_Profile call after Load or Button1; the X scroll
	''' bars take fractions of it.
	''' </summary>
	Dim XAxis_Maximum As Double
	Dim XAxis_Minimum As Double = 0
	''' <summary>
	''' Full Y range, set on the same first call: minimum 0, maximum the requested SdblVmax.
	''' </summary>
	Dim YAxis_Maximum, YAxis_Minimum As Double
	''' <summary>
	''' Current zoomed bounds set through the scroll bars; a new minimum is applied only if below
	''' the maximum implied by the other bar, and a new maximum only if above the last applied
	''' minimum.
	''' </summary>
	Dim XAxis_Maxtemp, XAxis_Mintemp As Double
	Dim YAxis_Maxtemp, YAxis_Mintemp As Double

	''' <summary>
	''' Endpoints of the segment being built: index 0 is time, index 1 is velocity; each segment
	''' starts where the previous one ended.
	''' </summary>
	Dim Pstart(1), Pend(1) As Double
	Dim pp As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Red)
	Dim pp2 As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Green)
	Dim x, y As Single
	Dim x1, y1, x2, y2 As Integer
	''' <summary>
	''' Per-axis multipliers that turn a time and a velocity into the integer offsets x1..y2, as 50
	''' plus time times Pdiff(0) and 520 minus velocity times Pdiff(1).
	''' </summary>
	Dim Pdiff(1) As Double
	''' <summary>
	''' 0 means the next show_Speed_Profile call picks the axis ranges; Load and Button1 reset it to
	''' 0 and the first call raises it to 1, so scroll-driven replots keep the zoomed bounds.
	''' </summary>
	Dim Autocount As Integer = 0
	''' <summary>
	''' Flat buffer of plotted values, alternating time then velocity; a full profile uses at most
	''' 148 entries, from four curved segments of 34 and three straight ones of 4.
	''' </summary>
	Dim dataval(65535) As Double
	''' <summary>
	''' Receives an exact-length copy of the filled part of dataval before each PlotXY call.
	''' </summary>
	Dim dataval2(65535) As Double
	''' <summary>
	''' Number of filled entries in dataval and also the next free index; it stays even because each
	''' point adds two values.
	''' </summary>
	Dim datavalnum As Integer
	''' <summary>
	''' Both entries are set to 1 before every use, so the plotted values are the planned times and
	''' velocities unscaled.
	''' </summary>
	Dim Pdiffval(1) As Double
	'UPGRADE_NOTE: DefInstance は Visual Basic 6.0 から抽出されました。 元のインスタンスを参照するコードを更新します。"A6B4A02C-217D-48B9-8492-A50174E87B35"をクリックしてください。
	Private Shared m_vb6FormDefInstance As SpeedProfile58b
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared form, creating a new one when none exists or the last one was disposed,
	''' so callers reaching the form through DefInstance after disposal get a fresh form.
	''' </summary>
	Public Shared Property DefInstance() As SpeedProfile58b
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New SpeedProfile58b
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As SpeedProfile58b)
			' Replaces the shared instance with no check; a later get that finds Nothing or a
			' disposed form builds a new one.
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private m_IsInitializing As Boolean = False ' True once Load has finished
	'UPGRADE_NOTE: IsInitializing は Visual Basic 6.0 から抽出されました。 元のインスタンスを参照するコードを更新します。"A6B4A02C-217D-48B9-8492-A50174E87B35"をクリックしてください。
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
	''' <summary>
	''' Sets the main screen's CMD_Speed_Profile caption to "Show Speed_Profile" and clears the flag
	''' so the closed form no longer counts as loaded.
	''' </summary>
	Private Sub SpeedProfile58b_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		' If Load never completed (runtime error, nonzero library code, or neither distance state
		' set), the main screen's caption is left as it is.
		If DefInstance.IsInitializing = False Then Exit Sub
		Operate58a.CMD_Speed_Profile.Text = "Show Speed_Profile"
		m_IsInitializing = False
	End Sub
	
	Private Sub SpeedProfile58b_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
	End Sub
	
	Private Sub SpeedProfile58b_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
	End Sub
	
	''' <summary>
	''' Builds the plotted curve from the dbl* fields set by Load or Button1, so it must run after
	''' one of them; the only controls it writes are MaxX, MaxY, the title and the graph. The curve
	''' is seven segments in time order: curved rise over dblTa, straight rise, curved rise ending
	''' at (dblTacc, dblVmax), flat run for dblTx, curved fall over dblTd, straight fall, and curved
	''' fall ending at dblVmin at time dblTacc+dblTx+dblTdec.
	''' </summary>
	Sub show_Speed_Profile()
		Dim i As Integer
		Dim point000, point001, point002, point003, point004, point005, point006, point007, point008, point009, point010, point011, point012, point013, point014, point015, point016 As System.Drawing.Point
		
		' Reset first so an early exit leaves the count at 0 rather than the previous curve's
		' count; PlotXY is not called on that path.
		datavalnum = 0
		' Nothing is plotted until a distance and a planned top velocity exist; both fields are 0
		' before the first Load.
		If SdblDistance = 0 Or dblVmax = 0 Then Exit Sub
		
		' Str puts a leading space before non-negative numbers, so both numbers appear with an
		' extra space after the equals sign.
		DefInstance.Text = "PCI-8158 Card Number = " & Str(intCardNo) & "      Axis Number = " & Str(intAxisNo)
		
		Dim t As Double

		' Each curved segment is sampled in 16 equal steps of its duration, giving 17 points
		' including both ends.
		t = 1 / 16
		
		pp.Color = System.Drawing.Color.Red
		pp.Width = 2
		
		' Axis ranges are chosen only on the first call after Load or Button1 resets Autocount;
		' scroll handlers call in again with Autocount at 1 and keep their own bounds.
		If Autocount = 0 Then
			Autocount = Autocount + 1
			
			AxDXYGraph1.XAxis.Minimum = 0
			' Picks the smallest round value at or above the total time dblTacc+dblTx+dblTdec:
			' steps of 0.001 up to 0.01, 0.01 up to 0.1, 0.1 up to 1, 1 up to 10, then 20 and 40.
			' For a total of 0.0345 the 0.03 to 0.04 branch gives 0.04.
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
				' Totals above 40 use Math.Ceiling, so 55.2 gives an axis of 56 seconds.
				Pdiff(0) = 710 / (dblTacc + dblTx + dblTdec)
				MaxX.Text = CStr(Math.Ceiling(dblTacc + dblTx + dblTdec))
				AxDXYGraph1.XAxis.Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
				XAxis_Maximum = Math.Ceiling(dblTacc + dblTx + dblTdec)
			End If
			
			' The Y range uses the requested SdblVmax, not the planned dblVmax, and the Y scroll
			' bars take their fractions of this value.
			AxDXYGraph1.YAxis.Maximum = SdblVmax
			AxDXYGraph1.YAxis.Minimum = 0
			YAxis_Maximum = SdblVmax
			YAxis_Minimum = 0
		End If
		
		Pdiff(1) = 500 / SdblVmax
		' MaxY is refreshed on every call, while MaxX changes only when the X range is picked.
		MaxY.Text = CStr(SdblVmax)
		
		Pdiffval(0) = 1
		Pdiffval(1) = 1

		' Segment 1 runs from (0, dblVmin) over dblTa to velocity dblVmin + dblVSvacc.
		Pstart(0) = 0
		Pstart(1) = dblVmin
		Pend(0) = dblTa
		Pend(1) = dblVmin + dblVSvacc

		x1 = CInt(50 + Pstart(0) * Pdiff(0))
		y1 = CInt(520 - Pstart(1) * Pdiff(1))
		x2 = CInt(50 + Pend(0) * Pdiff(0))
		y2 = CInt(520 - Pend(1) * Pdiff(1))
		
		' With no curved part (dblVSvacc or dblTa is 0) only the two end points are stored; after
		' the calls without VS inputs both are 0, so this segment is the single point (0, dblVmin)
		' stored twice.
		If dblVSvacc = 0 Or dblTa = 0 Then
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 4
			
		Else
			point000 = New System.Drawing.Point(x1, y1)
			point001 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 1), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point002 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 2), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point003 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 3), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point004 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 4), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point005 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 5), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point006 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 6), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point007 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 7), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point008 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 8), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point009 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 9), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point010 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 10), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point011 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 11), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point012 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 12), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point013 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 13), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point014 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 14), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point015 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 15), CInt(y1 - dblVSvacc / (dblTa ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point016 = New System.Drawing.Point(x2, y2)
			
			Dim po2(16) As System.Drawing.Point

			po2(0) = point000
			po2(1) = point001
			po2(2) = point002
			po2(3) = point003
			po2(4) = point004
			po2(5) = point005
			po2(6) = point006
			po2(7) = point007
			po2(8) = point008
			po2(9) = point009
			po2(10) = point010
			po2(11) = point011
			po2(12) = point012
			po2(13) = point013
			po2(14) = point014
			po2(15) = point015
			po2(16) = point016
			
			' Stores 17 points whose velocity grows with the square of elapsed time: at step k the
			' rise is dblVSvacc times (k/16)^2, because elapsed time is k/16 of dblTa and is
			' divided by dblTa squared. With dblVSvacc 2000 the midpoint, k = 8, is 500 above
			' dblVmin and the end reaches the full 2000.
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 1) * Pdiffval(0)
			dataval(datavalnum + 3) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 2) * Pdiffval(0)
			dataval(datavalnum + 5) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 3) * Pdiffval(0)
			dataval(datavalnum + 7) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 4) * Pdiffval(0)
			dataval(datavalnum + 9) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 5) * Pdiffval(0)
			dataval(datavalnum + 11) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 6) * Pdiffval(0)
			dataval(datavalnum + 13) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 7) * Pdiffval(0)
			dataval(datavalnum + 15) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 8) * Pdiffval(0)
			dataval(datavalnum + 17) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 9) * Pdiffval(0)
			dataval(datavalnum + 19) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 10) * Pdiffval(0)
			dataval(datavalnum + 21) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 11) * Pdiffval(0)
			dataval(datavalnum + 23) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 12) * Pdiffval(0)
			dataval(datavalnum + 25) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 13) * Pdiffval(0)
			dataval(datavalnum + 27) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 14) * Pdiffval(0)
			dataval(datavalnum + 29) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 15) * Pdiffval(0)
			dataval(datavalnum + 31) = Pstart(1) + dblVSvacc / (dblTa ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
			' 34 values are 17 (time, velocity) pairs; the next segment's first pair repeats this
			' one's last.
			datavalnum = datavalnum + 34
		End If

		' Segment 2 is a straight line to dblVmax - dblVSvacc at time dblTacc - dblTa, leaving
		' dblTa for the closing curve. With dblTa and dblVSvacc both 0 it is the whole ramp, from
		' (0, dblVmin) straight to (dblTacc, dblVmax).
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
		
		' Segment 3 closes the rise at (dblTacc, dblVmax); its length, dblTacc minus (dblTacc -
		' dblTa), equals dblTa, the divisor used in the formula.
		Pstart(0) = Pend(0)
		Pstart(1) = Pend(1)
		Pend(0) = dblTacc
		Pend(1) = dblVmax
		
		x1 = CInt(50 + Pstart(0) * Pdiff(0))
		y1 = CInt(520 - Pstart(1) * Pdiff(1))
		x2 = CInt(50 + Pend(0) * Pdiff(0))
		y2 = CInt(520 - Pend(1) * Pdiff(1))
		
		If dblVSvacc = 0 Or dblTa = 0 Then
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 4
		Else
			point000 = New System.Drawing.Point(x1, y1)
			point001 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 1), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point002 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 2), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point003 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 3), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point004 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 4), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point005 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 5), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point006 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 6), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point007 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 7), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point008 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 8), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point009 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 9), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point010 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 10), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point011 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 11), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point012 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 12), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point013 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 13), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point014 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 14), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point015 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 15), CInt(y2 + dblVSvacc / (dblTa ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point016 = New System.Drawing.Point(x2, y2)
			
			Dim po2(16) As System.Drawing.Point
			po2(0) = point000
			po2(1) = point001
			po2(2) = point002
			po2(3) = point003
			po2(4) = point004
			po2(5) = point005
			po2(6) = point006
			po2(7) = point007
			po2(8) = point008
			po2(9) = point009
			po2(10) = point010
			po2(11) = point011
			po2(12) = point012
			po2(13) = point013
			po2(14) = point014
			po2(15) = point015
			po2(16) = point016
			' Mirror of segment 1 measured back from the end: at step k the velocity is dblVmax
			' less dblVSvacc times ((16-k)/16)^2, so the curve flattens as it reaches dblVmax.
			' With dblVSvacc 2000, step 8 is 500 below dblVmax and step 15 is about 7.8 below.
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 1) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 2) * Pdiffval(0)
			dataval(datavalnum + 5) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 3) * Pdiffval(0)
			dataval(datavalnum + 7) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 4) * Pdiffval(0)
			dataval(datavalnum + 9) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 5) * Pdiffval(0)
			dataval(datavalnum + 11) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 6) * Pdiffval(0)
			dataval(datavalnum + 13) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 7) * Pdiffval(0)
			dataval(datavalnum + 15) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 8) * Pdiffval(0)
			dataval(datavalnum + 17) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 9) * Pdiffval(0)
			dataval(datavalnum + 19) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 10) * Pdiffval(0)
			dataval(datavalnum + 21) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 11) * Pdiffval(0)
			dataval(datavalnum + 23) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 12) * Pdiffval(0)
			dataval(datavalnum + 25) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 13) * Pdiffval(0)
			dataval(datavalnum + 27) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 14) * Pdiffval(0)
			dataval(datavalnum + 29) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 15) * Pdiffval(0)
			dataval(datavalnum + 31) = Pend(1) - dblVSvacc / (dblTa ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 34
		End If
		
		' Segment 4 holds dblVmax for dblTx; when dblTx is 0 the two stored points coincide.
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
		
		' Segment 5 starts the fall, curved over dblTd down to dblVmax - dblVSvdec, with the same
		' 16-step sampling as the rise.
		Pstart(0) = Pend(0)
		Pstart(1) = Pend(1)
		Pend(0) = dblTacc + dblTx + dblTd
		Pend(1) = dblVmax - dblVSvdec
		
		x1 = CInt(50 + Pstart(0) * Pdiff(0))
		y1 = CInt(520 - Pstart(1) * Pdiff(1))
		x2 = CInt(50 + Pend(0) * Pdiff(0))
		y2 = CInt(520 - Pend(1) * Pdiff(1))

		' Same rule as the rise: dblVSvdec or dblTd at 0 stores only the two end points, which
		' coincide when both are 0.
		If dblVSvdec = 0 Or dblTd = 0 Then
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 4
		Else
			point000 = New System.Drawing.Point(x1, y1)
			point001 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 1), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point002 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 2), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point003 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 3), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point004 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 4), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point005 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 5), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point006 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 6), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point007 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 7), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point008 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 8), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point009 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 9), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point010 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 10), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point011 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 11), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point012 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 12), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point013 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 13), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point014 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 14), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point015 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 15), CInt(y1 + dblVSvdec / (dblTd ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point016 = New System.Drawing.Point(x2, y2)

			Dim po2(16) As System.Drawing.Point
			po2(0) = point000
			po2(1) = point001
			po2(2) = point002
			po2(3) = point003
			po2(4) = point004
			po2(5) = point005
			po2(6) = point006
			po2(7) = point007
			po2(8) = point008
			po2(9) = point009
			po2(10) = point010
			po2(11) = point011
			po2(12) = point012
			po2(13) = point013
			po2(14) = point014
			po2(15) = point015
			po2(16) = point016
			
			' Velocity falls by dblVSvdec times (k/16)^2 at step k; with dblVSvdec 1000, step 4 is
			' 62.5 below dblVmax.
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 1) * Pdiffval(0)
			dataval(datavalnum + 3) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 2) * Pdiffval(0)
			dataval(datavalnum + 5) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 3) * Pdiffval(0)
			dataval(datavalnum + 7) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 4) * Pdiffval(0)
			dataval(datavalnum + 9) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 5) * Pdiffval(0)
			dataval(datavalnum + 11) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 6) * Pdiffval(0)
			dataval(datavalnum + 13) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 7) * Pdiffval(0)
			dataval(datavalnum + 15) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 8) * Pdiffval(0)
			dataval(datavalnum + 17) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 9) * Pdiffval(0)
			dataval(datavalnum + 19) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 10) * Pdiffval(0)
			dataval(datavalnum + 21) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 11) * Pdiffval(0)
			dataval(datavalnum + 23) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 12) * Pdiffval(0)
			dataval(datavalnum + 25) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 13) * Pdiffval(0)
			dataval(datavalnum + 27) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 14) * Pdiffval(0)
			dataval(datavalnum + 29) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 15) * Pdiffval(0)
			dataval(datavalnum + 31) = Pstart(1) - dblVSvdec / (dblTd ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 34
		End If
		
		' Segment 6 falls in a straight line to dblVmin + dblVSvdec, reached dblTdec - dblTd after
		' the fall began, leaving dblTd for the final curve; with dblTd 0 it reaches dblVmin at
		' the end of the move.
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
		
		' Segment 7 ends at (dblTacc + dblTx + dblTdec, dblVmin), the same total time used to pick
		' the X range.
		Pstart(0) = Pend(0)
		Pstart(1) = Pend(1)
		Pend(0) = dblTacc + dblTx + dblTdec
		Pend(1) = dblVmin
		
		x1 = CInt(50 + Pstart(0) * Pdiff(0))
		y1 = CInt(520 - Pstart(1) * Pdiff(1))
		x2 = CInt(50 + Pend(0) * Pdiff(0))
		y2 = CInt(520 - Pend(1) * Pdiff(1))

		If dblVSvdec = 0 Or dblTd = 0 Then
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 4
		Else
			point000 = New System.Drawing.Point(x1, y1)
			point001 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 1), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point002 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 2), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point003 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 3), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point004 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 4), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point005 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 5), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point006 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 6), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point007 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 7), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point008 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 8), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point009 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 9), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point010 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 10), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point011 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 11), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point012 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 12), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point013 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 13), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point014 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 14), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point015 = New System.Drawing.Point(CInt(x1 + (x2 - x1) * t * 15), CInt(y2 - dblVSvdec / (dblTd ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiff(1)))
			point016 = New System.Drawing.Point(x2, y2)

			Dim po2(16) As System.Drawing.Point
			po2(0) = point000
			po2(1) = point001
			po2(2) = point002
			po2(3) = point003
			po2(4) = point004
			po2(5) = point005
			po2(6) = point006
			po2(7) = point007
			po2(8) = point008
			po2(9) = point009
			po2(10) = point010
			po2(11) = point011
			po2(12) = point012
			po2(13) = point013
			po2(14) = point014
			po2(15) = point015
			po2(16) = point016

			' Velocity is dblVmin plus dblVSvdec times ((16-k)/16)^2, so the curve levels off as
			' it reaches dblVmin; step 12 is dblVSvdec/16 above it.
			dataval(datavalnum) = Pstart(0) * Pdiffval(0)
			dataval(datavalnum + 1) = Pstart(1) * Pdiffval(1)
			dataval(datavalnum + 2) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 1) * Pdiffval(0)
			dataval(datavalnum + 3) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 15 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 4) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 2) * Pdiffval(0)
			dataval(datavalnum + 5) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 14 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 6) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 3) * Pdiffval(0)
			dataval(datavalnum + 7) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 13 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 8) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 4) * Pdiffval(0)
			dataval(datavalnum + 9) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 12 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 10) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 5) * Pdiffval(0)
			dataval(datavalnum + 11) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 11 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 12) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 6) * Pdiffval(0)
			dataval(datavalnum + 13) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 10 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 14) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 7) * Pdiffval(0)
			dataval(datavalnum + 15) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 9 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 16) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 8) * Pdiffval(0)
			dataval(datavalnum + 17) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 8 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 18) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 9) * Pdiffval(0)
			dataval(datavalnum + 19) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 7 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 20) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 10) * Pdiffval(0)
			dataval(datavalnum + 21) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 6 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 22) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 11) * Pdiffval(0)
			dataval(datavalnum + 23) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 5 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 24) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 12) * Pdiffval(0)
			dataval(datavalnum + 25) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 4 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 26) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 13) * Pdiffval(0)
			dataval(datavalnum + 27) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 3 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 28) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 14) * Pdiffval(0)
			dataval(datavalnum + 29) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 2 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 30) = (Pstart(0) + (Pend(0) - Pstart(0)) * t * 15) * Pdiffval(0)
			dataval(datavalnum + 31) = Pend(1) + dblVSvdec / (dblTd ^ 2) * (t * 1 * (Pend(0) - Pstart(0))) ^ 2 * Pdiffval(1)
			dataval(datavalnum + 32) = Pend(0) * Pdiffval(0)
			dataval(datavalnum + 33) = Pend(1) * Pdiffval(1)
			datavalnum = datavalnum + 34
		End If
		
		' PlotXY receives only the filled entries: between 28 values when all seven segments are
		' straight and 148 when all four curves are sampled, as time/velocity pairs in time order.
		ReDim dataval2(datavalnum - 1)
		For i = 0 To (datavalnum - 1)
			dataval2(i) = dataval(i)
		Next 
		AxDXYGraph1.PlotXY(dataval2, 0)
	End Sub
	
	Private Sub SpeedProfile58b_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If ChoiceCardType = "PCI-8158" Then
			If DefInstance.IsInitializing = False Then
			End If
		End If
	End Sub
	
	''' <summary>
	''' Reads the requested move from the main screen, has the library plan it, shows the plan and
	''' plots it; only when all of that succeeds is IsInitializing set, which enables the other
	''' handlers. Any runtime error, such as CDbl on a non-numeric box or CInt on a value past
	''' Integer range, jumps to ErrHandler and leaves the flag False.
	''' </summary>
	Private Sub SpeedProfile58b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrHandler
		intAxisNo = intChoiceAxisNo
		
		' Unlike the Val used at construction, CDbl raises an error on non-numeric text, so a bad
		' main-screen entry stops Load here.
		SdblVmax = CDbl(Operate58a.Maximum_Velocity.Text)
		SdblVmin = CDbl(Operate58a.Start_Velocity.Text)
		SdblVSvacc = CDbl(Operate58a.S_Acceleration.Text)
		SdblVSvdec = CDbl(Operate58a.S_Deceleration.Text)
		SdblTacc = CDbl(Operate58a.T_Acceleration.Text)
		SdblTdec = CDbl(Operate58a.T_Deceleration.Text)
		
		' Makes the next show_Speed_Profile call pick the axis ranges for this plan.
		Autocount = 0
		
		' State 4 of DBoolean1 is tested before state 3, so if both read 1 the absolute branch
		' with Position1 wins; if neither does, Load exits without plotting or setting
		' IsInitializing.
		If Operate58a.DBoolean1.GetState(4) = 1 Then
			SdblDistance = CDbl(Operate58a.Position1.Text)
			strMode = "absolute"
			' A Single_axis_move_profile value of 0 for this axis selects the call with no VS
			' inputs: the VS boxes are disabled and the curved parts are zeroed so every ramp
			' plots straight.
			If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
				WVSvacc.Enabled = False
				WVSvdec.Enabled = False
				WVmax.Text = CStr(SdblVmax)
				WVmin.Text = CStr(SdblVmin)
				WTacc.Text = CStr(SdblTacc)
				WTdec.Text = CStr(SdblTdec)
				WDistance.Text = CStr(SdblDistance)
				dblVSvacc = 0
				dblVSvdec = 0
				' The code then uses dblVmin, dblVmax, dblTacc, dblTdec and dblTx as the planned
				' values; dblTa and dblTd are cleared after the call so no curved segment is
				' drawn.
				intret = B_8158_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
				dblTa = 0
				dblTd = 0
			Else
				' Otherwise the call also takes the requested VS values, and dblVSvacc and
				' dblVSvdec are then used as planned ones.
				WVSvacc.Enabled = True
				WVSvdec.Enabled = True
				WVmax.Text = CStr(SdblVmax)
				WVmin.Text = CStr(SdblVmin)
				WVSvacc.Text = CStr(SdblVSvacc)
				WVSvdec.Text = CStr(SdblVSvdec)
				WTacc.Text = CStr(SdblTacc)
				WTdec.Text = CStr(SdblTdec)
				WDistance.Text = CStr(SdblDistance)
				intret = B_8158_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
				' A planned dblVSvacc of 0 is replaced by half the speed change, which makes dblTa
				' exactly dblTacc/2. In general, with dblVmax 10000, dblVmin 0, dblVSvacc 2000 and
				' dblTacc 0.1, dblTa = 2*2000*0.1 / (10000 + 4000), about 0.0286.
				If dblVSvacc = 0 Then
					dblVSvacc = (dblVmax - dblVmin) / 2
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				Else
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				End If
				' Same derivation for the fall: dblTd is the time spent in each curved part of the
				' deceleration, dblTdec/2 when dblVSvdec comes back 0.
				If dblVSvdec = 0 Then
					dblVSvdec = (dblVmax - dblVmin) / 2
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				Else
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				End If
			End If
			
		ElseIf Operate58a.DBoolean1.GetState(3) = 1 Then 
			' Relative mode takes the distance from the Distance box and uses the tr and sr calls
			' in the same pattern as the absolute branch.
			SdblDistance = CDbl(Operate58a.Distance.Text)
			strMode = "relative"
			If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
				WVSvacc.Enabled = False
				WVSvdec.Enabled = False
				WVmax.Text = CStr(SdblVmax)
				WVmin.Text = CStr(SdblVmin)
				WTacc.Text = CStr(SdblTacc)
				WTdec.Text = CStr(SdblTdec)
				WDistance.Text = CStr(SdblDistance)
				dblVSvacc = 0
				dblVSvdec = 0
				intret = B_8158_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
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
				intret = B_8158_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
				' The derivation of dblTa and dblTd matches the absolute branch.
				If dblVSvacc = 0 Then
					dblVSvacc = (dblVmax - dblVmin) / 2
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				Else
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				End If
				
				If dblVSvdec = 0 Then
					dblVSvdec = (dblVmax - dblVmin) / 2
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				Else
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				End If
			End If
		Else
			Exit Sub
		End If
		
		' A nonzero return shows only the number and leaves the txt boxes, the graph and
		' IsInitializing as they were; the W boxes have already been filled.
		If intret <> 0 Then
			MsgBox(intret)
			Exit Sub
		End If
		txtMode.Text = strMode
		' Velocities are rounded to whole numbers by CInt, which rounds halves to even so 2.5
		' becomes 2, and are cut to 10 characters by Mid.
		txtVmax.Text = Mid(CStr(CInt(dblVmax)), 1, 10)
		txtVmin.Text = Mid(CStr(CInt(dblVmin)), 1, 10)
		txtVSvacc.Text = Mid(CStr(CInt(dblVSvacc)), 1, 10)
		txtVSvdec.Text = Mid(CStr(CInt(dblVSvdec)), 1, 10)
		
		' Times keep their fraction but only the first 6 characters, so 0.123456 shows as 0.1234;
		' a value CStr writes in exponent form is cut the same way.
		txtTacc.Text = Mid(CStr(dblTacc), 1, 6)
		txtTx.Text = Mid(CStr(dblTx), 1, 6)
		txtTdec.Text = Mid(CStr(dblTdec), 1, 6)
		
		' The distance shown is the requested SdblDistance rounded by CInt, not a planned value.
		txtDistance.Text = Mid(CStr(CInt(SdblDistance)), 1, 10)


		' Plots with Autocount at 0, so the axis ranges follow this plan.
		show_Speed_Profile()
		
		' Set only after a successful plot; this is the flag that Closed, Button1 and the scroll
		' handlers test.
		DefInstance.IsInitializing = True
		Exit Sub

ErrHandler: 
		' Shows the description of the runtime error.
		MsgBox(Err.Description)
	End Sub

	''' <summary>
	''' Re-plans using the values typed in the W boxes instead of the main screen's, but still takes
	''' the distance and the absolute/relative choice from the main screen. It does nothing until
	''' Load has succeeded, and it changes neither the W boxes nor IsInitializing.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		If DefInstance.IsInitializing = False Then Exit Sub
		On Error GoTo ErrHandler
		intAxisNo = intChoiceAxisNo
		
		SdblVmax = CDbl(WVmax.Text)
		SdblVmin = CDbl(WVmin.Text)
		' Every W box is parsed, including WVSvacc and WVSvdec while they are disabled, so
		' non-numeric text in any of them ends in ErrHandler before any replot.
		SdblVSvacc = CDbl(WVSvacc.Text)
		SdblVSvdec = CDbl(WVSvdec.Text)
		SdblTacc = CDbl(WTacc.Text)
		SdblTdec = CDbl(WTdec.Text)
		
		' Makes the replot pick the axis ranges again, so the graph's bounds return to the full
		' ranges of the new plan.
		Autocount = 0
		
		If Operate58a.DBoolean1.GetState(4) = 1 Then
			SdblDistance = CDbl(Operate58a.Position1.Text)
			strMode = "absolute"
			
			If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
				dblVSvacc = 0
				dblVSvdec = 0
				intret = B_8158_get_ta_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
				dblTa = 0
				dblTd = 0
			Else
				' Handling of the planned values and the dblTa/dblTd derivation are the same as in
				' Load.
				intret = B_8158_get_sa_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
				If dblVSvacc = 0 Then
					dblVSvacc = (dblVmax - dblVmin) / 2
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				Else
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				End If
				
				If dblVSvdec = 0 Then
					dblVSvdec = (dblVmax - dblVmin) / 2
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				Else
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				End If
			End If
			
		ElseIf Operate58a.DBoolean1.GetState(3) = 1 Then 
			SdblDistance = CDbl(Operate58a.Distance.Text)
			strMode = "relative"
			
			If Operate58a.Single_axis_move_profile(intChoiceAxisNo) = 0 Then
				dblVSvacc = 0
				dblVSvdec = 0
				intret = B_8158_get_tr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
				dblTa = 0
				dblTd = 0
			Else
				intret = B_8158_get_sr_move_profile(intAxisNo, SdblDistance, SdblVmin, SdblVmax, SdblTacc, SdblTdec, SdblVSvacc, SdblVSvdec, dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
				If dblVSvacc = 0 Then
					dblVSvacc = (dblVmax - dblVmin) / 2
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				Else
					dblTa = (2 * dblVSvacc * dblTacc) / (dblVmax - dblVmin + (2 * dblVSvacc))
				End If
				
				If dblVSvdec = 0 Then
					dblVSvdec = (dblVmax - dblVmin) / 2
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				Else
					dblTd = (2 * dblVSvdec * dblTdec) / (dblVmax - dblVmin + (2 * dblVSvdec))
				End If
			End If
		Else
			Exit Sub
		End If
		
		' As in Load, a nonzero code is shown alone and the previous plot stays.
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


		show_Speed_Profile()

		Exit Sub
		
ErrHandler: 
		MsgBox(Err.Description)
	End Sub
	
	
	''' <summary>
	''' Turns the bar position into a fraction of the full X range and applies it as the graph's X
	''' minimum, but only if it stays below the maximum implied by ScrollXMax, which counts from the
	''' right. With a 0.04 range, this bar at a quarter gives 0.01 and ScrollXMax at half gives
	''' 0.02, so 0.01 is applied and the curve is replotted without recomputing the plan.
	''' </summary>
	Private Sub ScrollXMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMin.Scroll
		
		Dim Sval As Double
		
		If DefInstance.IsInitializing = False Then Exit Sub
		
		Sval = CDbl(ScrollXMin.Value) / CDbl(ScrollXMin.Maximum)
		' Also records the current maximum in XAxis_Maxtemp, which ScrollXMax's handler later
		' overwrites from its own position.
		XAxis_Maxtemp = XAxis_Maximum * (1 - (CDbl(ScrollXMax.Value) / CDbl(ScrollXMax.Maximum)))
		Dim dblMintemp As Double = 0 + (XAxis_Maximum * Sval)
		

		' When the value is rejected, XAxis_Mintemp and the graph keep their previous minimum and
		' no replot happens.
		If dblMintemp < XAxis_Maxtemp Then
			XAxis_Mintemp = dblMintemp
			AxDXYGraph1.XAxis.Minimum = XAxis_Mintemp
			show_Speed_Profile()
		End If
	End Sub
	
	''' <summary>
	''' With the bar at the left the full XAxis_Maximum is kept; moving right lowers the maximum in
	''' proportion, so value 75 of 100 on a 0.04 range gives 0.01.
	''' </summary>
	Private Sub ScrollXMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollXMax.Scroll
		
		Dim Sval As Double
		
		If DefInstance.IsInitializing = False Then Exit Sub
		
		Sval = 1 - (CDbl(ScrollXMax.Value) / CDbl(ScrollXMax.Maximum))
		' XAxis_Mintemp is the last minimum X-Min applied and is 0 until then. With this bar at the
		' far right, a maximum of 0 is rejected.
		XAxis_Maxtemp = XAxis_Maximum * Sval
		
		' The new maximum is compared only with the last applied minimum, then the curve is
		' replotted with Autocount at 1 so the new bound survives the redraw.
		If XAxis_Maxtemp > XAxis_Mintemp Then
			AxDXYGraph1.XAxis.Maximum = XAxis_Maxtemp
			show_Speed_Profile()
		End If
	End Sub
	
	''' <summary>
	''' Same scheme for velocity: YAxis_Minimum is always 0 here, so the new minimum is the bar's
	''' fraction of YAxis_Maximum, the requested SdblVmax. With SdblVmax 10000 and the bar at 20%,
	''' the minimum becomes 2000 if ScrollYMax allows more than that.
	''' </summary>
	Private Sub ScrollYMin_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMin.Scroll
		
		Dim Sval As Double
		
		If DefInstance.IsInitializing = False Then Exit Sub
		
		Sval = CDbl(ScrollYMin.Value) / CDbl(ScrollYMin.Maximum)
		YAxis_Maxtemp = YAxis_Maximum * (1 - (CDbl(ScrollYMax.Value) / CDbl(ScrollYMax.Maximum)))
		Dim dblMintemp As Double = YAxis_Minimum + (YAxis_Maximum * Sval)
		
		If dblMintemp < YAxis_Maxtemp Then
			YAxis_Mintemp = dblMintemp
			AxDXYGraph1.YAxis.Minimum = YAxis_Mintemp
			show_Speed_Profile()
		End If
	End Sub
	
	''' <summary>
	''' With the bar at the left the full SdblVmax is kept; the result must exceed the last applied
	''' Y minimum, which starts at 0.
	''' </summary>
	Private Sub ScrollYMax_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles ScrollYMax.Scroll
		
		Dim Sval As Double
		
		If DefInstance.IsInitializing = False Then Exit Sub
		
		Sval = 1 - (CDbl(ScrollYMax.Value) / CDbl(ScrollYMax.Maximum))
		YAxis_Maxtemp = YAxis_Maximum * Sval
		
		' A rejected value leaves the graph's Y maximum unchanged and skips the replot.
		If YAxis_Maxtemp > YAxis_Mintemp Then
			AxDXYGraph1.YAxis.Maximum = YAxis_Maxtemp
			show_Speed_Profile()
		End If
	End Sub
End Class
