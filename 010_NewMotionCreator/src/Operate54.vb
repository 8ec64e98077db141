' Operator form for single-axis motion on a PCI-8154 card: the DBoolean1 buttons pick one move
' mode for the axis in intChoiceAxisNo, and the two DBoolean2 buttons start a move in the positive
' or negative direction through PCI_8154 calls. Shared module state links it to other forms and
' threads, chiefly the Single_axis_move_* arrays indexed by axis, move_direction, in_move and the
' Thread0_* flags read by the repeat-move thread. Load configures the card, starts three threads
' and only then sets IsInitializing to True. Every handler exits while IsInitializing is False, so
' clicks before Load finishes or after Closed do nothing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate54
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns the single shared form and builds a new one when none exists or the last one was
	''' disposed by closing, so a reopened form starts fresh. m_InitializingDefInstance is True only
	''' while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As Operate54
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Operate54()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Operate54)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Handlers proceed only while this is True: Load sets it True at its end, and Closed sets it
	''' False.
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

	Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click
		If DefInstance.IsInitializing = False Then Exit Sub
		' The button caption is the only record of whether the curve window is open, so each click
		' flips both the window and the caption.
		If CMD_Show_Vel.Text = "Show Curve" Then
			Velocity54.DefInstance.Show()
			CMD_Show_Vel.Text = "Close Curve"
		Else
			Velocity54.DefInstance.Close()
			CMD_Show_Vel.Text = "Show Curve"
		End If
	End Sub

	Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	''' <summary>
	''' Mode selector: button 0 home, 1 pulser, 2 velocity, 3 relative, 4 absolute, stored per axis
	''' in Single_axis_move_mode as 4, 3, 2, 1 and 0.
	''' </summary>
	Private Sub DBoolean1_ButtonClick(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
		Dim homeOn, pulserOn, velocityOn, relativeOn, absoluteOn As Boolean
		If DefInstance.IsInitializing = False Then Exit Sub
		' para_flag is 1 while Load fills the controls, so state changes made there do not open
		' dialogs or rewrite the mode.
		If para_flag = 1 Then Exit Sub
		' Turning a mode on makes the DBoolean2 Go buttons clickable and coloured; turning it off
		' greys them into indicators and stops here, so no move can start without a mode.
		If e.state = 1 Then
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8000)
			DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0)
		Else
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean2.BackColor = ColorTranslator.FromOle(&HC0C0C0)
			DBoolean2.TopColor = ColorTranslator.FromOle(&HC0C0C0)
			Exit Sub
		End If
		' Load sets five radio buttons, so numbers 0 to 4 are the only ones mapped to modes.
		If e.buttonNo > 4 Then Exit Sub
		homeOn = DBoolean1.GetState(0)
		pulserOn = DBoolean1.GetState(1)
		velocityOn = DBoolean1.GetState(2)
		relativeOn = DBoolean1.GetState(3)
		absoluteOn = DBoolean1.GetState(4)

		' A branch applies only when exactly one mode is on; if none matches, the mode array and
		' the captions stay as they were. CMD_Speed_Profile is enabled only for relative and
		' absolute moves, and home and pulser open their settings as modal dialogs.
		If homeOn = True And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = False Then
			CMD_Speed_Profile.Enabled = False
			Play_Key2.Text = "Home Move-"
			Play_Key1.Text = "Home Move+"
			Single_axis_move_mode(intChoiceAxisNo) = 4
			HomeMove54.DefInstance.ShowDialog()
		ElseIf homeOn = False And pulserOn = True And velocityOn = False And relativeOn = False And absoluteOn = False Then
			CMD_Speed_Profile.Enabled = False
			Single_axis_move_mode(intChoiceAxisNo) = 3
			MPconfig54.DefInstance.ShowDialog()
		ElseIf homeOn = False And pulserOn = False And velocityOn = True And relativeOn = False And absoluteOn = False Then
			CMD_Speed_Profile.Enabled = False
			Single_axis_move_mode(intChoiceAxisNo) = 2
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
		ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = True And absoluteOn = False Then
			CMD_Speed_Profile.Enabled = True
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			Single_axis_move_mode(intChoiceAxisNo) = 1
		ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = True Then
			CMD_Speed_Profile.Enabled = True
			Play_Key2.Text = "Move to Position2"
			Play_Key1.Text = "Move to Position1"
			Single_axis_move_mode(intChoiceAxisNo) = 0
		End If
		Exit Sub
	End Sub

	''' <summary>
	''' Starts or ends a move for the selected axis. DBoolean2go blocks a second click while one is
	''' being handled; it is set here and cleared on every path that leaves after setting it.
	''' </summary>
	Private Sub DBoolean2_ButtonClick(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
		Dim ioStatus, done As Integer
		Dim dblPresent_Position, targetPos As Double
		If DefInstance.IsInitializing = False Then Exit Sub
		If DBoolean2go = True Then Exit Sub
		DBoolean2go = True

		' Only button 1 (positive) and button 0 (negative) start moves.
		If e.buttonNo > 1 Then
			DBoolean2go = False
			Exit Sub
		End If

		'Button Go-------------------------------------------------------------
		If e.state = 0 Then
			in_move = 0
			Next_Card.Enabled = True
			Next_Axis.Enabled = True
			Save_Config.Enabled = True
			Close_Renamed.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = ColorTranslator.FromOle(&HFF8000)
			DBoolean1.TopColor = ColorTranslator.FromOle(&HFFC0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = True
			grp_Single_axis_move_repeat_mode_1.Enabled = True
			grp_Single_axis_move_profile_0.Enabled = True
			grp_Single_axis_move_profile_1.Enabled = True
			Move_Delay.Enabled = True
			Distance.Enabled = True
			Start_Velocity.Enabled = True
			S_Acceleration.Enabled = True
			S_Deceleration.Enabled = True
			DBoolean2go = False
			Exit Sub
		End If

		'Button Stop----------------------------------------------------------------
		Next_Card.Enabled = False
		Next_Axis.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' While moving, the mode buttons are greyed and made indicators. The release branch
		' makes them controls again.
		DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
		DBoolean1.BackColor = ColorTranslator.FromOle(&HC0C0C0)
		DBoolean1.TopColor = ColorTranslator.FromOle(&HC0C0C0)
		grp_Single_axis_move_repeat_mode_0.Enabled = False
		grp_Single_axis_move_repeat_mode_1.Enabled = False
		grp_Single_axis_move_profile_0.Enabled = False
		grp_Single_axis_move_profile_1.Enabled = False
		Move_Delay.Enabled = False
		Distance.Enabled = False
		Start_Velocity.Enabled = False
		S_Acceleration.Enabled = False
		S_Deceleration.Enabled = False

		'-----------------------------------------------------------------------------------------
		done = PCI_8154.B_8154_motion_done(intChoiceAxisNo)
		' A nonzero in_move means the repeat thread is still moving, so a new command is refused.
		If in_move <> 0 Then
			Velocity54.DefInstance.TopMost = False
			MsgBox("In repreat mode moving")
			Velocity54.DefInstance.TopMost = True
			DBoolean2go = False
			Exit Sub
		End If
		intChoiceAxisNoa = intChoiceAxisNo

		' Both directions test the modes in the same order, absolute first and home last, so only
		' the first one found on is used.
		If e.buttonNo = 1 Then
			'----------------positive direction move---------------------------------------------
			If DBoolean1.GetState(4) = enumDriveSts.START Then  ' Move to the position1
				' Repeat mode 0 sends one move now. Any other value hands the move to the
				' background thread through Thread0_go, with Thread0_plus as the pressed button
				' and intSelectedIndexa as 0 for absolute or 1 for relative. in_move ends at 1,
				' which blocks further Go clicks.
				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					' Profile 0 uses the ta/tr/tv calls. Any other value uses the sa/sr/sv calls,
					' which also take the s_vsacc and s_vsdec values.
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						PCI_8154.B_8154_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
						' The timeout is the profile's total time times 1200. With times in
						' seconds, Tacc 0.1 + Tx 0.5 + Tdec 0.1 = 0.7 gives 840, which is the
						' move's 700 ms plus a fifth.
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						' Start_Wait_Interrupt runs before the move command, so whatever it sets
						' up is in place before the motion can end.
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						' An absolute target can lie on either side of the axis, so direction
						' comes from comparing the target with the present position after the
						' start. A target equal to the position gives -1.
						PCI_8154.B_8154_get_target_pos(intChoiceAxisNo, targetPos)
						PCI_8154.B_8154_get_position(intChoiceAxisNo, dblPresent_Position)
						If targetPos > dblPresent_Position Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					Else
						PCI_8154.B_8154_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						PCI_8154.B_8154_get_target_pos(intChoiceAxisNo, targetPos)
						PCI_8154.B_8154_get_position(intChoiceAxisNo, dblPresent_Position)
						If targetPos > dblPresent_Position Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					End If
				Else
					'Cind repeat move--------
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 0
					in_move = 1
					'-------------------------
				End If

			ElseIf DBoolean1.GetState(3) = enumDriveSts.START Then 'relate move-------------------------------------------------------------------------

				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						PCI_8154.B_8154_get_tr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						' A relative move's direction is the sign of its distance; a distance of 0
						' counts as -1.
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					Else
						PCI_8154.B_8154_get_sr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					End If
				Else
					'cind repeat move
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 1
					in_move = 1

				End If
			ElseIf DBoolean1.GetState(2) = enumDriveSts.START Then 'Continue move------------------------------------------------------------------

				' A continuous move runs until stopped. The positive button passes the stored
				' speeds unchanged, so its direction is recorded as 1 whatever their sign.
				If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
					PCI_8154.B_8154_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = 1
				Else
					PCI_8154.B_8154_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = 1
				End If
			ElseIf DBoolean1.GetState(1) = enumDriveSts.START Then 'Pulser move----------------------------------------------------------------------
				' Both Go buttons send the same pulser call, and direction 0 records that the hand
				' pulser, not the button, sets the motion.
				PCI_8154.B_8154_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
				move_direction(intChoiceAxisNo) = 0
			ElseIf DBoolean1.GetState(0) = enumDriveSts.START Then 'Home move-------------------------------------------------------------------------
				' When Check1 is unchecked, home_move uses the stored max speed with its own sign.
				' When it is checked, home_search is forced positive with Abs, and the text of
				' HomeMove54's Text3 box is passed as its last argument.
				If Check1.CheckState = 0 Then
					PCI_8154.B_8154_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
				Else
					PCI_8154.B_8154_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), HomeMove54.DefInstance.Text3.Text)
				End If
				' Direction here follows only the sign of the stored max speed, even when
				' home_search was sent a positive speed.
				If Single_axis_move_speed_max(intChoiceAxisNo) > 0 Then
					move_direction(intChoiceAxisNo) = 1
				Else
					move_direction(intChoiceAxisNo) = -1
				End If
			Else 'No move mode
				' The curve window is taken out of topmost around each message box so the box is
				' not hidden behind it. Clearing both Go buttons leaves nothing pressed, since no
				' move was sent.
				Velocity54.DefInstance.TopMost = False
				MsgBox("Press 'Operation Mode' Button First")
				Velocity54.DefInstance.TopMost = True
				DBoolean2.SetState(0, 0)
				DBoolean2.SetState(1, 0)
			End If
		Else ' negative direction
			' This mirrors the positive branch with position 2 as the absolute target. Direction
			' again comes from comparing target and present position, not from which button was
			' pressed.
			If DBoolean1.GetState(4) = enumDriveSts.START Then ' Move to the position2
				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						PCI_8154.B_8154_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						PCI_8154.B_8154_get_target_pos(intChoiceAxisNo, targetPos)
						PCI_8154.B_8154_get_position(intChoiceAxisNo, dblPresent_Position)
						If targetPos > dblPresent_Position Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					Else
						PCI_8154.B_8154_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						PCI_8154.B_8154_get_target_pos(intChoiceAxisNo, targetPos)
						PCI_8154.B_8154_get_position(intChoiceAxisNo, dblPresent_Position)
						If targetPos > dblPresent_Position Then
							move_direction(intChoiceAxisNo) = 1
						Else
							move_direction(intChoiceAxisNo) = -1
						End If
					End If
				Else
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 0
					in_move = 1
				End If
			ElseIf DBoolean1.GetState(3) = enumDriveSts.START Then ' relate move ---------------------------------

				If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						' The negative button sends the negated relative distance, so direction is
						' the reverse of the stored distance's sign. For example, a stored 1000 is
						' sent as -1000 and recorded as -1.
						PCI_8154.B_8154_get_tr_move_profile(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_tr_move(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = -1
						Else
							move_direction(intChoiceAxisNo) = 1
						End If
					Else
						PCI_8154.B_8154_get_sr_move_profile(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
						intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
						Start_Wait_Interrupt()
						PCI_8154.B_8154_start_sr_move(intChoiceAxisNo, (-1) * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
							move_direction(intChoiceAxisNo) = -1
						Else
							move_direction(intChoiceAxisNo) = 1
						End If
					End If
				Else ' cind move repeat
					in_move = 0
					Thread0_go = 1
					Thread0_plus = e.buttonNo
					intSelectedIndexa = 1
					in_move = 1
				End If
			ElseIf DBoolean1.GetState(2) = enumDriveSts.START Then 'Continue move------------------------------------------------------------------

				If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
					' Both speeds are negated, so a positive stored speed moves backward;
					' direction is recorded as -1 whatever their sign.
					PCI_8154.B_8154_tv_move(intChoiceAxisNo, (-1) * Single_axis_move_speed_min(intChoiceAxisNo), (-1) * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = -1
				Else
					PCI_8154.B_8154_sv_move(intChoiceAxisNo, (-1) * Single_axis_move_speed_min(intChoiceAxisNo), (-1) * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = -1
				End If
			ElseIf DBoolean1.GetState(1) = enumDriveSts.START Then 'Pulser move----------------------------------------------------------------------
				PCI_8154.B_8154_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
				move_direction(intChoiceAxisNo) = 0
			ElseIf DBoolean1.GetState(0) = enumDriveSts.START Then 'Home move-------------------------------------------------------------------------
				If Check1.CheckState = 0 Then
					PCI_8154.B_8154_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
				Else
					' The negative home search always sends a negative speed, -Abs(max).
					PCI_8154.B_8154_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), (-1) * Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), HomeMove54.DefInstance.Text3.Text)
				End If
				' Direction is 1 only for a plain home_move with a positive max speed; every
				' home_search from this button records -1.
				If Single_axis_move_speed_max(intChoiceAxisNo) > 0 And Check1.CheckState = 0 Then
					move_direction(intChoiceAxisNo) = 1
				Else
					move_direction(intChoiceAxisNo) = -1
				End If
			Else 'No move mode
				Velocity54.DefInstance.TopMost = False
				MsgBox("Press 'Operation Mode' Button First")
				Velocity54.DefInstance.TopMost = True
				DBoolean2.SetState(0, 0)
				DBoolean2.SetState(1, 0)
			End If
		End If
		' The guard is cleared before the ready check, so a failed check below does not block
		' later clicks.
		DBoolean2go = False

		'-----------------------------------------------------------------
		PCI_8154.B_8154_get_io_status(intChoiceAxisNo, ioStatus)
		' And binds tighter than Or, so this reads (bit &H20 clear And done = 17) Or (bit &H20 set
		' And done = 18). The bit test "> 1" holds whenever &H20 is set, because the masked value
		' is then 32.
		If (ioStatus And &H20) = 0 And done = 17 Or (ioStatus And &H20) > 1 And done = 18 Then
			Velocity54.DefInstance.TopMost = False
			MsgBox("Axis " & CStr(intChoiceAxisNo) & " is Not Ready or In moving:" & Check_io_sts(io_sts))
			Velocity54.DefInstance.TopMost = True
			' When the check fails, both Go buttons are released, returning them to their
			' unpressed state.
			DBoolean2.SetState(0, 0)
			DBoolean2.SetState(1, 0)
			DBoolean2go = False
		End If

'-------------------------------------------------------------------
	End Sub

	Private Sub Operate54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The form starts on the first axis of the last card, four axes per card. For example,
		' MAX_CARDS_PCI_8154 = 2 gives card 1 and axis 4.
		intChoiceCardNo = MAX_CARDS_PCI_8154 - 1
		intChoiceAxisNo = (MAX_CARDS_PCI_8154 - 1) * 4
		Load_Config54()
		DBoolean1.ButtonNum = 5
		DBoolean1.RadioButton = True
		DO_B_Set.ButtonNum = 4
		DBoolean3.Caption = "Stop"
		' para_flag = 1 makes the change handlers ignore the values DisplayData writes into the
		' controls.
		para_flag = 1
		DisplayData()
		para_flag = 0
		Thread_0.Start()
		Thread_normal_int.Start()
		Thread_error_int.Start()
		' Setting this only after the threads start keeps every handler from acting during Load.
		DefInstance.IsInitializing = True
		Config54a.Load_Config54()
		Dim i As Integer
		' Config8154 takes no axis argument, so the loop steps the shared intChoiceAxisNo across
		' the card's four axes between calls. The line after the loop restores it to the first
		' axis.
		For i = 1 To 4
			Config54a.Config8154()
			intChoiceAxisNo = intChoiceAxisNo + 1
		Next
		intChoiceAxisNo = (MAX_CARDS_PCI_8154 - 1) * 4
	End Sub

	Private Sub Operate54_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' A move started from this form may still be running. When Text7 shows "Wait INP" the axis
		' is stopped at once; otherwise it decelerates over the axis's own deceleration time.
		If bolpulsecontinuous54 = False Then
			If Text7.Text = "Wait INP" Then
				PCI_8154.B_8154_emg_stop(intChoiceAxisNo)
			Else
				PCI_8154.B_8154_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))
			End If
		End If
		Velocity54.DefInstance.Close()
		SpeedProfile54b.DefInstance.Close()
		' The caption is reset because the curve window is closed here, so the next click shows it
		' again.
		CMD_Show_Vel.Text = "Show Curve"
		Thread_0.Abort()
		Thread_normal_int.Abort()
		Thread_error_int.Abort()
		bolOperate54a = False
		' Handlers ignore input after this, until the next Load sets it True again.
		DefInstance.IsInitializing = False
	End Sub

	Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click

		' The same value from Text6 is written to the position, command and target counters and
		' the error counter is cleared, so all of them agree after the reset. With Option Strict
		' Off, the text is converted to each call's parameter type.
		PCI_8154.B_8154_set_position(intChoiceAxisNo, Text6.Text)
		PCI_8154.B_8154_set_command(intChoiceAxisNo, Text6.Text)
		PCI_8154.B_8154_reset_error_counter(intChoiceAxisNo)
		PCI_8154.B_8154_reset_target_pos(intChoiceAxisNo, Text6.Text)
	End Sub

	Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged
		Dim res As Double
		If DefInstance.IsInitializing = False Then Exit Sub
		On Error GoTo err_
		If para_flag = 1 Then Exit Sub

		' Non-numeric text is replaced with res, which is still 0 here, so the box shows "0". That
		' assignment raises this event again, but "0" is numeric, so it stops there.
		If IsNumeric(Text6.Text) Then
			res = Text6.Text
		Else
			Text6.Text = res
			Exit Sub
		End If

		Exit Sub
' Any error in the numeric conversion comes here and only shows a message; the text is left as
' typed.
err_: 
		MsgBox("Float Number required ")
	End Sub

End Class
