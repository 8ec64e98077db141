' Drives a two-axis jog and motion panel for a PCI-8174 card. Button, key and radio handlers write
' shared fields such as Jog, JogType, OpMode, HomeSel, RunButton and StopButton, and call the
' card's stop, home and position routines for the two selected axes. Timer1_Tick polls the card
' for command and actual positions, speeds and motion status, shows them, records the path into
' the PPdata arrays, and plots or replays it on the Scope. Load must run first: it picks the card
' and axes, loads the configuration with timer and text handlers held off, starts the two worker
' threads, and only at its end sets IsInitializing, which most handlers need before they act.
' Closing stops both axes, aborts the threads and clears the flag again.
Partial Class TwoDMotion74
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Returns one shared form, building a new one when none exists or the last one was disposed;
	''' m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As TwoDMotion74
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New TwoDMotion74
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As TwoDMotion74)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' Handlers treat True as the form being loaded and live: Load sets it at its very end and
	''' closing clears it, so gated handlers ignore events raised while controls are being filled.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
#End Region

	Private Sub B_CJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_CJog.CheckedChanged
		' JogType 2 is the mode whose button and key releases issue a slow-down stop, and it has
		' no use for the step box, so T_Step is disabled.
		If eventSender.Checked Then
			JogType = 2
			T_Step.Enabled = False
		End If
	End Sub

	Private Sub B_IJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_IJog.CheckedChanged
		If eventSender.Checked Then
			' JogType 1 enables the step size box; mouse and key releases then only clear Jog and
			' issue no slow-down stop.
			JogType = 1
			T_Step.Enabled = True
		End If
	End Sub

	Private Sub C_Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear.Click
		' Zeroes the position of both axes and restarts the path record, so the cleared plot
		' begins from the new origin.
		PCI_8174.B_8174_set_position(intChoiceAxisNo1, 0)
		PCI_8174.B_8174_set_position(intChoiceAxisNo2, 0)

		PPdataCount = 0

		Scope.ClearPlots()
	End Sub

	Private Sub Home_Forward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Forward.Click
		Dim motionDone As Integer

		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If

		' HomeSel picks the axis: 0 homes the first axis, 1 the axis after it. Homing starts only
		' when that axis reports status 0, the same idle check used by the run button and the
		' timer.
		motionDone = PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1 + HomeSel))
		If motionDone = 0 Then
			' Absolute values make the start and maximum speeds positive, so the sign stored in
			' the card settings does not matter for forward homing.
			PCI_8174.B_8174_home_move(CShort(intChoiceAxisNo1 + HomeSel), Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
	End Sub

	Private Sub Home_Backward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Backward.Click
		Dim motionDone As Integer

		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If

		motionDone = PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1 + HomeSel))
		If motionDone = 0 Then
			' Negating the absolute speeds makes the home search run in the negative direction
			' whatever sign the stored values have.
			PCI_8174.B_8174_home_move(CShort(intChoiceAxisNo1 + HomeSel), -Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), -Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
	End Sub

	Private Sub DBoolean1_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean1.MouseDownEvent
		' RunButton stays True until mouse up, so a held button is not armed again. StartX and
		' StartY take the feedback position that the timer last stored in CurPosX and CurPosY.
		If Not RunButton Then
			StartX = CurPosX
			StartY = CurPosY

			' Run is armed only if both axes report status 0; otherwise the button still looks
			' pressed but RunButton stays False.
			If PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
				RunButton = True
			End If

			DBoolean1.SetState(0, -1)
		End If
	End Sub

	Private Sub DBoolean1_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean1.MouseUpEvent
		RunButton = False
		' Releasing returns the button to its unpressed look and disarms the run request.
		DBoolean1.SetState(0, 0)
	End Sub

	Private Sub DBoolean2_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean2.MouseDownEvent
		' StopButton latches while the button is held, so repeated mouse-down events do not issue
		' the stops again; mouse up clears it.
		If StopButton = False Then

			' Jog is reset to 0, the same no-jog code that the release handlers write.
			Jog = 0
			' An axis whose motion_done is 10 is stopped with emg_stop. Any other status gets a
			' slow-down stop using the T_Tdec time.
			If PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1)) = 10 Then
				PCI_8174.B_8174_emg_stop(CShort(intChoiceAxisNo1))
			Else
				PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), CDbl(T_Tdec.Text))
			End If

			If PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo2)) = 10 Then
				PCI_8174.B_8174_emg_stop(CShort(intChoiceAxisNo2))
			Else
				PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), CDbl(T_Tdec.Text))
			End If

			StopButton = True
			DBoolean2.SetState(0, -1)
		End If
	End Sub

	Private Sub DBoolean2_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean2.MouseUpEvent
		StopButton = False
		DBoolean2.SetState(0, 0)
	End Sub

	Private Sub TwoDMotion74_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Uses the last card and its first two axes, counting four axes per card: with
		' MAX_CARDS_PCI_8174 of 2, the card index is 1 and the axes are 4 and 5.
		intChoiceCardNo1 = MAX_CARDS_PCI_8174 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8174 - 1) * 4

		intChoiceCardNo2 = MAX_CARDS_PCI_8174 - 1
		intChoiceAxisNo2 = ((MAX_CARDS_PCI_8174 - 1) * 4) + 1

		Load_Config74()
		' para_flag 1 makes the speed and acceleration text handlers return while DisplayData
		' fills the boxes, and bolInRWData makes Timer1_Tick skip its card reads during
		' Button1_Click.
		para_flag = 1
		DisplayData()
		bolInRWData = True
		Button1_Click(eventSender, eventArgs)
		bolcenter = False
		bolInRWData = False
		para_flag = 0

		DBoolean1.InternalTest(144020276)
		DBoolean2.InternalTest(144020276)
		DBoolean1.Caption = "Run"
		DBoolean2.Caption = "Stop"

		XRatio = 0.5
		YRatio = 0.5
		StepSize = 5
		Page = 0
		' Starts in OpMode 2 with the same frame layout that O_Mode2 sets, with the mode frame
		' disabled.
		OpMode = 2

		Frm_Home.Enabled = False
		Frm_Jog_Command.Enabled = True
		Frm_Jog_Type.Enabled = True
		Frm_Vel_Profile.Enabled = False
		Frm_DIR.Enabled = False
		Frm_Jog_Setting.Enabled = True
		Frm_Interpolation_Parameters.Enabled = False
		Frm_Distance.Enabled = False
		Frm_Pos_Dist.Enabled = False

		cbo_Operation_Mode.SelectedIndex = 1
		Frm_Operation_Mode.Enabled = False

		HomeSel = 0

		CmdX = CDbl(T_CmdX.Text)
		CmdY = CDbl(T_CmdX.Text)

		StopButton = False
		RunButton = False
		InterStart = False

		JogType = 2

		' Reads both command boxes into CmdX and CmdY; after this, the T_CmdX and T_CmdY handlers
		' keep the two values current.
		CmdX = CDbl(T_CmdX.Text)
		CmdY = CDbl(T_CmdY.Text)

		' The worker threads start before IsInitializing is set, so they run while gated handlers
		' still ignore events.
		Thread_InterThread32.Start()
		Thread_JogThread32.Start()


		' From here on, timer ticks and gated handlers act.
		DefInstance.IsInitializing = True
	End Sub

	Private Sub TwoDMotion74_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Brings both axes to a slow-down stop over 0.1 before the threads are aborted and the
		' flags are cleared.
		PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
		PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)

		Thread_InterThread32.Abort()
		Thread_JogThread32.Abort()


		bolTwoDMotion74a = False
		DefInstance.IsInitializing = False
	End Sub

	Private Sub O_HX_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HX.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If

		' CheckedChanged fires both for the radio button being cleared and for the one being set;
		' acting only when Checked is True keeps HomeSel from flipping back.
		If eventSender.Checked Then
			HomeSel = 0
		End If
	End Sub

	Private Sub O_HY_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HY.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If

		If eventSender.Checked Then
			HomeSel = 1
		End If
	End Sub

	Private Sub O_Mode0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode0.CheckedChanged
		If eventSender.Checked Then
			' OpMode 0 enables the homing, velocity profile, interpolation and distance frames and
			' disables the jog frames; the distance labels follow the absolute or relative choice
			' in cbo_Operation_Mode.
			OpMode = 0

			Frm_Home.Enabled = True
			Frm_Jog_Command.Enabled = False
			Frm_Jog_Type.Enabled = False
			Frm_Vel_Profile.Enabled = True
			Frm_Operation_Mode.Enabled = True
			Frm_DIR.Enabled = False
			Frm_Jog_Setting.Enabled = False
			Frm_Interpolation_Parameters.Enabled = True
			Frm_Distance.Enabled = True
			Frm_Pos_Dist.Enabled = False

			' Index 0 labels the two fields as target positions; any other index labels them as
			' distances.
			If cbo_Operation_Mode.SelectedIndex = 0 Then ' Absolute 
				labDistance1.Text = "Position X:"
				labDistance2.Text = "Position Y:"
			Else
				labDistance1.Text = "Distance X:"
				labDistance2.Text = "Distance Y:"
			End If

		End If
	End Sub

	Private Sub O_Mode1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode1.CheckedChanged
		If eventSender.Checked Then
			' OpMode 1 enables the same frames as OpMode 0 plus the direction and center-position
			' frames, whose labels also switch between absolute and relative wording.
			OpMode = 1
			Frm_Home.Enabled = True
			Frm_Jog_Command.Enabled = False
			Frm_Jog_Type.Enabled = False
			Frm_Vel_Profile.Enabled = True
			Frm_Operation_Mode.Enabled = True
			Frm_DIR.Enabled = True
			Frm_Jog_Setting.Enabled = False
			Frm_Interpolation_Parameters.Enabled = True
			Frm_Distance.Enabled = True
			Frm_Pos_Dist.Enabled = True

			If cbo_Operation_Mode.SelectedIndex = 0 Then ' Absolute 
				labDistance1.Text = "ABS EndPos X:"
				labDistance2.Text = "ABS EndPos Y:"
				labPos_Center_X.Text = "ABS Center X:"
				labPos_Center_Y.Text = "ABS Center Y:"
			Else
				labDistance1.Text = "Dis EndPos X:"
				labDistance2.Text = "Dis EndPos Y:"
				labPos_Center_X.Text = "Dis Center X:"
				labPos_Center_Y.Text = "Dis Center Y:"
			End If

		End If
	End Sub

	Private Sub O_Mode2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode2.CheckedChanged
		If eventSender.Checked Then
			' OpMode 2 restores the jog layout that Load starts with and locks out the homing and
			' interpolation settings.
			OpMode = 2

			Frm_Home.Enabled = False
			Frm_Jog_Command.Enabled = True
			Frm_Jog_Type.Enabled = True
			Frm_Vel_Profile.Enabled = False
			Frm_Operation_Mode.Enabled = False
			Frm_DIR.Enabled = False
			Frm_Jog_Setting.Enabled = True
			Frm_Interpolation_Parameters.Enabled = False
			Frm_Distance.Enabled = False
			Frm_Pos_Dist.Enabled = False
		End If
	End Sub

	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If

		Static prevTabIndex As Integer = SSTab1.SelectedIndex

		' Page toggles between 0 and 1 on each accepted tab change rather than copying
		' SelectedIndex.
		If Page = 0 Then Page = 1 Else Page = 0

		prevTabIndex = SSTab1.SelectedIndex
	End Sub

	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' These are also cleared in TwoDMotion74_Closed. Doing it before Close stops timer ticks and
		' handlers from acting during teardown.
		bolTwoDMotion74a = False
		DefInstance.IsInitializing = False
		Me.Close()
	End Sub

	Private Sub C_XB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseDown
		' Mouse down on a jog arrow sets a direction code only in OpMode 2; the codes match the
		' keyboard: 7 for A, 5 for D, 8 for X and 6 for W. A right click also opens the help text
		' for the button.
		If OpMode = 2 Then
			Jog = 7
		End If

		If e.Button = Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("C_XB")
		End If

	End Sub

	Private Sub C_XF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseDown

		If OpMode = 2 Then
			Jog = 5
		End If

		If e.Button = Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("C_XF")
		End If


	End Sub

	Private Sub C_YB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseDown

		If OpMode = 2 Then
			Jog = 8
		End If

		If e.Button = Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("C_YB")
		End If


	End Sub

	Private Sub C_YF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseDown
		If OpMode = 2 Then
			Jog = 6
		End If

		If e.Button = Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("C_YF")
		End If
	End Sub

	Private Sub C_XF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseUp
		' Any release ends the jog request; with JogType 2 the first axis is also brought to a
		' slow-down stop over 0.1.
		Jog = 0

		If JogType = 2 Then
			PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
		End If
	End Sub

	Private Sub C_YF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseUp
		' The Y arrows stop the second axis and the X arrows stop the first.
		Jog = 0
		If JogType = 2 Then
			PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
		End If
	End Sub

	Private Sub C_XB_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseUp
		Jog = 0
		If JogType = 2 Then
			PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
		End If
	End Sub

	Private Sub C_YB_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseUp
		Jog = 0
		If JogType = 2 Then
			PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
		End If
	End Sub

	Private Sub TwoDMotion74_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Jog is cleared on every key down, so only a listed key in OpMode 2 leaves a nonzero
		' code; any other key ends a keyboard jog request.
		Dim KeyCode As Integer = eventArgs.KeyCode

		Jog = 0

		If OpMode = 2 Then
			If Jog = 0 Then
				' E, Q, Z and C give codes 1 to 4, and D, W, A and X give codes 5 to 8, the same
				' codes that the arrow buttons use.
				Select Case KeyCode
					Case System.Windows.Forms.Keys.E
						Jog = 1
					Case System.Windows.Forms.Keys.Q
						Jog = 2
					Case System.Windows.Forms.Keys.Z
						Jog = 3
					Case System.Windows.Forms.Keys.C
						Jog = 4
					Case System.Windows.Forms.Keys.D
						Jog = 5
					Case System.Windows.Forms.Keys.W
						Jog = 6
					Case System.Windows.Forms.Keys.A
						Jog = 7
					Case System.Windows.Forms.Keys.X
						Jog = 8
					Case Else
						' ignore rest.
				End Select
			End If
		End If

	End Sub

	Private Sub TwoDMotion74_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode

		' The keys E, Q, Z and C, which give codes 1 to 4, stop both axes. D and A stop only the
		' first axis, and W and X only the second, matching the single-axis arrow buttons.
		If Jog <> 0 OrElse OpMode = 2 Then
			Jog = 0
			If JogType = 2 Then
				Select Case KeyCode
					Case System.Windows.Forms.Keys.E
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case System.Windows.Forms.Keys.Q
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case System.Windows.Forms.Keys.Z
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case System.Windows.Forms.Keys.C
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case System.Windows.Forms.Keys.D
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
					Case System.Windows.Forms.Keys.W
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case System.Windows.Forms.Keys.A
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo1), 0.1)
					Case System.Windows.Forms.Keys.X
						PCI_8174.B_8174_sd_stop(CShort(intChoiceAxisNo2), 0.1)
					Case Else
						' ignore rest.
				End Select
			End If
		End If

	End Sub

	Private Sub T_CmdX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdX.TextChanged
		' Timer1_Tick rewrites T_CmdX on each tick, so this keeps CmdX equal to the shown command
		' position; non-numeric text leaves CmdX unchanged.
		If IsNumeric(T_CmdX.Text) Then
			CmdX = CDbl(T_CmdX.Text)
		End If
	End Sub

	Private Sub T_CmdY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdY.TextChanged
		If IsNumeric(T_CmdY.Text) Then
			CmdY = CDbl(T_CmdY.Text)
		End If
	End Sub

	Private Sub T_MVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_MVel.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo Err_T_MVel
		' para_flag 1 means the box is being filled from the stored settings, so nothing is
		' written back.
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_MVel.Text) Then
			Two_axis_circular_move_speed_max(intChoiceCardNo1) = CDbl(T_MVel.Text)
		Else
			' Non-numeric input is replaced by the stored maximum speed; that assignment raises
			' this handler again, which then stores the same value.
			T_MVel.Text = CStr(Two_axis_circular_move_speed_max(intChoiceCardNo1))
		End If

		Exit Sub

Err_T_MVel:
		' Any runtime error in the conversion or the store lands here and only shows this message.
		MsgBox("Float Number required ")


		Exit Sub

	End Sub

	Private Sub T_Step_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Step.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		If IsNumeric(T_Step.Text) Then
			StepSize = CDbl(T_Step.Text)
		Else
			' Invalid text is replaced by the current StepSize, which Load sets to 5.
			T_Step.Text = CStr(StepSize)
		End If
	End Sub

	Private Sub T_SVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_SVel.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo Err_T_SVel
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_SVel.Text) Then
			' Same pattern as T_MVel, for the start speed that both home moves pass as their
			' minimum.
			Two_axis_circular_move_speed_min(intChoiceCardNo1) = CDbl(T_SVel.Text)
		Else
			T_SVel.Text = CStr(Two_axis_circular_move_speed_min(intChoiceCardNo1))
		End If

		Exit Sub

Err_T_SVel:
		MsgBox("Float Number required ")


		Exit Sub
	End Sub

	Private Sub T_Tacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tacc.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo ErrT_Tacc
		If para_flag = 1 Then Exit Sub

		If IsNumeric(T_Tacc.Text) Then
			' Acceleration time used by both home moves; non-numeric text is replaced by the
			' stored value.
			Two_axis_circular_move_time_acc(intChoiceCardNo1) = CDbl(T_Tacc.Text)
		Else
			T_Tacc.Text = CStr(Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If

		Exit Sub
ErrT_Tacc:
		MsgBox("Float Number required ")

	End Sub

	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim Pos(1) As Double
        Dim i, curSpeed As Integer


		' Only the PCI-8174 card type is polled; for any other ChoiceCardType the tick does
		' nothing.
		If ChoiceCardType = "PCI-8174" Then

			If Not DefInstance.IsInitializing Then
				Exit Sub
			End If

			' Skipped while Load is reading and writing the configuration, so the card reads do
			' not interleave with it.
			If bolInRWData Then
				Exit Sub
			End If

            ' CurPosX and CurPosY are first filled with command positions for the Cmd boxes and
            ' then overwritten with feedback positions, so after the tick they hold the actual
            ' position.
            PCI_8174.B_8174_get_command(CShort(intChoiceAxisNo1), CurPosX)
            PCI_8174.B_8174_get_command(CShort(intChoiceAxisNo2), CurPosY)

            T_CmdX.Text = Str(CurPosX)
            T_CmdY.Text = Str(CurPosY)


            PCI_8174.B_8174_get_position(CShort(intChoiceAxisNo1), CurPosX)
            PCI_8174.B_8174_get_position(CShort(intChoiceAxisNo2), CurPosY)


            T_CurX.Text = Str(CurPosX)
            T_CurY.Text = Str(CurPosY)


            PCI_8174.B_8174_get_current_speed(CShort(intChoiceAxisNo1), curSpeed)
			Speed_X.Text = CStr(curSpeed)

            PCI_8174.B_8174_get_current_speed(CShort(intChoiceAxisNo2), curSpeed)
			Speed_Y.Text = CStr(curSpeed)

            ' io_sts is a shared field, and the second axis's status overwrites it.
            io_sts = PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1))
			txtMostat1.Text = Check_io_sts(io_sts)

            io_sts = PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo2))
			txtMostat2.Text = Check_io_sts(io_sts)

			' Path recording and plotting run only while the second tab is shown.
			If SSTab1.SelectedIndex = 1 Then
                Pos(0) = CurPosX
                Pos(1) = CurPosY

                ' While recording, a point is stored only when it differs from the last stored
                ' point, scaled down by 1000, so 12345 becomes 12.345.
                If bolcenter = False Then
                    If PPdataX(PPdataCount) <> Pos(0) / 1000 Or PPdataY(PPdataCount) <> Pos(1) / 1000 Then
                        PPdataCount = PPdataCount + 1
                        ' The record is circular over indexes 1 to 255: after 255 it wraps to 1
                        ' and overwrites the oldest points.
                        If PPdataCount > 255 Then PPdataCount = 1

                        PPdataX(PPdataCount) = Pos(0) / 1000
                        PPdataY(PPdataCount) = Pos(1) / 1000
                        ' Points outside the current scope axis ranges are stored but not drawn;
                        ' style 0 marks live points.
                        If (Pos(0) / 1000 >= Scope.XAxis.Minimum And Pos(0) / 1000 <= Scope.XAxis.Maximum) And (Pos(1) / 1000 >= Scope.YAxis.Minimum And Pos(1) / 1000 <= Scope.YAxis.Maximum) Then
                            Scope.AppendXY(Pos(0) / 1000, Pos(1) / 1000, 0)
                        End If
                    End If
                ElseIf bolcenter2 = True Then
                    ' On later replay ticks, draws up to PPdataCount - 5 stored points, for
                    ' example 15 when PPdataCount is 20, and returns to recording once
                    ' RunPPdataCount catches up.
                    For i = 0 To PPdataCount - 6
                        If RunPPdataCount < PPdataCount Then
                            RunPPdataCount = RunPPdataCount + 1
                            If (PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum) And (PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum) Then
                                Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
                                ' DoEvents lets the scope repaint and the form respond between
                                ' replayed points.
                                Application.DoEvents()
                            End If
                        Else
                            bolcenter = False
                            bolcenter2 = False
                        End If
                    Next i
                Else
                    ' The first replay tick draws at most six stored points with style 1 and sets
                    ' bolcenter2, so later ticks take the larger batch.
                    For i = 0 To 5
                        If RunPPdataCount < PPdataCount Then
                            RunPPdataCount = RunPPdataCount + 1
                            If (PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum) And (PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum) Then
                                Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
                                Application.DoEvents()
                            End If
                            bolcenter2 = True
                        Else
                            bolcenter = False
                            bolcenter2 = False
                        End If
                    Next i

                End If

            End If

            ' The mode, card, save and close controls stay enabled only while both axes report
            ' status 0, so settings and the form cannot change during a move.
            If PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8174.B_8174_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                Frm_Mode.Enabled = True
                Next_Card.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            Else
                Frm_Mode.Enabled = False
                Next_Card.Enabled = False
                Save_Config.Enabled = False
                Close_Renamed.Enabled = False
            End If


        End If

    End Sub
End Class
