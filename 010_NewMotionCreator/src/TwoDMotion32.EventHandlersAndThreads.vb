' Drives one two-axis pair of a motion card from a form. Text boxes and option buttons store
' speeds, targets and modes in shared fields, and key or button handlers start native threads that
' read those fields. A press sets Jog and starts the jog thread, which repeats every 200 ms until
' a release clears Jog; Run starts one linear or arc move on the interpolation thread. A timer
' reads both positions, shows them and plots them on Scope: a single point while jogging, or a
' growing path during a move. Scroll bars and the zoom buttons set the graph's span and how it
' splits about zero.
Option Strict Off
Option Explicit On
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Partial Friend Class TwoDMotion32
	Inherits System.Windows.Forms.Form
	Public WithEvents T_CardNo As System.Windows.Forms.TextBox
	''' <summary>
	''' The timer writes T_CurX and T_CurY on every tick, and the jog thread reads them as its
	''' starting position for diagonal steps.
	''' </summary>
	Public WithEvents T_CurX As System.Windows.Forms.TextBox
	Public WithEvents T_CurY As System.Windows.Forms.TextBox
	Public WithEvents T_DivDegree As System.Windows.Forms.TextBox
	Public WithEvents T_DivAxis As System.Windows.Forms.TextBox
	Public WithEvents CK_Optimize As System.Windows.Forms.CheckBox
	Public WithEvents T_SVel As System.Windows.Forms.TextBox
	Public WithEvents T_MVel As System.Windows.Forms.TextBox
	Public WithEvents T_Tacc As System.Windows.Forms.TextBox
	''' <summary>
	''' The jog thread reads these four jog boxes once, when it starts; edits made during a jog take
	''' effect on the next jog.
	''' </summary>
	Public WithEvents T_JogMax As System.Windows.Forms.TextBox
	Public WithEvents T_JogSVel As System.Windows.Forms.TextBox
	Public WithEvents T_JogMVel As System.Windows.Forms.TextBox
	Public WithEvents T_JogTacc As System.Windows.Forms.TextBox
	Public WithEvents T_Room As System.Windows.Forms.TextBox
	Public WithEvents Jog_Axis_Lable As System.Windows.Forms.Label
	Public WithEvents Scope As AxDBGRAPHLib.AxDXYGraph

	''' <summary>
	''' The axis number 4 * cardNo + 2 * Pair is the pair's X axis, and + 1 is its Y axis; for
	''' example card 1 with pair 1 gives axes 6 and 7. Releasing an X button stops X, and releasing
	''' a Y button stops Y. Axes are stopped only in continuous jog, because an incremental step
	''' ends by itself.
	''' </summary>
	Private Sub C_XF_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseUp
		Call PixelsToTwipsX(eventArgs.X, g)
		Call PixelsToTwipsY(eventArgs.Y, g)
		Jog = 0
		If JogType = 2 Then
			Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
		End If
	End Sub

	Private Sub C_YF_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseUp
		Call PixelsToTwipsX(eventArgs.X, g)
		Call PixelsToTwipsY(eventArgs.Y, g)
		Jog = 0
		If JogType = 2 Then
			Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
		End If
	End Sub

	Private Sub C_XB_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseUp
		Call PixelsToTwipsX(eventArgs.X, g)
		Call PixelsToTwipsY(eventArgs.Y, g)
		Jog = 0
		If JogType = 2 Then
			Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
		End If
	End Sub

	Private Sub C_YB_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseUp
		Call PixelsToTwipsX(eventArgs.X, g)
		Call PixelsToTwipsY(eventArgs.Y, g)
		Jog = 0
		If JogType = 2 Then
			Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
		End If
	End Sub

	''' <summary>
	''' Both guards hold each jog to one key: a second key pressed while Jog is set is ignored. E,
	''' Q, Z and C set diagonal jogs 1 to 4, and D, W, A and X set single-axis jogs 5 to 8 (X+, Y+,
	''' X-, Y-). Each case releases the previous thread handle before it starts a new thread.
	''' </summary>
	Private Sub TwoDMotion32_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		Select Case KeyCode
			Case Keys.E
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 1
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.Q
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 2
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.Z
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 3
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.C
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 4
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.D
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 5
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.W
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 6
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.A
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 7
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
			Case Keys.X
				If hJogThread Then CloseHandle(hJogThread)
				Jog = 8
				hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
		End Select
	End Sub

	Private Sub TwoDMotion32_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode
		' The handler returns early only when no jog is set and the mode is not jog; in every
		' other case, releasing any key clears Jog.
		If Jog = 0 And OpMode <> 2 Then Exit Sub
		Jog = 0
		' Only the single-axis keys stop an axis here, and they stop it whatever JogType is. The
		' diagonal keys only clear Jog, so the thread ends after its current step.
		Select Case KeyCode
			Case Keys.D
				Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
			Case Keys.W
				Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
			Case Keys.A
				Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
			Case Keys.X
				Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
		End Select
	End Sub

	''' <summary>
	''' XRatio splits the span 4 * value * ExFactor between the positive and negative sides. For
	''' example, a value of 100 with XRatio 0.5 gives -100 to 100, and with XRatio 0.75 it gives -50
	''' to 150. With Lock1 checked, Y takes the same scroll value and ratio.
	''' </summary>
	Private Sub SX_Change(ByVal newScrollValue As Integer)
		If Lock1.CheckState = CheckState.Checked Then
			SY.Value = newScrollValue
			'2D Scale
			YRatio = XRatio
		End If
		'From -newScrollValue to +newScrollValue
		Scope.XAxis.Maximum = 2 * newScrollValue * (XRatio) * ExFactor
		Scope.XAxis.Minimum = -2 * newScrollValue * (1 - XRatio) * ExFactor
	End Sub

	''' <summary>
	''' The divisor is the highest value a user can scroll to plus one. For example, Maximum 109 and
	''' LargeChange 10 give 100, so a value of 25 gives XRatio 0.75, and a value of 0 gives XRatio 1
	''' with the whole span above zero.
	''' </summary>
	Private Sub SXO_Change(ByVal newScrollValue As Integer)
		If Lock2.CheckState = CheckState.Checked Then
			SYO.Value = newScrollValue
		End If
		'2D Scale
		XRatio = (SXO.Maximum - SXO.LargeChange + 1 - newScrollValue) / (SXO.Maximum - SXO.LargeChange + 1)
		'From -newScrollValue to +newScrollValue
		Scope.XAxis.Maximum = 2 * SX.Value * (XRatio) * ExFactor
		Scope.XAxis.Minimum = -2 * SX.Value * (1 - XRatio) * ExFactor
	End Sub

	''' <summary>
	''' This mirrors SX_Change for the Y axis; with Lock1 checked, X takes this scroll value and Y's
	''' ratio.
	''' </summary>
	Private Sub SY_Change(ByVal newScrollValue As Integer)
		If Lock1.CheckState = CheckState.Checked Then
			SX.Value = newScrollValue
			'2D Scale
			XRatio = YRatio
		End If
		'From -newScrollValue to +newScrollValue
		Scope.YAxis.Maximum = 2 * newScrollValue * (YRatio) * ExFactor
		Scope.YAxis.Minimum = -2 * newScrollValue * (1 - YRatio) * ExFactor
	End Sub

	''' <summary>
	''' This mirrors SXO_Change: YRatio falls from 1 to near 0 as the offset bar moves right, which
	''' shifts the span downward.
	''' </summary>
	Private Sub SYO_Change(ByVal newScrollValue As Integer)
		If Lock2.CheckState = CheckState.Checked Then
			SXO.Value = newScrollValue
		End If
		'2D Scale
		YRatio = (SYO.Maximum - SYO.LargeChange + 1 - newScrollValue) / (SYO.Maximum - SYO.LargeChange + 1)
		'From -newScrollValue to +newScrollValue
		Scope.YAxis.Maximum = 2 * SY.Value * (YRatio) * ExFactor
		Scope.YAxis.Minimum = -2 * SY.Value * (1 - YRatio) * ExFactor
	End Sub

	''' <summary>
	''' Each numeric handler keeps the last good value when the text is not numeric, so a half-typed
	''' entry leaves the field unchanged.
	''' </summary>
	Private Sub T_ArcDegree_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_ArcDegree.TextChanged
		If IsNumeric(T_ArcDegree.Text) = True Then
			MoveDegree = T_ArcDegree.Text
		End If
	End Sub

	''' <summary>
	''' Str puts a leading space before non-negative numbers, which spaces the axis numbers in the
	''' label. For example, card 1 with pair 0 names axes 4 and 5.
	''' </summary>
	Private Sub T_CardNo_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_CardNo.TextChanged
		cardNo = CInt(T_CardNo.Text)
		Jog_Axis_Lable.Text = ">> Axis Name : Axis " & Str(4 * CInt(T_CardNo.Text) +
		Str(2 * Pair)) & ", Axis " & Str(4 * CInt(T_CardNo.Text) + 2 * Pair + 1)
	End Sub

	Private Sub T_CmdX_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_CmdX.TextChanged
		If IsNumeric(T_CmdX.Text) = True Then
			CmdX = CDbl(T_CmdX.Text)
		End If
	End Sub

	Private Sub T_CmdY_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_CmdY.TextChanged
		If IsNumeric(T_CmdY.Text) = True Then
			CmdY = T_CmdY.Text
		End If
	End Sub

	Private Sub T_DivAxis_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_DivAxis.TextChanged
		If IsNumeric(T_DivAxis.Text) = True Then
			DivAxis = T_DivAxis.Text
		End If
	End Sub

	Private Sub T_DivDegree_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_DivDegree.TextChanged
		If IsNumeric(T_DivDegree.Text) = True Then
			DivDegree = CDbl(T_DivDegree.Text)
		End If
	End Sub

	Private Sub T_JogMax_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_JogMax.TextChanged
		If IsNumeric(T_JogMax.Text) = True Then
			MaxSpeedLimit = T_JogMax.Text
		End If
	End Sub

	Private Sub T_MVel_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_MVel.TextChanged
		If IsNumeric(T_MVel.Text) = True Then
			MVel = CDbl(T_MVel.Text)
		End If
	End Sub

	''' <summary>
	''' RoomFactor is the box value divided by 10 and rounded by CInt. For example, 20 gives 2, 25
	''' gives 2 (CInt rounds halves to even) and 4 gives 0.
	''' </summary>
	Private Sub T_Room_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_Room.TextChanged
		If IsNumeric(T_Room.Text) = True Then
			RoomFactor = CInt(T_Room.Text / 10)
		End If
	End Sub

	''' <summary>
	''' Writing "5" raises TextChanged again, and that second call takes the numeric branch, so
	''' StepSize is set from the reset text.
	''' </summary>
	Private Sub T_Step_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_Step.TextChanged
		If IsNumeric(T_Step.Text) = True Then
			StepSize = T_Step.Text
		Else
			T_Step.Text = "5"
			StepSize = T_Step.Text
		End If
	End Sub

	Private Sub T_SVel_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_SVel.TextChanged
		If IsNumeric(T_SVel.Text) = True Then
			SVel = CDbl(T_SVel.Text)
		End If
	End Sub

	Private Sub T_Tacc_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles T_Tacc.TextChanged
		If IsNumeric(T_Tacc.Text) = True Then
			Tacc = T_Tacc.Text
		End If
	End Sub

	''' <summary>
	''' The timer acts only for one card type string and only after Load has set IsInitializing.
	''' Each tick reads both axes and shows them.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim TempPos() As Double
		If ChoiceCardType = "PCI-8132" Then
			If Not DefInstance.IsInitializing Then Exit Sub
			ReDim TempPos(1)
			Pci_8134.get_position(4 * cardNo + 2 * Pair, CurPosX)
			Pci_8134.get_position(4 * cardNo + 2 * Pair + 1, CurPosY)
			T_CurX.Text = Str(CurPosX)
			T_CurY.Text = Str(CurPosY)
			' In jog mode the graph shows only the current point. It is redrawn while the jog
			' thread runs (JogStart) and after the thread ends, as long as either axis is still
			' moving (motion_done returns 0).
			If OpMode = 2 Then
				If JogStart = True Then
					TempPos(0) = CurPosX
					TempPos(1) = CurPosY
					Scope.ClearPlots()
					Scope.PlotXY(TempPos, 0)
				ElseIf Pci_8134.motion_done(4 * cardNo + 2 * Pair) = 0 Or Pci_8134.motion_done(4 * cardNo + 2 * Pair + 1) = 0 Then
					TempPos(0) = CurPosX
					TempPos(1) = CurPosY
					Scope.ClearPlots()
					Scope.PlotXY(TempPos, 0)
				End If
			ElseIf InterStart = True Then
				' Point 0 is the start of the move; later ticks append the live position.
				' pathPointCount stops at 10000, after which each tick overwrites the last pair.
				If pathPointCount = 0 Then
					PathPoints(0) = StartX
					PathPoints(1) = StartY
				Else
					PathPoints(2 * pathPointCount) = CurPosX
					PathPoints(2 * pathPointCount + 1) = CurPosY
					Scope.PlotXY(PathPoints, 1)
				End If
				If pathPointCount < 10000 Then pathPointCount += 1
				' Grow by one pair so the next tick's pair at 2 * pathPointCount already exists.
				ReDim Preserve PathPoints(2 * pathPointCount + 1)
			End If 'If OpMode = 2 Then ElseIf...
		Else
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Each scroll handler acts only on EndScroll, so the graph rescales once when the thumb is
	''' released and not during a drag.
	''' </summary>
	Private Sub HScroll1_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				HScroll1_Change(eventArgs.NewValue)
		End Select
	End Sub

	Private Sub SX_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SX.Scroll
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				SX_Change(eventArgs.NewValue)
		End Select
	End Sub

	Private Sub SXO_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SXO.Scroll
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				SXO_Change(eventArgs.NewValue)
		End Select
	End Sub

	Private Sub SY_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SY.Scroll
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				SY_Change(eventArgs.NewValue)
		End Select
	End Sub

	Private Sub SYO_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SYO.Scroll
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				SYO_Change(eventArgs.NewValue)
		End Select
	End Sub

	Private Sub HScroll1_Change(ByVal newScrollValue As Integer)
		' The scroll bar picks the card; T_CardNo_TextChanged then sets cardNo and the axis label.
		T_CardNo.Text = CStr(newScrollValue)
	End Sub

	Private Sub TwoDMotion32_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The text boxes have already set the speeds, step and commands through their TextChanged
		' handlers while the designer filled them in.
		' The jog thread and the guards read this window through DefInstance.
		DefInstance = Me
		' g is the form's Graphics object, passed to the pixel and twip conversions for their DPI.
		g = Me.CreateGraphics()
		' Ratios of 0.5 centre both graph axes on zero; ExFactor 1 means no zoom.
		XRatio = 0.5
		YRatio = 0.5
		ExFactor = 1
		Page = 0
		HomeSel = 0
		StopButton = False
		RunButton = False
		InterStart = False
		DBoolean1.Caption = "Run"
		DBoolean2.Caption = "Stop"
		' Continuous jog is the checked type, so releasing a jog button or key stops the axis.
		JogType = 2
		' The graph spans the scroll bars' ranges from the start, and the axis label names the pair
		' checked.
		SX_Change(SX.Value)
		SY_Change(SY.Value)
		T_CardNo_TextChanged(T_CardNo, eventArgs)
		' Set last so the timer and guarded handlers respond only once setup is complete.
		DefInstance.IsInitializing = True
	End Sub

	''' <summary>
	''' Clearing IsInitializing makes the timer and the homing buttons return at once after the form
	''' closes.
	''' </summary>
	Private Sub TwoDMotion32_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Clearing Jog ends the jog thread loop; then both axes of the pair are stopped.
		Jog = 0
		Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
		Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
		bolTwoDMotion32a = False
		DefInstance.IsInitializing = False
	End Sub

	''' <summary>
	''' Abs makes both speeds positive whatever sign was typed, so this button always homes forward.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		' HomeSel 0 homes the X axis of the pair and 1 the Y axis, only while that axis is idle.
		If Pci_8134.motion_done(4 * cardNo + 2 * Pair + HomeSel) <> 0 Then
			Pci_8134.home_move(4 * cardNo + 2 * Pair + HomeSel, System.Math.Abs(CDbl(SVel)), System.Math.Abs(CDbl(MVel)), Tacc)
		End If
	End Sub

	Private Sub Command4_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		' Both speeds are made negative for the backward direction.
		If Pci_8134.motion_done(4 * cardNo + 2 * Pair + HomeSel) <> 0 Then
			Pci_8134.home_move(4 * cardNo + 2 * Pair + HomeSel, -System.Math.Abs(CDbl(SVel)), -System.Math.Abs(CDbl(MVel)), Tacc)
		End If
	End Sub

	''' <summary>
	''' Run starts one linear or arc move on its own thread, as the jog keys start JogThread32: only in
	''' mode 0 or 1 and while both axes of the pair are done. The timer draws the path from StartX,
	''' StartY.
	''' </summary>
	Private Sub DBoolean1_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean1.MouseDownEvent
		' RunButton blocks a second start until the button is released. A move starts only when
		' neither axis is in motion, and the button is shown pressed even if no move starts.
		If RunButton = True Then Exit Sub
		If OpMode < 2 And Pci_8134.motion_done(4 * cardNo + 2 * Pair) <> 0 And Pci_8134.motion_done(4 * cardNo + 2 * Pair + 1) <> 0 Then
			StartX = CurPosX
			StartY = CurPosY
			' The path buffer is reset to a single pair so that the timer's first tick can store
			' the start point at index 0.
			pathPointCount = 0
			ReDim PathPoints(1)
			If hInterThread Then CloseHandle(hInterThread)
			hInterThread = CreateThread(0, 0, InterRoutine, 0, 0, iThreadID)
			RunButton = True
		End If
		DBoolean1.SetState(0, True)
	End Sub

	Private Sub DBoolean1_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean1.MouseUpEvent
		RunButton = False
		DBoolean1.SetState(0, False)
	End Sub

	Private Sub DBoolean2_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean2.MouseDownEvent
		' StopButton lets a held button stop the axes only once, until MouseUp clears it.
		If StopButton = False Then
			' Clears any jog, then stops both axes of the pair; a stopped line or arc ends
			' InterThread32's call.
			Jog = 0
			Pci_8134.v_stop(4 * cardNo + 2 * Pair, 0.1)
			Pci_8134.v_stop(4 * cardNo + 2 * Pair + 1, 0.1)
			StopButton = True
			DBoolean2.SetState(0, True)
		End If
	End Sub

	Private Sub DBoolean2_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean2.MouseUpEvent
		StopButton = False
		DBoolean2.SetState(0, False)
	End Sub

	Private Sub Option_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged
		' Both radio buttons raise CheckedChanged on check and on uncheck; only the newly checked
		' one acts. Its index in the array becomes Pair.
		If eventSender.Checked Then
			' X-Y (Option1) is pair 0, axes 0 and 1 of the card; Z-U (Option2) is pair 1, axes 2
			' and 3. The axis label follows.
			Pair = Array.IndexOf({Option1, Option2}, eventSender)
			T_CardNo_TextChanged(T_CardNo, eventArgs)
		End If
	End Sub

	Private Sub B_CJog_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles B_CJog.CheckedChanged
		' Continuous jog has no step size, so the step box is disabled; incremental jog enables
		' it.
		If eventSender.Checked Then
			JogType = 2
			T_Step.Enabled = False
		End If
	End Sub

	Private Sub B_IJog_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles B_IJog.CheckedChanged
		If eventSender.Checked Then
			JogType = 1
			T_Step.Enabled = True
		End If
	End Sub

	''' <summary>
	''' This works in any mode, even while an axis is moving.
	''' </summary>
	Private Sub C_Clear_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles C_Clear.Click
		' Zeroes the position of both axes of the pair and clears the plot.
		Pci_8134.set_position(4 * cardNo + 2 * Pair, 0)
		Pci_8134.set_position(4 * cardNo + 2 * Pair + 1, 0)
		Scope.ClearPlots()
	End Sub

	Private Sub Close_Renamed_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		Me.Close()
	End Sub

	' Zoom In divides the span of both graph axes by RoomFactor (T_Room / 10); Zoom Out multiplies it.
	Private Sub Command2_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		' For example, ExFactor 1 with RoomFactor 2 becomes 0.5, so SX_Change and SY_Change redraw
		' both axes at half the span.
		ExFactor = ExFactor / RoomFactor
		SX_Change(SX.Value)
		SY_Change(SY.Value)
	End Sub

	Private Sub Command3_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		ExFactor = ExFactor * RoomFactor
		SX_Change(SX.Value)
		SY_Change(SY.Value)
	End Sub

	Private Sub O_HX_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles O_HX.CheckedChanged
		If eventSender.Checked Then
			HomeSel = 0
		End If
	End Sub

	Private Sub O_HY_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles O_HY.CheckedChanged
		If eventSender.Checked Then
			HomeSel = 1
		End If
	End Sub

	Private Sub O_Mode0_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles O_Mode0.CheckedChanged
		If eventSender.Checked Then
			' Linear move: homing and interpolation settings are open, the jog frames are not.
			OpMode = 0
			Frame12.Enabled = True
			Frame3.Enabled = False
			Frame11.Enabled = False
			Frame6.Enabled = False
			Frame1.Enabled = True
		End If
	End Sub

	Private Sub O_Mode1_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles O_Mode1.CheckedChanged
		If eventSender.Checked Then
			' Circular move: the same frames as the linear move.
			OpMode = 1
			Frame12.Enabled = True
			Frame3.Enabled = False
			Frame11.Enabled = False
			Frame6.Enabled = False
			Frame1.Enabled = True
		End If
	End Sub

	Private Sub O_Mode2_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles O_Mode2.CheckedChanged
		If eventSender.Checked Then
			' Jog: only OpMode 2 lets the jog keys and buttons start a jog.
			OpMode = 2
			Frame12.Enabled = False
			Frame3.Enabled = True
			Frame11.Enabled = True
			Frame6.Enabled = True
			Frame1.Enabled = False
		End If
	End Sub

	' The four C_J buttons run the diagonal step jogs of the E, Q, Z and C keys: 1 X+Y+, 2 X-Y+,
	' 3 X-Y-, 4 X+Y-. Releasing the button clears Jog, so the thread finishes its last step.
	Private Sub C_J1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J1.MouseDown
		' These use the same guards as the keys: jog mode only, and no jog already running.
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		If hJogThread Then CloseHandle(hJogThread)
		Jog = 1
		hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
	End Sub

	Private Sub C_J2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J2.MouseDown
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		If hJogThread Then CloseHandle(hJogThread)
		Jog = 2
		hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
	End Sub

	Private Sub C_J3_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J3.MouseDown
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		If hJogThread Then CloseHandle(hJogThread)
		Jog = 3
		hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
	End Sub

	Private Sub C_J4_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J4.MouseDown
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		If hJogThread Then CloseHandle(hJogThread)
		Jog = 4
		hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
	End Sub

	' X+, Y+, X- and Y- run the single-axis jogs of the D, W, A and X keys (Jog 5 to 8); their
	' MouseUp handlers clear Jog and stop the axis.
	Private Sub C_XY_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseDown, C_YF.MouseDown, C_XB.MouseDown, C_YB.MouseDown
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		If hJogThread Then CloseHandle(hJogThread)
		' The array order maps C_XF, C_YF, C_XB and C_YB to Jog 5, 6, 7 and 8: X+, Y+, X- and Y-.
		Jog = 5 + Array.IndexOf({C_XF, C_YF, C_XB, C_YB}, eventSender)
		hJogThread = CreateThread(0, 0, JogRoutine, 0, 0, ThreadID)
	End Sub

	''' <summary>
	''' For a diagonal jog, releasing only clears Jog; the thread's last move_xy or move_zu target
	''' still completes.
	''' </summary>
	Private Sub C_J1_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J1.MouseUp
		Jog = 0
	End Sub

	Private Sub C_J2_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J2.MouseUp
		Jog = 0
	End Sub

	Private Sub C_J3_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J3.MouseUp
		Jog = 0
	End Sub

	Private Sub C_J4_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_J4.MouseUp
		Jog = 0
	End Sub

	''' <summary>
	''' The jog thread reads its settings from the window once, then loops every 200 ms until Jog
	''' becomes 0. Because Jog is read on each pass, its value when the loop starts picks the
	''' motion. JogStart is set only after the numeric check, so an early exit leaves the timer's
	''' jog plotting alone.
	''' </summary>
	Public Function JogThread32(ByVal temp As Integer) As Integer
		' An empty or non-numeric jog box starts no jog.
		If Not (IsNumeric(DefInstance.T_JogSVel.Text) And IsNumeric(DefInstance.T_JogMVel.Text) And IsNumeric(DefInstance.T_JogTacc.Text) And IsNumeric(DefInstance.T_JogMax.Text)) Then Exit Function
		JogStart = True
		Dim AxisFlag As Boolean = False
		Dim JogCardNo As Integer = CInt(DefInstance.T_CardNo.Text)
		Dim JogX As Object = CDbl(DefInstance.T_CurX.Text)
		Dim JogY As Double = CDbl(DefInstance.T_CurY.Text)
		Dim MVel32, SVel32 As Object
		Dim Tacc32 As Double
		SVel32 = CDbl(DefInstance.T_JogSVel.Text)
		MVel32 = CDbl(DefInstance.T_JogMVel.Text)
		Tacc32 = CDbl(DefInstance.T_JogTacc.Text)
		MaxSpeedLimit = CDbl(DefInstance.T_JogMax.Text)
		Dim n As Integer
		n = 1
		While Jog <> 0
			' Each diagonal pass sends a new absolute target one StepSize further on both axes
			' from the last target, without waiting for the earlier move to finish. For example,
			' from (0, 0) with StepSize 5 under Jog 1, the targets are (5, 5), (10, 10) and so on.
			' move_xy and move_zu take the card number, not an axis number.
			If Jog < 5 Then
				Pci_8134.set_move_speed(SVel32, MVel32)
				Pci_8134.set_move_accel(Tacc32)
				Select Case Jog
					Case 1
						If Pair = 0 Then
							Pci_8134.move_xy(JogCardNo, JogX + StepSize, JogY + StepSize)
						Else
							Pci_8134.move_zu(JogCardNo, JogX + StepSize, JogY + StepSize)
						End If
						JogX = JogX + StepSize
						JogY = JogY + StepSize
					Case 2
						If Pair = 0 Then
							Pci_8134.move_xy(JogCardNo, JogX - StepSize, JogY + StepSize)
						Else
							Pci_8134.move_zu(JogCardNo, JogX - StepSize, JogY + StepSize)
						End If
						JogX = JogX - StepSize
						JogY = JogY + StepSize
					Case 3
						If Pair = 0 Then
							Pci_8134.move_xy(JogCardNo, JogX - StepSize, JogY - StepSize)
						Else
							Pci_8134.move_zu(JogCardNo, JogX - StepSize, JogY - StepSize)
						End If
						JogX = JogX - StepSize
						JogY = JogY - StepSize
					Case 4
						If Pair = 0 Then
							Pci_8134.move_xy(JogCardNo, JogX + StepSize, JogY - StepSize)
						Else
							Pci_8134.move_zu(JogCardNo, JogX + StepSize, JogY - StepSize)
						End If
						JogX = JogX + StepSize
						JogY = JogY - StepSize
				End Select
			Else
				Select Case Jog
					Case 5
						If JogType = 1 Then
							' One step of StepSize once the axis is done; holding the key steps on.
							If Pci_8134.motion_done(4 * JogCardNo + 2 * Pair) <> 0 Then Pci_8134.start_r_move(4 * JogCardNo + 2 * Pair, StepSize, SVel32, MVel32, Tacc32)
						Else
							' AxisFlag makes sv_move start the axis only once per jog. Every 200
							' ms after that, v_change raises the speed to MVel * n^2 while that
							' value stays below MaxSpeedLimit. For example, MVel 1000 with limit
							' 20000 gives 1000, 4000, 9000 and 16000, after which the speed holds
							' at 16000.
							If Not AxisFlag Then
								Pci_8134.sv_move(4 * JogCardNo + 2 * Pair, SVel32, MVel32, Tacc32, Tacc32)
							End If
							AxisFlag = True
							If MVel32 * (n ^ 2) < MaxSpeedLimit Then
								Pci_8134.v_change(4 * JogCardNo + 2 * Pair, MVel32 * (n ^ 2), Tacc32)
								n += 1
							End If
						End If
					Case 6
						If JogType = 1 Then
							If Pci_8134.motion_done(4 * JogCardNo + 2 * Pair + 1) <> 0 Then Pci_8134.start_r_move(4 * JogCardNo + 2 * Pair + 1, StepSize, SVel32, MVel32, Tacc32)
						Else
							If Not AxisFlag Then
								Pci_8134.sv_move(4 * JogCardNo + 2 * Pair + 1, SVel32, MVel32, Tacc32, Tacc32)
							End If
							AxisFlag = True
							If MVel32 * (n ^ 2) < MaxSpeedLimit Then
								Pci_8134.v_change(4 * JogCardNo + 2 * Pair + 1, MVel32 * (n ^ 2), Tacc32)
								n += 1
							End If
						End If
					Case 7
						If JogType = 1 Then
							If Pci_8134.motion_done(4 * JogCardNo + 2 * Pair) <> 0 Then Pci_8134.start_r_move(4 * JogCardNo + 2 * Pair, -StepSize, SVel32, MVel32, Tacc32)
						Else
							If Not AxisFlag Then
								' The negative directions negate the speeds but compare the
								' positive MVel32 * n^2 against the limit, so the same speed steps
								' apply in both directions.
								Pci_8134.sv_move(4 * JogCardNo + 2 * Pair, -SVel32, -MVel32, Tacc32, Tacc32)
							End If
							AxisFlag = True
							If MVel32 * (n ^ 2) < MaxSpeedLimit Then
								Pci_8134.v_change(4 * JogCardNo + 2 * Pair, -MVel32 * (n ^ 2), Tacc32)
								n += 1
							End If
						End If
					Case 8
						If JogType = 1 Then
							If Pci_8134.motion_done(4 * JogCardNo + 2 * Pair + 1) <> 0 Then Pci_8134.start_r_move(4 * JogCardNo + 2 * Pair + 1, -StepSize, SVel32, MVel32, Tacc32)
						Else
							If Not AxisFlag Then
								Pci_8134.sv_move(4 * JogCardNo + 2 * Pair + 1, -SVel32, -MVel32, Tacc32, Tacc32)
							End If
							AxisFlag = True
							If MVel32 * (n ^ 2) < MaxSpeedLimit Then
								Pci_8134.v_change(4 * JogCardNo + 2 * Pair + 1, -MVel32 * (n ^ 2), Tacc32)
								n += 1
							End If
						End If
				End Select
			End If
			Thread.Sleep(200)
		End While
		' Clearing JogStart lets the timer stop redrawing once both axes report done.
		JogStart = False
	End Function

	''' <summary>
	''' The interpolation thread reads OpMode, Pair, the targets and the speeds when it starts.
	''' InterStart stays True for as long as the move call runs, and that is the window in which the
	''' timer records the path.
	''' </summary>
	Public Function InterThread32(ByVal temp As Integer) As Integer
		InterStart = True
		Pci_8134.set_move_speed(SVel, MVel)
		Pci_8134.set_move_accel(Tacc)
		Select Case OpMode
			Case 0 'Linear Move
				Select Case Pair
					Case 0
						Pci_8134.move_xy(cardNo, CmdX, CmdY)
					Case 1
						Pci_8134.move_zu(cardNo, CmdX, CmdY)
				End Select
			Case 1 'Circular Motion
				' The arc division settings and the optimization flag are sent before every arc.
				' CheckState passes 0 when unchecked and 1 when checked.
				Pci_8134.set_arc_division(DivAxis, DivDegree)
				Pci_8134.arc_optimization(DefInstance.CK_Optimize.CheckState)
				Select Case Pair
					Case 0
						Pci_8134.arc_xy(cardNo, CmdX, CmdY, MoveDegree)
					Case 1
						Pci_8134.arc_zu(cardNo, CmdX, CmdY, MoveDegree)
				End Select
		End Select
		InterStart = False
	End Function

	Public Function PixelsToTwipsX(ByVal p As Single, ByVal gSDG As System.Drawing.Graphics) As Single
		' There are 1440 twips to an inch, so at 96 DPI one pixel is 15 twips.
		PixelsToTwipsX = p * (1440 / gSDG.DpiX)
	End Function

	Public Function PixelsToTwipsY(ByVal p As Single, ByVal gSDG As System.Drawing.Graphics) As Single
		PixelsToTwipsY = p * (1440 / gSDG.DpiY)
	End Function

	Public Function TwipsToPixelsX(ByVal t As Single, ByVal gSDG As System.Drawing.Graphics) As Single
		TwipsToPixelsX = t / (1440 / gSDG.DpiX)
		' This disposes the Graphics it is given, so a caller must not reuse that object,
		' including the form's g, after the call.
		gSDG.Dispose()
	End Function

	Public Function TwipsToPixelsY(ByVal t As Single, ByVal gSDG As System.Drawing.Graphics) As Single
		TwipsToPixelsY = t / (1440 / gSDG.DpiY)
		gSDG.Dispose()
	End Function
End Class
