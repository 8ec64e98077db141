' Runs a single-axis operation panel for a PCI-8174 motion card on the selected axis
' intChoiceAxisNo. DBoolean1 picks the operation mode and stores it in Single_axis_move_mode.
' DBoolean2 then starts a move in the first or second direction for that mode and locks the other
' controls, and DBoolean3 stops the axis. Timer1 polls I/O, speed, position and done status into
' the display, and in repeat mode 0 it restores the panel once the axis finishes. The flags
' DBoolean2go and timer1go keep the button handler and the timer from overlapping, and para_flag
' mutes handlers while DisplayData refills controls. Handlers do nothing until Load sets
' IsInitializing to True, and Closed sets it back to False.
Option Strict Off
Option Explicit On
Partial Friend Class Operate74
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Creates a new form whenever none exists or the held one was disposed, so after a Close the
	''' next access returns a fresh instance; m_InitializingDefInstance is True only while the
	''' constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As Operate74
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Operate74()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Operate74)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' True means Load has completed; every handler that checks it exits while it is False, and
	''' Closed sets it back to False.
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
	
	''' <summary>
	''' Uses the button's own caption as the toggle state: "Show Curve" opens Velocity74 and
	''' relabels the button, and any other caption closes the window and restores "Show Curve".
	''' </summary>
	Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click
		If DefInstance.IsInitializing = False Then Exit Sub
		If CMD_Show_Vel.Text = "Show Curve" Then
			Call Velocity74.DefInstance.Show()
			CMD_Show_Vel.Text = "Close Curve"
		Else
			Call Velocity74.DefInstance.Close()
			CMD_Show_Vel.Text = "Show Curve"
		End If
		
	End Sub
	
    Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
	
	''' <summary>
	''' Mode selector: pressing a key turns DBoolean2 into an active control, and releasing one
	''' turns it into an indicator and exits before any mode is recorded. The recorded codes are
	''' absolute 0, relative 1, velocity 2, pulser 3 and home 4, and Timer1 skips the speed read in
	''' mode 3.
	''' </summary>
	Private Sub DBoolean1_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
		Dim home_key, pulser_key, velocity_key, relative_key, absolute_key As Boolean
        If DefInstance.IsInitializing = False Then Exit Sub
        ' DisplayData runs with para_flag = 1, so control changes it makes do not re-enter this
        ' handler.
        If para_flag = 1 Then Exit Sub
		If e.state = 1 Then
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle( &HFF8080)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle( &HFFC0C0)
		Else
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle( &HC0C0C0)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle( &HC0C0C0)
            Exit Sub
        End If
        ' Only keys 0 to 4 carry a mode, so any higher button number leaves the current mode
        ' unchanged.
        Select Case e.buttonNo
            Case Is > 4
                Exit Sub
        End Select
        home_key = DBoolean1.GetState(0)
		pulser_key = DBoolean1.GetState(1)
		velocity_key = DBoolean1.GetState(2)
		relative_key = DBoolean1.GetState(3)
		absolute_key = DBoolean1.GetState(4)
		' Each branch requires exactly one key to be on; Load sets RadioButton so normally only
		' one is. If none or several are on, no branch matches and the stored mode stays as it
		' was.
		If home_key And (Not pulser_key) And (Not velocity_key) And (Not relative_key) And (Not absolute_key) Then
			' The speed-profile button is enabled only for the relative and absolute modes.
			CMD_Speed_Profile.Enabled = False
			Play_Key2.Text = "Home Move-"
			Play_Key1.Text = "Home Move+"
			Single_axis_move_mode(intChoiceAxisNo) = 4
			' Home mode opens HomeMove74 modally, and a later home search reads its Text3.
			Call HomeMove74.DefInstance.ShowDialog()
		ElseIf (Not home_key) And pulser_key And (Not velocity_key) And (Not relative_key) And (Not absolute_key) Then 
			CMD_Speed_Profile.Enabled = False
			Single_axis_move_mode(intChoiceAxisNo) = 3
            Call MPconfig74.DefInstance.ShowDialog()
        ElseIf (Not home_key) And (Not pulser_key) And velocity_key And (Not relative_key) And (Not absolute_key) Then
			CMD_Speed_Profile.Enabled = False
			Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
        ElseIf (Not home_key) And (Not pulser_key) And (Not velocity_key) And relative_key And (Not absolute_key) Then
			CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
        ElseIf (Not home_key) And (Not pulser_key) And (Not velocity_key) And (Not relative_key) And absolute_key Then
			CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
        End If
    End Sub
	
	''' <summary>
	''' Start handler: button 1 moves in the first direction (Position1, distance and speeds as
	''' stored) and button 0 in the second (Position2, negated values). DBoolean2go blocks re-entry
	''' and also stops Timer1 from polling during the handler, so every exit path must clear it.
	''' </summary>
	Private Sub DBoolean2_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
		Dim targetPos, currentPos As Double
		If DefInstance.IsInitializing = False Then Exit Sub
		If DBoolean2go Then Exit Sub
		DBoolean2go = True
		' Only buttons 0 and 1 are handled, and the guard is cleared before leaving.
		If e.buttonNo > 1 Then
			DBoolean2go = False
			Exit Sub
		End If
		' A release clears in_move, unlocks the panel and returns DBoolean1 to control mode.
		If e.state = 0 Then
			in_move = 0
			Next_Card.Enabled = True
			Next_Axis.Enabled = True
			Save_Config.Enabled = True
			Close_Renamed.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle( &HFF8080)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle( &HFFC0C0)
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
		Else
			Next_Card.Enabled = False
			Next_Axis.Enabled = False
			Save_Config.Enabled = False
			Close_Renamed.Enabled = False
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle( &HC0C0C0)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle( &HC0C0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = False
			grp_Single_axis_move_repeat_mode_1.Enabled = False
			grp_Single_axis_move_profile_0.Enabled = False
			grp_Single_axis_move_profile_1.Enabled = False
			Move_Delay.Enabled = False
			Distance.Enabled = False
			Start_Velocity.Enabled = False
			S_Acceleration.Enabled = False
			S_Deceleration.Enabled = False
			' The move starts only when motion_done returns 0, 17 or 18. Any other code is shown
			' as Check_io_sts text, and both start buttons are released.
			io_sts = B_8174_motion_done(intChoiceAxisNo)
			If io_sts <> 0 And io_sts <> 17 And io_sts <> 18 Then
				' The curve window is taken off TopMost around each MsgBox so that it cannot cover
				' the message box, then set back.
				Velocity74.DefInstance.TopMost = False
				MsgBox("Axis " & intChoiceAxisNo & " is Not Ready or In moving:" & Check_io_sts(io_sts))
				Velocity74.DefInstance.TopMost = True
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
				DBoolean2go = False
				Exit Sub
			End If
			' A nonzero in_move means a repeat run is already under way, so a second start is
			' refused.
			If in_move Then
				Velocity74.DefInstance.TopMost = False
				MsgBox("In repreat mode moving")
				Velocity74.DefInstance.TopMost = True
				DBoolean2go = False
                Exit Sub
			End If
			intChoiceAxisNoa = intChoiceAxisNo
			If e.buttonNo = 1 Then
				' Modes are checked from absolute (key 4) down to home (key 0), and the first key
				' that is on decides the move.
				If DBoolean1.GetState(4) = 1 Then
					' With repeat mode 0 a single move starts here. Profile 0 calls the ta
					' routine, and any other profile calls the sa routine with the two extra s
					' values.
					If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            B_8174_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' Direction is found after the start by comparing target and current
							' position. For example, target 1000 and current 200 give 1, and equal
							' positions give -1.
							B_8174_get_target_pos(intChoiceAxisNo, targetPos)
							B_8174_get_position(intChoiceAxisNo, currentPos)
							If targetPos > currentPos Then
								move_direction(intChoiceAxisNo) = 1
							Else
								move_direction(intChoiceAxisNo) = -1
							End If
						Else
                            B_8174_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							B_8174_get_target_pos(intChoiceAxisNo, targetPos)
							B_8174_get_position(intChoiceAxisNo, currentPos)
							If targetPos > currentPos Then
								move_direction(intChoiceAxisNo) = 1
							Else
								move_direction(intChoiceAxisNo) = -1
							End If
						End If
					Else
						' In repeat mode no move starts here. The handler sets Thread0_go, passes
						' the button in Thread0_plus and sets intSelectedIndexa to 0 for absolute
						' or 1 for relative, then marks in_move.
						in_move = 0
						Thread0_go = 1
						Thread0_plus = e.buttonNo
						intSelectedIndexa = 0
						in_move = 1
					End If
				ElseIf DBoolean1.GetState(3) = 1 Then 
					If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            B_8174_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' Relative direction follows the sign of the stored distance, and a
							' distance of 0 gives -1.
							If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
								move_direction(intChoiceAxisNo) = 1
							Else
								move_direction(intChoiceAxisNo) = -1
							End If
						Else
                            B_8174_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
								move_direction(intChoiceAxisNo) = 1
							Else
								move_direction(intChoiceAxisNo) = -1
							End If
						End If
					Else
						in_move = 0
						Thread0_go = 1
						Thread0_plus = e.buttonNo
						intSelectedIndexa = 1
						in_move = 1
					End If
				ElseIf DBoolean1.GetState(2) = 1 Then 
					' Velocity mode passes the stored speeds unchanged on this button and always
					' records direction 1.
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        B_8174_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
						move_direction(intChoiceAxisNo) = 1
					Else
                        B_8174_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
						move_direction(intChoiceAxisNo) = 1
					End If
				ElseIf DBoolean1.GetState(1) = 1 Then 
					' Pulser mode records direction 0.
					B_8174_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
					move_direction(intChoiceAxisNo) = 0
				ElseIf DBoolean1.GetState(0) = 1 Then 
					' With Check1 unchecked a plain home move uses the stored speed. With it
					' checked, a home search runs at the absolute value of the max speed, which is
					' positive on this button, using the Text3 value from HomeMove74.
					If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        B_8174_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					Else
                        B_8174_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove74.DefInstance.Text3.Text))
					End If
					If Single_axis_move_speed_max(intChoiceAxisNo) > 0 Then
						move_direction(intChoiceAxisNo) = 1
					Else
						move_direction(intChoiceAxisNo) = -1
					End If
				Else
					' If no mode key is on, the user is told to pick one and both start buttons
					' are released.
					Velocity74.DefInstance.TopMost = False
					MsgBox("Press 'Operation Mode' Button First")
					Velocity74.DefInstance.TopMost = True
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
			Else
				' Mirrors the button-1 branch using Position2 for absolute moves and negated
				' distance and speeds elsewhere.
				If DBoolean1.GetState(4) = 1 Then
					If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            B_8174_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							B_8174_get_target_pos(intChoiceAxisNo, targetPos)
							B_8174_get_position(intChoiceAxisNo, currentPos)
							If targetPos > currentPos Then
								move_direction(intChoiceAxisNo) = 1
							Else
								move_direction(intChoiceAxisNo) = -1
							End If
						Else
                            B_8174_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							B_8174_get_target_pos(intChoiceAxisNo, targetPos)
							B_8174_get_position(intChoiceAxisNo, currentPos)
							If targetPos > currentPos Then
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
				ElseIf DBoolean1.GetState(3) = 1 Then 
					If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            ' The distance is negated and the recorded direction inverted. For
                            ' example, a stored distance of 300 moves -300 and records -1.
                            B_8174_start_tr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
								move_direction(intChoiceAxisNo) = -1
							Else
								move_direction(intChoiceAxisNo) = 1
							End If
						Else
                            B_8174_start_sr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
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
				ElseIf DBoolean1.GetState(2) = 1 Then 
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' Both speeds are negated, so the axis runs backward and direction is -1.
                        B_8174_tv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = -1
                    Else
                        B_8174_sv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
						move_direction(intChoiceAxisNo) = -1
					End If
				ElseIf DBoolean1.GetState(1) = 1 Then 
                    B_8174_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = 0
				ElseIf DBoolean1.GetState(0) = 1 Then 
					If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        B_8174_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
					Else
                        ' The home search runs at the negated absolute max speed, so it always
                        ' heads in the negative direction.
                        B_8174_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), -System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove74.DefInstance.Text3.Text))
					End If
					' Direction is 1 only for a plain home move with a positive stored speed, and
					' a home search always records -1.
					If Single_axis_move_speed_max(intChoiceAxisNo) > 0 And Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
						move_direction(intChoiceAxisNo) = 1
					Else
						move_direction(intChoiceAxisNo) = -1
					End If
				Else
					Velocity74.DefInstance.TopMost = False
					MsgBox("Press 'Operation Mode' Button First")
					Velocity74.DefInstance.TopMost = True
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
			End If
			' Clears the guard at the end of the press path so Timer1 and later clicks can run
			' again.
			DBoolean2go = False
		End If
    End Sub
	
    ''' <summary>
    ''' Selects the last card and its first axis at four axes per card. For example,
    ''' MAX_CARDS_PCI_8174 = 2 gives card 1 and axis 4.
    ''' </summary>
    Private Sub Operate74_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        intChoiceCardNo = MAX_CARDS_PCI_8174 - 1
        intChoiceAxisNo = (MAX_CARDS_PCI_8174 - 1) * 4
        Load_Config74()
        DBoolean1.ButtonNum = 5
        DBoolean1.RadioButton = True
        DO_B_Set.ButtonNum = 4
        DBoolean3.Caption = "Stop"
        ' para_flag is held at 1 while DisplayData fills the controls, so their change handlers
        ' ignore the updates.
        para_flag = 1
        Call DisplayData()
        para_flag = 0
        ' The worker thread starts before IsInitializing becomes True, and only then do the
        ' handlers respond.
        Thread_0.Start()
        DefInstance.IsInitializing = True
    End Sub
	
	''' <summary>
	''' Stops the axis on close, using emg_stop when Text7 shows "Wait INP" and otherwise sd_stop
	''' with the configured decel time. It then closes the child windows, aborts the worker thread
	''' and clears IsInitializing.
	''' </summary>
	Private Sub Operate74_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		If Text7.Text = "Wait INP" Then
			Call B_8174_emg_stop(intChoiceAxisNo)
		Else
			Call B_8174_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))
		End If
        Call Velocity74.DefInstance.Close()
        Call SpeedProfile74b.DefInstance.Close()
		' The caption is reset so that the next opening of the panel starts in the "Show Curve"
		' state.
		CMD_Show_Vel.Text = "Show Curve"
		Thread_0.Abort()
		bolOperate74a = False
        DefInstance.IsInitializing = False
    End Sub
	
	''' <summary>
	''' Writes the Text6 value into the feedback position, command and target, and clears the error
	''' counter in between, so all four start from the same value.
	''' </summary>
	Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
		Call B_8174_set_position(intChoiceAxisNo, CDbl(Text6.Text))
		B_8174_set_command(intChoiceAxisNo, CDbl(Text6.Text))
		Call B_8174_reset_error_counter(intChoiceAxisNo)
		Call B_8174_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))
	End Sub
	
	''' <summary>
	''' Static i_Text6 keeps the last numeric entry, and non-numeric text is replaced with it.
	''' Writing Text6.Text fires this handler again, now with numeric text, so the value is simply
	''' stored again.
	''' </summary>
	Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged
		Static i_Text6 As Double
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Any conversion error in the checks below lands at M_Error and only shows the message.
        On Error GoTo M_Error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Text6.Text) Then
            i_Text6 = Text6.Text
        Else
            Text6.Text = i_Text6
        End If
        Exit Sub
M_Error:
        MsgBox("Float Number required ")
    End Sub
	
    ''' <summary>
    ''' Polls the axis on every tick. A tick is skipped for other card types, before loading, during
    ''' bolInRWData, or while this handler or DBoolean2 is still running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim intCommandValue As Integer
        Dim currentSpeed, feedbackPos As Double
        Dim targetPos As Double
        On Error GoTo Errextmp0
		If ChoiceCardType <> "PCI-8174" Then Exit Sub
		If DefInstance.IsInitializing = False Then Exit Sub
        If bolInRWData Then Exit Sub
        If timer1go Or DBoolean2go Then Exit Sub
		timer1go = True
		' Bits 0 to 14 of io_sts go to DBoolean4 in reverse order: weight 1 goes to index 14 and
		' weight 16384 to index 0. Each call receives the masked value, either 0 or the bit's
		' weight.
		B_8174_get_io_status(intChoiceAxisNo, io_sts)
		DBoolean4.SetState(14, 1 And io_sts)
		DBoolean4.SetState(13, 2 And io_sts)
		DBoolean4.SetState(12, 4 And io_sts)
		DBoolean4.SetState(11, 8 And io_sts)
		DBoolean4.SetState(10, 16 And io_sts)
		DBoolean4.SetState(9, 32 And io_sts)
		DBoolean4.SetState(8, 64 And io_sts)
		DBoolean4.SetState(7, 128 And io_sts)
		DBoolean4.SetState(6, 256 And io_sts)
		DBoolean4.SetState(5, 512 And io_sts)
		DBoolean4.SetState(4, 1024 And io_sts)
		DBoolean4.SetState(3, 2048 And io_sts)
		DBoolean4.SetState(2, 4096 And io_sts)
		DBoolean4.SetState(1, 8192 And io_sts)
		DBoolean4.SetState(0, 16384 And io_sts)
		' In pulser mode (3) the speed is not read from the card and shows 0.
		If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then
            Call B_8174_get_current_speed(intChoiceAxisNo, currentSpeed)
        Else
            currentSpeed = 0
        End If
		Show_Vel.Text = Str(currentSpeed)
		Call B_8174_get_command(intChoiceAxisNo, intCommandValue)
		Command_Position.Text = Str(intCommandValue)
        Call B_8174_get_position(intChoiceAxisNo, feedbackPos)
		Text5_1.Text = Str(feedbackPos)
		' Following error is command minus feedback rounded by CInt. For example, command 1000 and
		' feedback 997.6 give 1000 - 998 = 2.
		Text5_2.Text = Str(intCommandValue - CInt(feedbackPos))
        Call B_8174_get_target_pos(intChoiceAxisNo, targetPos)
		Text5_3.Text = Str(targetPos)
		' io_sts is reused for the motion_done code. Its Check_io_sts text in Text7 is what Closed
		' and DBoolean3 compare with "Wait INP".
		io_sts = B_8174_motion_done(intChoiceAxisNo)
		Text7.Text = Check_io_sts(io_sts)
		
		' In repeat mode 0, done code 0 while Next_Card is still disabled means a started move has
		' finished. The panel colours are restored, and DBoolean2_ButtonClick is called directly
		' for both buttons after their states are cleared. DBoolean2go is known to be False here,
		' so the handler proceeds.
		If grp_Single_axis_move_repeat_mode_0.Checked Then
			If B_8174_motion_done(intChoiceAxisNo) = 0 And (Not Next_Card.Enabled) Then
				DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
				DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
				DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle( &HFF8080)
				DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle( &HFFC0C0)
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle( &HFF8080)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle( &HFFC0C0)
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
                Call DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
                Call DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))
            End If
        End If
        ' The card's general inputs 0 to 3 go to DI_B using the same mask pattern.
        B_8174_get_gpio_input(intChoiceCardNo, DI_Data)
		DI_B.SetState(0, 1 And DI_Data)
		DI_B.SetState(1, 2 And DI_Data)
		DI_B.SetState(2, 4 And DI_Data)
		DI_B.SetState(3, 8 And DI_Data)
        ' timer1go is cleared on both the normal and error paths, so a failing card call cannot
        ' block later ticks.
        timer1go = 0
		Exit Sub
Errextmp0:
		timer1go = 0
	End Sub
	
	''' <summary>
	''' On a press, stops the axis, using emg_stop while Text7 shows "Wait INP" and otherwise
	''' sd_stop with 0.1. It then clears in_move, releases the start buttons and unlocks the panel
	''' as a DBoolean2 release does.
	''' </summary>
	Private Sub DBoolean3_ButtonClick_1(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        If DefInstance.IsInitializing = False Then Exit Sub
		If e.state = 1 Then
            If Text7.Text = "Wait INP" Then
                Call B_8174_emg_stop(intChoiceAxisNo)
            Else
                Call B_8174_sd_stop(intChoiceAxisNo, 0.1)
            End If
			in_move = 0
            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
            ' The UI thread is blocked for 300 ms before the stop button itself is released.
            Call System.Threading.Thread.Sleep(300)
            DBoolean3.SetState(0, 0)
            Next_Card.Enabled = True
			Next_Axis.Enabled = True
			Save_Config.Enabled = True
			Close_Renamed.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle( &HFF8080)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle( &HFFC0C0)
			grp_Single_axis_move_repeat_mode_0.Enabled = True
			grp_Single_axis_move_repeat_mode_1.Enabled = True
			grp_Single_axis_move_profile_0.Enabled = True
			grp_Single_axis_move_profile_1.Enabled = True
			Move_Delay.Enabled = True
			Distance.Enabled = True
			Start_Velocity.Enabled = True
			S_Acceleration.Enabled = True
			S_Deceleration.Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Clears both re-entry guards and in_move before switching card, so polling and starting work
	''' on the new card. para_flag mutes the change handlers while DisplayData and DisplayCardInfo
	''' refill the controls.
	''' </summary>
	Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
		timer1go = 0
		DBoolean2go = 0
		in_move = 0
		para_flag = 1
		Call NextChoiceCardNo(CARDS_PCI_8174_Status)
        Call DisplayData()
        Call DisplayCardInfo()
        para_flag = 0
	End Sub
	
	''' <summary>
	''' Same reset sequence as Next_Card, but advances to the next axis.
	''' </summary>
	Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
		timer1go = 0
		DBoolean2go = 0
		in_move = 0
        para_flag = 1
        Call NextCoiceAxisNo(CARDS_PCI_8174_Status)
        Call DisplayData()
        Call DisplayCardInfo()
        para_flag = 0
    End Sub
End Class
