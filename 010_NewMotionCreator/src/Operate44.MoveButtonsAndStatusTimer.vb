' Runs one axis of a motion card from a form: it loads saved settings, starts and stops moves, and
' refreshes status lamps on a timer. Load reads both ini files and pushes the settings to the
' driver, starts three worker threads, and only then sets IsInitializing to True; every click and
' tick handler does nothing until that flag is True. DBoolean1 picks velocity or relative mode,
' DBoolean2 starts forward or backward moves, and DBoolean3 stops the axis. Shared flags keep the
' handlers from clashing: DBoolean2go, timer1go, bolInRWData, para_flag and in_move.
Option Strict Off
Option Explicit On
Partial Friend Class Operate44
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Returns one shared form. A new form is built when none exists yet or the old one is
	''' disposed, so callers get a fresh form after the previous one was closed.
	''' </summary>
	Public Shared Property DefInstance() As Operate44
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' m_InitializingDefInstance stays True only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Operate44()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Operate44)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Handlers treat True as "form is live". Load sets it at its end, and Close_Renamed_Click and
	''' Operate44_Closed set it back to False.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	Private Sub CMD_P_change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	''' <summary>
	''' Reacts to a change on the operation mode buttons. State 0 is velocity mode and state 1 is
	''' relative mode. The chosen mode decides whether the speed profile button is enabled and what
	''' value Single_axis_move_mode gets for the current axis.
	''' </summary>
	Private Sub DBoolean1_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
		Dim velocityOn As Boolean
		Dim relativeOn As Boolean
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' para_flag is 1 while DisplayData refreshes the controls, so button events raised by that
		' refresh are ignored here.
		If para_flag = 1 Then
			Exit Sub
		End If
		' A pressed mode button makes DBoolean2 clickable. A released one turns DBoolean2 into an
		' indicator and skips the mode update below.
		If e.state = 1 Then
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
		Else
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			Exit Sub
		End If
		If e.buttonNo > 2 Then
			Exit Sub
		End If
		velocityOn = (DBoolean1.GetState(0) <> 0)
		relativeOn = (DBoolean1.GetState(1) <> 0)
		' Only the two single-button combinations change settings. If both states or neither state
		' is set, the settings stay as they are.
		If velocityOn And (Not relativeOn) Then
			CMD_Speed_Profile.Enabled = False
			Single_axis_move_mode(intChoiceAxisNo) = 1
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
		ElseIf (Not velocityOn) And relativeOn Then
			CMD_Speed_Profile.Enabled = True
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			Single_axis_move_mode(intChoiceAxisNo) = 0
		End If
	End Sub

	''' <summary>
	''' Starts or ends a move for the current axis. Button 1 moves forward and button 0 moves
	''' backward. Pressing a button locks the other controls, and releasing it unlocks them.
	''' Relative mode either starts one move right here or hands repeat moves to the worker thread
	''' through Thread0_go. Velocity mode starts a move that keeps running at speed.
	''' </summary>
	Private Sub DBoolean2_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
		Dim motionDone As Short
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' DBoolean2go guards against re-entry, and Timer1_Tick also skips while it is True. Every
		' exit path below must reset it, or both this handler and the timer stay blocked.
		If DBoolean2go Then
			Exit Sub
		End If
		DBoolean2go = True
		' Only buttons 0 and 1 exist, so any other number is ignored.
		If e.buttonNo > 1 Then
			DBoolean2go = False
			Exit Sub
		End If
		' Release path: it clears in_move and turns the controls back on, so DBoolean1 and the
		' settings fields can be changed again.
		If e.state = 0 Then
			in_move = 0
			Next_Card.Enabled = True
			Next_Axis.Enabled = True
			Save_Config.Enabled = True
			Close_Renamed.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = True
			grp_Single_axis_move_repeat_mode_1.Enabled = True
			grp_Single_axis_move_profile_0.Enabled = True
			grp_Single_axis_move_profile_1.Enabled = True
			Move_Delay.Enabled = True
			Distance.Enabled = True
			Start_Velocity.Enabled = True
			DBoolean2go = False
			Exit Sub
		Else
			' Press path: the controls stay locked until the button is released, until DBoolean3
			' stops the axis, or until Timer1_Tick sees a single move finish.
			Next_Card.Enabled = False
			Next_Axis.Enabled = False
			Save_Config.Enabled = False
			Close_Renamed.Enabled = False
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = False
			grp_Single_axis_move_repeat_mode_1.Enabled = False
			grp_Single_axis_move_profile_0.Enabled = False
			grp_Single_axis_move_profile_1.Enabled = False
			Move_Delay.Enabled = False
			Distance.Enabled = False
			Start_Velocity.Enabled = False
		End If
		' A nonzero motionDone from motion_done means the axis is not finished, so no new move is
		' issued and both buttons are reset.
		io_sts = PCI_8144.B_8144_motion_done(intChoiceAxisNo, motionDone)
		If motionDone Then
			MsgBox("Axis " & CStr(intChoiceAxisNo) & " is Not Ready or In moving:" & Check_io_sts(io_sts))
			DBoolean2.SetState(0, 0)
			DBoolean2.SetState(1, 0)
			DBoolean2go = False

			Exit Sub
		End If
		If in_move Then
			MsgBox("In repreat mode moving")
			DBoolean2go = False
			Exit Sub
		End If
		' The worker thread can read intChoiceAxisNoa, so it gets the current axis before any move
		' starts.
		intChoiceAxisNoa = intChoiceAxisNo
		If e.buttonNo = 1 Then

			If DBoolean1.GetState(1) = 1 Then
				' Repeat mode 0 runs a single move. Profile 0 uses start_tr_move and any other
				' profile uses start_sr_move; both take the same distance, speed and acceleration
				' values.
				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						Start_Wait_Interrupt()
						PCI_8144.B_8144_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
						' move_direction follows the sign of the distance that was sent. For
						' example, a stored distance of -500 on button 1 sends -500 and records
						' -1.
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					Else
						Start_Wait_Interrupt()
						PCI_8144.B_8144_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					End If
				Else
					' Repeat mode: no move is started here. Thread0_go and Thread0_plus (the
					' button number, 1 = forward) tell the worker thread to run moves, and in_move
					' = 1 blocks new presses until the move is stopped or released.
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 1
					in_move = 1
				End If
			ElseIf DBoolean1.GetState(0) = 1 Then
				' Velocity mode uses tv_move or sv_move depending on the profile. Forward passes
				' positive speeds, and the backward branch negates both speeds.
				If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
					PCI_8144.B_8144_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = 1
				Else
					PCI_8144.B_8144_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = 1
				End If
			Else
				' If neither mode button is set, both direction buttons are popped back up. The
				' controls stay locked until a release or Stop frees them.
				MsgBox("Press 'Operation Mode' Button First")
				DBoolean2.SetState(0, 0)
				DBoolean2.SetState(1, 0)
			End If
		Else
			If DBoolean1.GetState(1) = 1 Then
				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						Start_Wait_Interrupt()
						' Backward negates the stored distance, so the recorded direction is the
						' opposite of its sign. A stored 500 sends -500 and records -1, and a
						' stored -500 sends 500 and records 1.
						PCI_8144.B_8144_start_tr_move(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = -1
						Else
							move_direction(intChoiceAxisNo) = 1
						End If
					Else
						Start_Wait_Interrupt()
						PCI_8144.B_8144_start_sr_move(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = -1
						Else
							move_direction(intChoiceAxisNo) = 1
						End If
					End If
				Else
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 1
					in_move = 1
				End If

			ElseIf DBoolean1.GetState(0) = 1 Then
				If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
					' Both the start speed and the maximum speed are negated, so a velocity move
					' runs in reverse.
					PCI_8144.B_8144_tv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = -1
				Else
					PCI_8144.B_8144_sv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = -1
				End If
			Else
				MsgBox("Press 'Operation Mode' Button First")
				DBoolean2.SetState(0, 0)
				DBoolean2.SetState(1, 0)
			End If
		End If
		DBoolean2go = False

	End Sub

	''' <summary>
	''' Selects the last card and its first axis. Axis numbers are card × 4, so with
	''' MAX_CARDS_PCI_8144 = 2 it picks card 1, axis 4.
	''' </summary>
	Private Sub Operate44_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		intChoiceCardNo = MAX_CARDS_PCI_8144 - 1
		intChoiceAxisNo = (MAX_CARDS_PCI_8144 - 1) * 4
		Call DisplayCardInfoWithCardNo(intChoiceCardNo)
		Load_Config44()
		DBoolean1.RadioButton = True
		DO_B_Set.ButtonNum = 8
		DBoolean3.Caption = "Stop"
		' para_flag keeps DBoolean1_ButtonClick silent while DisplayData fills the controls.
		para_flag = 1
		DisplayData()
		para_flag = 0
		' The threads start before IsInitializing becomes True, so the form's handlers stay idle
		' until setup below is done.
		Thread_0.Start()
		Thread_normal_int.Start()
		Thread_gpio_int.Start()

		DefInstance.IsInitializing = True
		PCI_8144.B_8144_enable_get_command(intChoiceAxisNo, 1)
	End Sub

	''' <summary>
	''' Stops the current axis at once, closes the speed profile form, aborts the three worker
	''' threads and clears the flags, so a form created later through DefInstance starts over.
	''' </summary>
	Private Sub Operate44_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed

		PCI_8144.B_8144_emg_stop(intChoiceAxisNo)
		SpeedProfile44b.DefInstance.Close()
		Thread_0.Abort()
		Thread_normal_int.Abort()
		Thread_gpio_int.Abort()
		bolOperate44a = False
		DefInstance.IsInitializing = False
	End Sub

	''' <summary>
	''' Runs on each timer tick. It reads remaining pulses, command position, motion I/O, motion
	''' status and 8 digital inputs, and shows them on the lamps. In single move mode it also resets
	''' the direction buttons once a move is done.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim motionStatus As Integer
		Dim motionDone As Integer
		Dim command_pos As Integer
		Dim di16 As Integer
		Dim remain_pulse As Integer
		On Error GoTo Timer1to

		' Skips the tick when the card type is not PCI-8144, when the form is not live, while
		' settings are saved, while an earlier tick is still running, or while
		' DBoolean2_ButtonClick is running.
		If ChoiceCardType <> "PCI-8144" Then
			Exit Sub
		End If
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If bolInRWData Then
			Exit Sub
		End If
		If timer1go Or DBoolean2go Then
			Exit Sub
		End If
		timer1go = True
		PCI_8144.B_8144_get_remaining_pulse(intChoiceAxisNo, remain_pulse)
		Remain_Pulses.Text = CStr(remain_pulse)
		PCI_8144.B_8144_get_command(intChoiceAxisNo, command_pos)
		Get_Command_Position.Text = CStr(command_pos)
		PCI_8144.B_8144_get_mio_status(intChoiceAxisNo, io_sts)
		' I/O bits 0 to 6 go to lamps 6 down to 0, in reverse order.
		DBoolean4.SetState(6, io_sts And &H1)
		DBoolean4.SetState(5, io_sts And &H2)
		DBoolean4.SetState(4, io_sts And &H4)
		DBoolean4.SetState(3, io_sts And &H8)
		DBoolean4.SetState(2, io_sts And &H10)
		DBoolean4.SetState(1, io_sts And &H20)
		DBoolean4.SetState(0, io_sts And &H40)

		PCI_8144.B_8144_motion_status(intChoiceAxisNo, motionStatus)
		' Lamp 4 shows bit 0 inverted. It is nonzero when bit 0 of motionStatus is clear.
		DBoolean5.SetState(4, (Not motionStatus) And &H1)
		DBoolean5.SetState(3, motionStatus And &H2)
		DBoolean5.SetState(2, motionStatus And &H4)
		DBoolean5.SetState(1, motionStatus And &H8)
		DBoolean5.SetState(0, motionStatus And &H10)
		' Next_Card is disabled only while a direction button holds the form locked. Done
		' (motionDone = 0) in single move mode therefore means a started move has finished. The
		' code then sets the buttons back and passes two built click events through
		' DBoolean2_ButtonClick.
		If grp_Single_axis_move_repeat_mode_0.Checked = True Then
			PCI_8144.B_8144_motion_done(intChoiceAxisNo, motionDone)
			If motionDone = 0 And Next_Card.Enabled = False Then
				DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
				DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
				DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
				DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
				DBoolean2.SetState(0, 0)
				DBoolean2.SetState(1, 0)
				DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
				DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))

			End If
		End If
		PCI_8144.B_8144_get_gpio_input(intChoiceCardNo, di16)
		' Digital input bits 0 to 7 go to lamps 0 to 7 in the same order. For example, di16 = 5
		' lights lamps 0 and 2.
		DI_B.SetState(0, 1 And di16)
		DI_B.SetState(1, 2 And di16)
		DI_B.SetState(2, 4 And di16)
		DI_B.SetState(3, 8 And di16)
		DI_B.SetState(4, 16 And di16)
		DI_B.SetState(5, 32 And di16)
		DI_B.SetState(6, 64 And di16)
		DI_B.SetState(7, 128 And di16)
		timer1go = False
		Exit Sub
' On any error timer1go is cleared, so later ticks are not locked out for good.
Timer1to:
		timer1go = False
	End Sub

	''' <summary>
	''' Stop button: when pressed it stops the current axis at once and clears in_move. It pops up
	''' the direction buttons, pops itself up again after 300 ms, and turns the controls back on,
	''' just like a button release.
	''' </summary>
	Private Sub DBoolean3_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If e.state = 1 Then
			PCI_8144.B_8144_emg_stop(intChoiceAxisNo)
			in_move = 0
			DBoolean2.SetState(0, 0)
			DBoolean2.SetState(1, 0)
			System.Threading.Thread.Sleep(300)
			DBoolean3.SetState(0, 0)
			Next_Card.Enabled = True
			Next_Axis.Enabled = True
			Save_Config.Enabled = True
			Close_Renamed.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = True
			grp_Single_axis_move_repeat_mode_1.Enabled = True
			grp_Single_axis_move_profile_0.Enabled = True
			grp_Single_axis_move_profile_1.Enabled = True
			Move_Delay.Enabled = True
			Distance.Enabled = True
			Start_Velocity.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Clears the move guards before moving to the next card. para_flag stays 1 while DisplayData
	''' fills controls for the new selection, so mode events are ignored during the refresh.
	''' </summary>
	Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
		timer1go = False
		DBoolean2go = False
		in_move = 0
		para_flag = 1
		NextChoiceCardNo(CARDS_PCI_8144_Status)
		DisplayData()
		DisplayCardInfo()
		para_flag = 0
	End Sub

	''' <summary>
	''' Same steps as Next_Card_Click, but it moves to the next axis.
	''' </summary>
	Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
		timer1go = False
		DBoolean2go = False
		in_move = 0
		para_flag = 1
		NextCoiceAxisNo(CARDS_PCI_8144_Status)
		DisplayData()
		DisplayCardInfo()
		para_flag = 0
	End Sub

	Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		' bolInRWData makes Timer1_Tick skip its hardware reads while the ini files are written.
		bolInRWData = True
		Save_Config44()
		MsgBox("Save to " & WinDir & "\8144.ini & 8144MC.ini")
		bolInRWData = False
	End Sub


	Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click

		' The form stops being live before Close, so handlers do nothing while the form shuts
		' down.
		bolOperate44a = False
		DefInstance.IsInitializing = False
		Me.Close()
		in_move = 0
	End Sub

	''' <summary>
	''' Reads 8144.ini and then 8144MC.ini for each card marked present in CARDS_PCI_8144_Status,
	''' covering axes 4i to 4i+3 of each card. It then sends every axis setting to the driver. The
	''' order matters: the second loop also applies limit, org, sensitivity and pulse settings read
	''' in the first loop.
	''' </summary>
	Public Sub Load_Config44()
		Dim result As Long
		Dim section As String
		Dim Keyvalue As String
		Dim temp_axis_no As Integer
		Dim i As Integer
		Dim Org_Cursor As System.Windows.Forms.Cursor

		Org_Cursor = Me.Cursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


		DesFile = WinDir + "\8144.ini"

		' Each read fills a buffer of 255 null characters. A key that is missing gives the default
		' "0".
		Keyvalue = New String(Chr(0), 255)
		' The version values are read, but the code never uses them.
		result = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", Keyvalue, 256, DesFile)

		Keyvalue = New String(Chr(0), 255)
		result = GetPrivateProfileString("System", "DRVIER_Ver", "0", Keyvalue, 256, DesFile)

		Keyvalue = New String(Chr(0), 255)
		result = GetPrivateProfileString("System", "DLL_Ver", "0", Keyvalue, 256, DesFile)

		Keyvalue = New String(Chr(0), 255)
		result = GetPrivateProfileString("System", "DLL_Ver2", "0", Keyvalue, 256, DesFile)

		' Cards not marked present are skipped, so their array entries keep their old values.
		For i = 0 To MAX_CARDS_PCI_8144 - 1
			If CARDS_PCI_8144_Status(i) Then
				section = "Card" & CStr(i)
				Keyvalue = New String(Chr(0), 255)
				result = GetPrivateProfileString(section, "FIRMWARE_Ver", "0", Keyvalue, 256, DesFile)

				' Card i has axes 4i to 4i+3. For example, card 1 has axes 4 to 7.
				For temp_axis_no = (4 * i) To (4 * i + 3)
					section = "Axis" + CStr(temp_axis_no)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "LIMIT_Logic", "0", Keyvalue, 256, DesFile)
					LIMIT_Logic(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "IO_sensitivity", "0", Keyvalue, 256, DesFile)
					io_sensitivity(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "PLS_output_logic", "0", Keyvalue, 256, DesFile)
					PLS_output_logic(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "ORG_Enable", "0", Keyvalue, 256, DesFile)
					org_enable(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "PLS_outmode", "0", Keyvalue, 256, DesFile)
					PLS_outmode(temp_axis_no) = CInt(Keyvalue)
				Next
			End If
		Next i

		DesFile = WinDir + "\8144MC.ini"
		For i = 0 To MAX_CARDS_PCI_8144 - 1
			If CARDS_PCI_8144_Status(i) Then
				section = "Card" & CStr(i)
				Keyvalue = New String(Chr(0), 255)
				result = GetPrivateProfileString(section, "di_int_factor", "0", Keyvalue, 256, DesFile)
				di_int_factor(i) = CInt(Keyvalue)
				For temp_axis_no = (4 * i) To (4 * i + 3)
					section = "Axis" + CStr(temp_axis_no)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "int_factor", "0", Keyvalue, 256, DesFile)
					int_factor(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_profile", "0", Keyvalue, 256, DesFile)
					Single_axis_move_profile(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_mode", "0", Keyvalue, 256, DesFile)
					Single_axis_move_mode(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_repeat_mode", "0", Keyvalue, 256, DesFile)
					Single_axis_move_repeat_mode(temp_axis_no) = CInt(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_position_rel", "0", Keyvalue, 256, DesFile)
					Single_axis_move_position_rel(temp_axis_no) = CDbl(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_speed_min", "0", Keyvalue, 256, DesFile)
					Single_axis_move_speed_min(temp_axis_no) = CDbl(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_speed_max", "0", Keyvalue, 256, DesFile)
					Single_axis_move_speed_max(temp_axis_no) = CDbl(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_time_acc", "0", Keyvalue, 256, DesFile)
					Single_axis_move_time_acc(temp_axis_no) = CDbl(Keyvalue)
					Keyvalue = New String(Chr(0), 255)
					result = GetPrivateProfileString(section, "Single_axis_move_delay", "0", Keyvalue, 256, DesFile)
					Single_axis_move_delay(temp_axis_no) = CDbl(Keyvalue)

					' The driver settings are applied once per axis, right after that axis's
					' motion values are read.
					PCI_8144.B_8144_set_limit_logic(temp_axis_no, LIMIT_Logic(temp_axis_no))
					PCI_8144.B_8144_enable_org_stop(temp_axis_no, org_enable(temp_axis_no))
					PCI_8144.B_8144_set_mio_sensitivity(temp_axis_no, io_sensitivity(temp_axis_no))
					PCI_8144.B_8144_set_pls_outmode(temp_axis_no, PLS_output_logic(temp_axis_no))
					PCI_8144.B_8144_set_motion_interrupt_factor(temp_axis_no, int_factor(temp_axis_no))
					PCI_8144.B_8144_set_pls_outmode2(temp_axis_no, PLS_outmode(temp_axis_no), PLS_output_logic(temp_axis_no))
				Next
				' The GPIO interrupt factor is set per card, after all four of its axes are done.
				PCI_8144.B_8144_set_gpio_interrupt_factor(i, di_int_factor(i))
			End If
		Next

		' Puts back the cursor that was saved before the wait cursor was shown.
		Me.Cursor = Org_Cursor
	End Sub
End Class
