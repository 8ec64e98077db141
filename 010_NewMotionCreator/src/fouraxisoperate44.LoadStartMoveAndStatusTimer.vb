Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate44
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Creates a new form on first use or after the previous one was disposed, so callers always
	''' get a live instance. m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As fouraxisoperate44
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New fouraxisoperate44()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As fouraxisoperate44)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Despite the name, this turns True only at the end of the Load handler. Timer1_Tick and the
	''' TextChanged handlers check it and do nothing before setup has finished.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		' Locks panel 1 and the shared controls for the whole move. They are unlocked by the STOP
		' handler, or by Timer1_Tick once a non-repeat move reports done.
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' Panel slot 0, plus = 1 uses the configured relative distance as it stands.
		stratmove(0, 1)
	End Sub
	
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
        ' Clears the repeat-run flags first, then issues the emergency stop. This keeps a
        ' repeating run from starting another leg on this axis.
        in_move(0) = 0
		Thread0_go = 0
		PCI_8144.B_8144_emg_stop(intChoiceAxisNo1)
		Next_Card_1.Enabled = True
		' The next-axis button is only offered in operation mode 0, the only mode in which
		' stratmove starts any motion.
		If cbo_Operation_Mode.SelectedIndex = 0 Then
			Next_Axis_1.Enabled = True
		End If
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		cbo_Operation_Mode.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' plus = 0 makes stratmove negate the configured distance, so the move runs opposite to GO
		' UP.
		stratmove(0, 0)
	End Sub
	
	Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' Panel slot 1 in the reverse direction. Same locking pattern as panel 1, but on Frame8
		' and the _2 controls.
		stratmove(1, 0)
	End Sub
	
	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
        in_move(1) = 0
		Thread1_go = 0
		PCI_8144.B_8144_emg_stop(intChoiceAxisNo2)
		Next_Card_2.Enabled = True
		Next_Axis_2.Enabled = True
		Frame8.Enabled = True
		cmd_GO_UP_2.Enabled = True
		cmd_GO_DOWN_2.Enabled = True
		cbo_Operation_Mode.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(1, 1)
    End Sub
	
	Private Sub fouraxisoperate44_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each per-axis mode combo starts at index 0, which stratmove treats as the only mode that
        ' moves an axis.
        cbo_Operation_Mode_1.SelectedIndex = 0
        cbo_Operation_Mode_2.SelectedIndex = 0
        cbo_Operation_Mode_3.SelectedIndex = 0
        cbo_Operation_Mode_4.SelectedIndex = 0

        cbo_Operation_Mode.SelectedIndex = 0
		' All four panels default to the last card and its four axes. For example, if
		' MAX_CARDS_PCI_8144 were 2, the card would be 1 and the axes 4, 5, 6 and 7. These must be
		' set before DisplayData, which indexes the parameter arrays by them.
		intChoiceCardNo1 = MAX_CARDS_PCI_8144 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8144 - 1) * 4
		intChoiceCardNo2 = MAX_CARDS_PCI_8144 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8144 - 1) * 4 + 1
		intChoiceCardNo3 = MAX_CARDS_PCI_8144 - 1
		intChoiceAxisNo3 = (MAX_CARDS_PCI_8144 - 1) * 4 + 2
		intChoiceCardNo4 = MAX_CARDS_PCI_8144 - 1
		intChoiceAxisNo4 = (MAX_CARDS_PCI_8144 - 1) * 4 + 3
		Load_Config44()
        DisplayCardInfoWithCardNo(intChoiceCardNo1)
        '===Operation panel initializing
        para_flag = 1
        DisplayData() 'speed data
        para_flag = 0
		' The four threads start only after the configuration is loaded. stratmove hands
		' repeat-mode moves off through the ThreadN_go and ThreadN_plus flags instead of starting
		' them itself.
		Thread_0.Start()
		Thread_1.Start()
        Thread_2.Start()
        Thread_3.Start()
		' Set last, so the timer and the text handlers become active only once the form is fully
		' loaded.
		DefInstance.IsInitializing = True
		IsInitializing = True
	End Sub
	
	''' <summary>
	''' Index selects the panel slot: 0 to 2 map to axes 1 to 3, and any other value falls to axis
	''' 4. plus = 1 moves by +distance, anything else by -distance. Nothing happens unless the
	''' global operation mode is 0.
	''' </summary>
	Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		Dim i_state As Integer
		If cbo_Operation_Mode.SelectedIndex = 0 Then
			If Index = 0 Then
				intChoiceAxisNoa(Index) = intChoiceAxisNo1
				intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
			ElseIf Index = 1 Then 
				intChoiceAxisNoa(Index) = intChoiceAxisNo2
				intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
			ElseIf Index = 2 Then 
				intChoiceAxisNoa(Index) = intChoiceAxisNo3
				intSelectedIndexa(Index) = cbo_Operation_Mode_3.SelectedIndex
			Else 
				intChoiceAxisNoa(Index) = intChoiceAxisNo4
				intSelectedIndexa(Index) = cbo_Operation_Mode_4.SelectedIndex
			End If
		
			' A nonzero i_state means the axis is still busy, so no new move is started on top of
			' it.
			Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(Index), i_state)
            
			If i_state Then
				MsgBox("Axis is Not Ready or In moving")
			ElseIf in_move(Index) Then 
				MsgBox("In repreat mode moving")
			Else
				If plus = 1 Then
					' Only per-axis mode index 0 starts motion. Other indexes fall through without
					' any action.
					If intSelectedIndexa(Index) = 0 Then
						If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
							' Profile 0 uses the trapezoidal start call, matching the T-curve
							' radio in DisplayData. Any other value uses the S-curve call.
							If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)))
                                ' move_direction records the sign of the commanded distance. For
                                ' example, a distance of -500 gives -1. A distance of 0 also
                                ' yields -1 here.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                    move_direction(intChoiceAxisNoa(Index)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(Index)) = -1
                                End If
                            Else
                                PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)))
                                If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                    move_direction(intChoiceAxisNoa(Index)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(Index)) = -1
                                End If
                            End If
						Else
							' in_move is cleared while the slot's go and plus flags are written,
							' then set again. The slot counts as running only after both flags
							' hold the new request.
							in_move(Index) = 0
							If Index = 0 Then
								Thread0_go = 1
								Thread0_plus = plus
							ElseIf Index = 1 Then 
								Thread1_go = 1
								Thread1_plus = plus
							ElseIf Index = 2 Then 
								Thread2_go = 1
								Thread2_plus = plus
							Else
								Thread3_go = 1
								Thread3_plus = plus
							End If
							in_move(Index) = 1
						End If
					End If
				Else
					If intSelectedIndexa(Index) = 0 Then
						If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
							If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                ' Negating the stored distance reverses the move. For example, a
                                ' stored -500 is commanded as +500, so the direction becomes 1; a
                                ' distance of 0 gives 1 in this branch.
                                PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)))
                                If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                    move_direction(intChoiceAxisNoa(Index)) = -1
                                Else
                                    move_direction(intChoiceAxisNoa(Index)) = 1
                                End If
                            Else
                                PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)))
                                If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                    move_direction(intChoiceAxisNoa(Index)) = -1
                                Else
                                    move_direction(intChoiceAxisNoa(Index)) = 1
                                End If
                            End If
						Else
							' The repeat hand-off is the same as in the plus branch, but plus = 0
							' is stored so the repeated moves run in the reverse direction.
							in_move(Index) = 0
							If Index = 0 Then
								Thread0_go = 1
								Thread0_plus = plus
							ElseIf Index = 1 Then 
								Thread1_go = 1
								Thread1_plus = plus
							ElseIf Index = 2 Then 
								Thread2_go = 1
								Thread2_plus = plus
							Else
								Thread3_go = 1
								Thread3_plus = plus
							End If
							in_move(Index) = 1
						End If
					End If
				End If
			End If
		End If
	End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim i_gets_status As Short
        Dim i_limits As Integer
        Dim i_state As Integer
        Dim i_pulse As Integer
        '===Warning re-entrant code!! Identified and prevent re-entrant code
        On Error GoTo Err
        If ChoiceCardType = "PCI-8144" Then
            ' Polling waits until Load has finished.
            If Not Me.IsInitializing Then Exit Sub
            ' timer1go keeps a tick from running while an earlier tick is still inside the body.
            If Not timer1go Then
                timer1go = True
                'Frame DBoolean5 (list of Axis1 LEDs)
                Call PCI_8144.B_8144_get_mio_status(intChoiceAxisNo1, i_limits)
                DBoolean5.SetState(6, i_limits And 1)
                DBoolean5.SetState(5, i_limits And 2)
                DBoolean5.SetState(4, i_limits And 4)
                DBoolean5.SetState(3, i_limits And 8)
                DBoolean5.SetState(2, i_limits And 16)
                DBoolean5.SetState(1, i_limits And 32)
                DBoolean5.SetState(0, i_limits And 64)
                'Frame DBoolean8 (list of Axis2 LEDs)
                Call PCI_8144.B_8144_get_mio_status(intChoiceAxisNo2, i_limits)
                DBoolean8.SetState(6, i_limits And 1)
                DBoolean8.SetState(5, i_limits And 2)
                DBoolean8.SetState(4, i_limits And 4)
                DBoolean8.SetState(3, i_limits And 8)
                DBoolean8.SetState(2, i_limits And 16)
                DBoolean8.SetState(1, i_limits And 32)
                DBoolean8.SetState(0, i_limits And 64)
                'Frame DBoolean9 (list of Axis3 LEDs)
                Call PCI_8144.B_8144_get_mio_status(intChoiceAxisNo3, i_limits)
                DBoolean9.SetState(6, i_limits And 1)
                DBoolean9.SetState(5, i_limits And 2)
                DBoolean9.SetState(4, i_limits And 4)
                DBoolean9.SetState(3, i_limits And 8)
                DBoolean9.SetState(2, i_limits And 16)
                DBoolean9.SetState(1, i_limits And 32)
                DBoolean9.SetState(0, i_limits And 64)
                'Frame DBoolean10 (list of Axis4 LEDs)
                Call PCI_8144.B_8144_get_mio_status(intChoiceAxisNo4, i_limits)
                DBoolean10.SetState(6, i_limits And 1)
                DBoolean10.SetState(5, i_limits And 2)
                DBoolean10.SetState(4, i_limits And 4)
                DBoolean10.SetState(3, i_limits And 8)
                DBoolean10.SetState(2, i_limits And 16)
                DBoolean10.SetState(1, i_limits And 32)
                DBoolean10.SetState(0, i_limits And 64)

                'Frame DBoolean11 Axis1  (list of Axis1 drive inputs ... INP, PEL, MEL, ORG, EZ)
                Call PCI_8144.B_8144_motion_status(intChoiceAxisNo1, i_gets_status)
                ' Bit 0 of the motion status is inverted before display, so that LED is lit when
                ' the bit is clear. Bits 1 to 4 are shown as they are.
                DBoolean11.SetState(4, Not i_gets_status And 1)
                DBoolean11.SetState(3, i_gets_status And 2)
                DBoolean11.SetState(2, i_gets_status And 4)
                DBoolean11.SetState(1, i_gets_status And 8)
                DBoolean11.SetState(0, i_gets_status And 16)
                'Frame DBoolean12 Axis2  (list of Axis2 drive inputs ... INP, PEL, MEL, ORG, EZ)
                Call PCI_8144.B_8144_motion_status(intChoiceAxisNo2, i_gets_status)
                DBoolean12.SetState(4, Not i_gets_status And 1)
                DBoolean12.SetState(3, i_gets_status And 2)
                DBoolean12.SetState(2, i_gets_status And 4)
                DBoolean12.SetState(1, i_gets_status And 8)
                DBoolean12.SetState(0, i_gets_status And 16)
                'Frame DBoolean13 Axis3  (list of Axis3 drive inputs ... INP, PEL, MEL, ORG, EZ)
                Call PCI_8144.B_8144_motion_status(intChoiceAxisNo3, i_gets_status)
                DBoolean13.SetState(4, Not i_gets_status And 1)
                DBoolean13.SetState(3, i_gets_status And 2)
                DBoolean13.SetState(2, i_gets_status And 4)
                DBoolean13.SetState(1, i_gets_status And 8)
                DBoolean13.SetState(0, i_gets_status And 16)
                'Frame DBoolean14 Axis4  (list of Axis4 drive inputs ... INP, PEL, MEL, ORG, EZ)
                Call PCI_8144.B_8144_motion_status(intChoiceAxisNo4, i_gets_status)
                DBoolean14.SetState(4, Not i_gets_status And 1)
                DBoolean14.SetState(3, i_gets_status And 2)
                DBoolean14.SetState(2, i_gets_status And 4)
                DBoolean14.SetState(1, i_gets_status And 8)
                DBoolean14.SetState(0, i_gets_status And 16)


                ' A disabled frame with repeat mode off and the axis reporting done means a single
                ' move started from this panel has finished. The panel's controls are then
                ' unlocked.
                Call PCI_8144.B_8144_motion_done(intChoiceAxisNo1, i_state)
                If Repeat_Mode_OFF_1.Checked = True And i_state = 0 And Frame6.Enabled = False Then
                    Next_Card_1.Enabled = True
                    ' As in the STOP handler, panel 1's next-axis button returns only in operation
                    ' mode 0. The other panels re-enable it unconditionally.
                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                        Next_Axis_1.Enabled = True
                    End If
                    Frame6.Enabled = True
                    cmd_GO_UP_1.Enabled = True
                    cmd_GO_DOWN_1.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
                Call PCI_8144.B_8144_motion_done(intChoiceAxisNo2, i_state)
                If Repeat_Mode_OFF_2.Checked = True And i_state = 0 And Frame8.Enabled = False Then
                    Next_Card_2.Enabled = True
                    Next_Axis_2.Enabled = True
                    Frame8.Enabled = True
                    cmd_GO_UP_2.Enabled = True
                    cmd_GO_DOWN_2.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
                Call PCI_8144.B_8144_motion_done(intChoiceAxisNo3, i_state)
                ' Panels 3 and 4 are unlocked the same way, using Frame10 and Frame12 as their
                ' busy markers.
                If Repeat_Mode_OFF_3.Checked = True And i_state = 0 And Frame10.Enabled = False Then
                    Next_Card_3.Enabled = True
                    Next_Axis_3.Enabled = True
                    Frame10.Enabled = True
                    cmd_GO_UP_3.Enabled = True
                    cmd_GO_DOWN_3.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
                Call PCI_8144.B_8144_motion_done(intChoiceAxisNo4, i_state)
                If Repeat_Mode_OFF_4.Checked = True And i_state = 0 And Frame12.Enabled = False Then
                    Next_Card_4.Enabled = True
                    Next_Axis_4.Enabled = True
                    Frame12.Enabled = True
                    cmd_GO_UP_4.Enabled = True
                    cmd_GO_DOWN_4.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If

                ' The remaining pulse count of each axis is read fresh on every tick and shown as
                ' plain text.
                PCI_8144.B_8144_get_remaining_pulse(intChoiceAxisNo1, i_pulse)
                Me.RemainingPulse0.Text = CStr(i_pulse)
                PCI_8144.B_8144_get_remaining_pulse(intChoiceAxisNo2, i_pulse)
                Me.RemainingPulse1.Text = CStr(i_pulse)
                PCI_8144.B_8144_get_remaining_pulse(intChoiceAxisNo3, i_pulse)
                Me.RemainingPulse2.Text = CStr(i_pulse)
                PCI_8144.B_8144_get_remaining_pulse(intChoiceAxisNo4, i_pulse)
                Me.RemainingPulse3.Text = CStr(i_pulse)

                ' Reached only when every call succeeded. The Err path clears the flag otherwise.
                timer1go = False
            End If
        End If
        Exit Sub
' The error is swallowed. Only the re-entry guard is reset, and the remaining updates for this
' tick are skipped.
Err:
        timer1go = False
    End Sub
	
	Private Sub DisplayData()
		' Repeat mode and profile are stored as numbers and shown as radio pairs: any nonzero
		' value checks ON or S-curve, and 0 checks OFF or T-curve.
		Repeat_Mode_ON_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo1)
		Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
        Vel_S_Curve_1.Checked = Single_axis_move_profile(intChoiceAxisNo1)
        Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
		' Str puts a leading space before non-negative numbers, so the boxes show values such as "
		' 500".
		Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
		Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
		Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
		T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
		' The delay is stored in thousandths and shown divided by 1000. For example, a stored 1500
		' displays as " 1.5".
		Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000#)
		
		Repeat_Mode_ON_2.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo2)
		Repeat_Mode_OFF_2.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))
        Vel_S_Curve_2.Checked = Single_axis_move_profile(intChoiceAxisNo2)
        Vel_T_Curve_2.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo2))
		Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))
		Start_Velocity_2.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo2))
		Maximum_Velocity_2.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo2))
		T_Acceleration_2.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo2))
		Move_Delay_2.Text = Str(Single_axis_move_delay(intChoiceAxisNo2) / 1000#)
		
		Repeat_Mode_ON_3.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo3)
		Repeat_Mode_OFF_3.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo3))
        Vel_S_Curve_3.Checked = Single_axis_move_profile(intChoiceAxisNo3)
        Vel_T_Curve_3.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo3))
		Distance3.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo3))
		Start_Velocity_3.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo3))
		Maximum_Velocity_3.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo3))
		T_Acceleration_3.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo3))
		Move_Delay_3.Text = Str(Single_axis_move_delay(intChoiceAxisNo3) / 1000#)

        Repeat_Mode_ON_4.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo4)
        Repeat_Mode_OFF_4.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo4))
        Vel_S_Curve_4.Checked = Single_axis_move_profile(intChoiceAxisNo4)
        Vel_T_Curve_4.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo4))
        Distance4.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo4))
        Start_Velocity_4.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo4))
        Maximum_Velocity_4.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo4))
        T_Acceleration_4.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo4))
        Move_Delay_4.Text = Str(Single_axis_move_delay(intChoiceAxisNo4) / 1000#)
        
        ' Frame captions report the card and axis actually selected, for example "Card 1 Axis 4".
        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
		Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
		Frame10.Text = "Card " & intChoiceCardNo3 & " Axis " & intChoiceAxisNo3
        Frame12.Text = "Card " & intChoiceCardNo4 & " Axis " & intChoiceAxisNo4

        ' Frame9 and Frame2, Frame4 and Frame5 carry only the axis number, in the same order as
        ' axes 1 to 4.
        Frame9.Text = "Axis " & intChoiceAxisNo1
        Frame2.Text = "Axis " & intChoiceAxisNo2
        Frame4.Text = "Axis " & intChoiceAxisNo3
        Frame5.Text = "Axis " & intChoiceAxisNo4
    End Sub

    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo Err
        If para_flag Then Exit Sub '===Operation panel initializing
        ' With Option Strict Off the text is converted implicitly when stored. Empty or
        ' non-numeric text raises a conversion error, which jumps to the message below and leaves
        ' the stored value unchanged.
        Single_axis_move_speed_min(intChoiceAxisNo1) = Start_Velocity_1.Text
        Exit Sub
Err:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo Err
        If para_flag Then Exit Sub '===Operation panel initializing
        ' Writes the typed maximum velocity into the array slot for panel 1's current axis, which
        ' stratmove reads when it starts the next move.
        Single_axis_move_speed_max(intChoiceAxisNo1) = Maximum_Velocity_1.Text
        Exit Sub
Err:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo Err
        If para_flag Then Exit Sub '===Operation panel initializing
        ' The acceleration time typed here is passed as the last argument of the start-move calls
        ' in stratmove.
        Single_axis_move_time_acc(intChoiceAxisNo1) = T_Acceleration_1.Text
        Exit Sub
Err:
        MsgBox("Float Number required ")
    End Sub
End Class
