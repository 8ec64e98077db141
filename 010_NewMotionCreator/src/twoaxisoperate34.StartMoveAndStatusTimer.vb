' Starts jog-style moves on the two axes this form shows and keeps the form in step with the
' motion card. stratmove reads the chosen axis and mode for slot 0 or 1 and starts either a single
' absolute or relative move, or arms repeat mode through shared flags. Timer1_Tick polls I/O,
' speed and position on each tick, plots signed speeds and re-enables the controls once a single
' move ends. DisplayData copies the per-axis parameter arrays into the controls. The TextChanged
' handlers write edits back into those arrays, so a later stratmove uses the new values.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate34
    Inherits System.Windows.Forms.Form
	
	
	'Set two axises start move,INDEX means 1 or 2 axis, plus is direction
	Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		' Index picks the form slot: 0 maps to axis 1 and its mode combo, and any other value maps
		' to axis 2. plus = 1 moves toward Position1 or a positive distance, and any other value
		' moves toward Position2 or a negated distance. Every parameter is read from the shared
		' per-axis arrays indexed by the physical axis number, not by Index.
		Dim current_value As Double
        Dim pulse_command As Double

        
		' The axis number and combo index are cached per slot so the rest of the method and other
		' code can read intChoiceAxisNoa and intSelectedIndexa for this slot.
		If Index = 0 Then
			intChoiceAxisNoa(Index) = intChoiceAxisNo1
			intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
		Else
			intChoiceAxisNoa(Index) = intChoiceAxisNo2
			intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
		End If
		
		' While in_move for this slot is nonzero, repeat mode is armed, so no new move is started
		' and only a message is shown.
		If in_move(Index) <> 0 Then
			MsgBox("In repreat mode moving")
			
		ElseIf plus = 1 Then 
			' Combo index 0 means an absolute move to a stored position and 1 means a relative
			' move by OM_Distance; any other index, including -1 for no selection, starts nothing.
			Select Case intSelectedIndexa(Index)
				Case 0
					' Repeat_Mode 0 starts one move at once; any other value only arms repeat mode
					' below.
					If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
						If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
							' When deceleration equals acceleration, the single-rate call is
							' enough; otherwise the call that takes separate acceleration and
							' deceleration is used.
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then 
								Call Pci_8134.start_a_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index)))) 'start move
								' Direction is read back after the move starts. A commanded value
								' of 5000 against a current position of 1000 gives 1; a smaller or
								' equal command gives -1. Timer1_Tick later multiplies the speed
								' by this sign.
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							Else
								Call Pci_8134.start_ta_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index)))) 'start ta move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							End If
						Else
							' The single-rate S-curve call is used only when both the linear and
							' the S parts match, because it takes just the acceleration pair.
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then 
								Call Pci_8134.start_s_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index)))) 'start s move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							Else
								Call Pci_8134.start_tas_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index)))) 'start tas move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							End If
						End If
					Else
						' In repeat mode no move starts here. The mode flag is set to 1 for the
						' plus side, the four switches are cleared and in_move marks the slot
						' busy, which blocks further starts through the check at the top.
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
						switch1 = False
						switch2 = False
						switch3 = False
						switch4 = False
						' The requested direction is stored for slot 0 or slot 1 so the repeat
						' logic can read which side was asked for.
						If Index = 0 Then 
							Thread0_plus = plus
						Else 
							Thread1_plus = plus
						End If
                        in_move(Index) = 1
                    End If
				' Relative moves use OM_Distance with sign +1 for the plus side, so the target is
				' the current position plus the distance.
				Case 1
					'Relative drive position=positive number+current position
					If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
						If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then 
								' Direction follows the sign of the distance: 300 gives 1. A
								' distance of 0 gives -1, although the move covers no distance.
								Call Pci_8134.start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index)))) 'start move
								If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							Else
                                Call Pci_8134.start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), MP_Acceleration(intChoiceAxisNoa(Index)), MP_Deceleration(intChoiceAxisNoa(Index))) 'start ta move
								If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							End If
                        Else
                            ' The relative S-curve path always uses the single-rate call with
                            ' acceleration and S-acceleration, whatever the deceleration values
                            ' are.
                            Call Pci_8134.start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index)))) 'start rs move
                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If
                    Else
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
						switch1 = False
						switch2 = False
						switch3 = False
						switch4 = False
                        in_move(Index) = 1
                    End If
			End Select
		Else 
			' The minus side mirrors the plus side but targets OM_Position2 in absolute mode and
			' negates OM_Distance in relative mode.
			Select Case intSelectedIndexa(Index)
				Case 0
					If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
						If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then 
								Call Pci_8134.start_a_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index)))) 'start move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							Else
								Call Pci_8134.start_ta_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index)))) 'start ta move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							End If
						Else
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then 
								Call Pci_8134.start_s_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index)))) 'start s move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							Else
								Call Pci_8134.start_tas_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index)))) 'start tas move
								Call Pci_8134.get_command(intChoiceAxisNoa(Index), pulse_command)
								Call Pci_8134.get_position(intChoiceAxisNoa(Index), current_value)
								If pulse_command > current_value Then
									move_direction(intChoiceAxisNoa(Index)) = 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = - 1
								End If
							End If
						End If
					Else
						' Repeat mode armed from the minus side sets the flag to 2, so the two
						' sides can be told apart.
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
						switch1 = False
						switch2 = False
						switch3 = False
						switch4 = False
                        in_move(Index) = 1
                    End If
				Case 1
					If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
						If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
							If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then 
								' The distance is negated, so the direction is flipped:
								' OM_Distance 300 moves by -300 with direction -1, and -300 moves
								' by +300 with direction 1.
								Call Pci_8134.start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * - 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index)))) 'start move
								If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
									move_direction(intChoiceAxisNoa(Index)) = - 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = 1
								End If
							Else
                                Call Pci_8134.start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * - 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), MP_Acceleration(intChoiceAxisNoa(Index)), MP_Deceleration(intChoiceAxisNoa(Index))) 'start ta move
								If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
									move_direction(intChoiceAxisNoa(Index)) = - 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = 1
								End If
							End If
						Else

                            Call Pci_8134.start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * - 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index)))) 'start rs move

                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
									move_direction(intChoiceAxisNoa(Index)) = - 1
								Else
									move_direction(intChoiceAxisNoa(Index)) = 1
								End If
							End If
					Else
						ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
						switch1 = False
						switch2 = False
						switch3 = False
						switch4 = False
                        in_move(Index) = 1
                    End If
            End Select
		End If
	End Sub
	
	''' <summary>
	''' Polls both axes on each tick and refreshes the readouts, the chart and the button states;
	''' the whole body runs only for the "PCI-8134" card type.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		'Timers on form are pulsed at time intervals set by their Interval properties (in milliseconds).
		Dim i As Integer
		Dim current_value As Double
		On Error GoTo TimerErrorHander_Renamed
		' The tick does nothing unless IsInitializing is true and no data read or write is in
		' progress, as shown by bolInRWData.
		If ChoiceCardType = "PCI-8134" Then
            If Not DefInstance.IsInitializing Then
                Exit Sub
            End If
            If bolInRWData Then
                Exit Sub
            End If
            ' timer1go blocks a second pass from starting while one is still running; it must be
            ' cleared on every exit path, including the error handler.
            If timer1go = True Then Exit Sub
            timer1go = True
            Dim ioStatus1 As Integer = 0
            Dim ioStatus2 As Integer = 0
            ' Each axis status word goes to its own processing routine, axis 1 first and then axis
            ' 2.
            Call Pci_8134.get_io_status(intChoiceAxisNo1, ioStatus1)
            Call process_io_status1(ioStatus1)
            Call Pci_8134.get_io_status(intChoiceAxisNo2, ioStatus2)
            Call process_io_status2(ioStatus2)
            Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo1, current_value)
            ' The card's speed is multiplied by the stored move direction so the chart shows
            ' motion sign: a speed of 1200 with direction -1 is plotted as -1200.
            velcityarray(0) = current_value * move_direction(intChoiceAxisNo1)
            Show_Vel_1.Text = velcityarray(0)
            Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo2, current_value)
            velcityarray(1) = current_value * move_direction(intChoiceAxisNo2)
            Show_Vel_2.Text = velcityarray(1)
            ' Both slots of velcityarray are plotted together, so both must be filled before this
            ' call.
            DChart1.PlotCharts(velcityarray, 2)
            ' The position is read into the Integer i, so the readout shows a whole number.
            Call Pci_8134.get_position(intChoiceAxisNo1, i)
            Command_Position_1.Text = Str(i)
            Call Pci_8134.get_position(intChoiceAxisNo2, i)
            Command_Position_2.Text = Str(i)
            ' Once a single (non-repeat) move reports done and the frame is still disabled, the
            ' controls for that axis and the shared Save and Close buttons are turned back on. The
            ' frame check makes this run only once per move.
            If Repeat_Mode_OFF_11.Checked = True AndAlso (Pci_8134.motion_done(intChoiceAxisNo1) <> 0 And (Not Frame6.Enabled)) Then
                Next_Card_1.Enabled = True
                Next_Axis_1.Enabled = True
                Frame6.Enabled = True
                cmd_GO_UP_1.Enabled = True
                cmd_GO_DOWN_1.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            End If

            If Repeat_Mode_OFF_2.Checked = True AndAlso (Pci_8134.motion_done(intChoiceAxisNo2) <> 0 And (Not Frame8.Enabled)) Then
                Next_Card_2.Enabled = True
                Next_Axis_2.Enabled = True
                Frame8.Enabled = True
                cmd_GO_UP_2.Enabled = True
                cmd_GO_DOWN_2.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            End If
            ' Clears the guard so the next tick can run.
            timer1go = False
            Exit Sub
        End If
		Exit Sub
' Any error inside the polling jumps here and only clears the guard; the tick ends silently, and
' the next tick tries again.
TimerErrorHander_Renamed: 
		timer1go = False
	End Sub
	
	''' <summary>
	''' Pushes the stored parameters for both chosen axes into the controls and sets the captions to
	''' the current card and axis numbers.
	''' </summary>
	Private Sub DisplayData()
		' Each radio pair is set to opposite states from one stored value; any nonzero value
		' counts as on through CBool.
		Repeat_Mode_ON_11.Checked = CBool(Repeat_Mode(intChoiceAxisNo1))
		Repeat_Mode_OFF_11.Checked = Not CBool(Repeat_Mode(intChoiceAxisNo1))
		Vel_S_Curve_1.Checked = CBool(Curve_Mode(intChoiceAxisNo1))
		Vel_T_Curve_1.Checked = Not CBool(Curve_Mode(intChoiceAxisNo1))
		grp_SVON_logic_A_0.Checked = CBool(SVON_State(intChoiceAxisNo1))
		grp_SVON_logic_A_1.Checked = Not CBool(SVON_State(intChoiceAxisNo1))
		Distance1.Text = Str(OM_Distance(intChoiceAxisNo1))
		Position1_1.Text = Str(OM_Position1(intChoiceAxisNo1))
		Position1_2.Text = Str(OM_Position2(intChoiceAxisNo1))
		Start_Velocity_1.Text = Str(MP_Start_vel(intChoiceAxisNo1))
		Maximum_Velocity_1.Text = Str(MP_Max_vel(intChoiceAxisNo1))
		T_Acceleration_1.Text = Str(MP_Acceleration(intChoiceAxisNo1))
		T_Deceleration_1.Text = Str(MP_Deceleration(intChoiceAxisNo1))
		S_Acceleration_1.Text = Str(MP_S_Acceleration(intChoiceAxisNo1))
		S_Deceleration_1.Text = Str(MP_S_Deceleration(intChoiceAxisNo1))
		' The stored delay is divided by 1000 for display, so 2500 shows as 2.5.
		Move_Delay_1.Text = Str(MP_Delay(intChoiceAxisNo1) / 1000)
		' The S-curve fields can be edited only when Curve_Mode is nonzero, matching stratmove,
		' which reads the S values only on curve paths.
		If (Curve_Mode(intChoiceAxisNo1) = 0) Then
			S_Acceleration_1.Enabled = False
			S_Deceleration_1.Enabled = False
		Else
			S_Acceleration_1.Enabled = True
			S_Deceleration_1.Enabled = True
		End If
		
		Repeat_Mode_ON_2.Checked = CBool(Repeat_Mode(intChoiceAxisNo2))
		Repeat_Mode_OFF_2.Checked = Not CBool(Repeat_Mode(intChoiceAxisNo2))
		Vel_S_Curve_2.Checked = CBool(Curve_Mode(intChoiceAxisNo2))
		Vel_T_Curve_2.Checked = Not CBool(Curve_Mode(intChoiceAxisNo2))
		grp_SVON_logic_B_0.Checked = CBool(SVON_State(intChoiceAxisNo2))
		grp_SVON_logic_B_1.Checked = Not CBool(SVON_State(intChoiceAxisNo2))
		Distance2.Text = Str(OM_Distance(intChoiceAxisNo2))
		Position2_1.Text = Str(OM_Position1(intChoiceAxisNo2))
		Position2_2.Text = Str(OM_Position2(intChoiceAxisNo2))
		Start_Velocity_2.Text = Str(MP_Start_vel(intChoiceAxisNo2))
		Maximum_Velocity_2.Text = Str(MP_Max_vel(intChoiceAxisNo2))
		T_Acceleration_2.Text = Str(MP_Acceleration(intChoiceAxisNo2))
		T_Deceleration_2.Text = Str(MP_Deceleration(intChoiceAxisNo2))
		S_Acceleration_2.Text = Str(MP_S_Acceleration(intChoiceAxisNo2))
		S_Deceleration_2.Text = Str(MP_S_Deceleration(intChoiceAxisNo2))
		Move_Delay_2.Text = Str(MP_Delay(intChoiceAxisNo2) / 1000)
		If (Curve_Mode(intChoiceAxisNo2) = 0) Then
			S_Acceleration_2.Enabled = False
			S_Deceleration_2.Enabled = False
		Else
			S_Acceleration_2.Enabled = True
			S_Deceleration_2.Enabled = True
		End If
		
		' Captions follow the current card and axis selection, so this method must run again after
		' either one changes.
		Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
		Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
		Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
		Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"
		Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
		Label21.Text = "Axis " & intChoiceAxisNo2 & ":"
		Frame9.Text = "Axis " & intChoiceAxisNo1
		Frame2.Text = "Axis " & intChoiceAxisNo2
	End Sub
	
	''' <summary>
	''' Stores an edited start velocity for axis 1. Edits are ignored unless IsInitializing is true
	''' and para_flag is not 1.
	''' </summary>
	Private Sub Start_Velocity_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_1.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		' Non-numeric text is replaced by the stored value. That assignment raises TextChanged
		' again, which then finds numeric text and stores the same value.
		If IsNumeric(Start_Velocity_1.Text) Then
			MP_Start_vel(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
		Else
			Start_Velocity_1.Text = MP_Start_vel(intChoiceAxisNo1)
		End If
		Exit Sub
		
' A conversion error, such as a number too large for CDbl, lands here and only shows a message;
' the stored value is kept.
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited maximum velocity for axis 1 and rescales the chart.
	''' </summary>
	Private Sub Maximum_Velocity_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Maximum_Velocity_1.Text) Then
			MP_Max_vel(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
		Else
			Maximum_Velocity_1.Text = MP_Max_vel(intChoiceAxisNo1)
		End If
        ' The chart range follows the larger of the two textbox maxima: 5000 against 8000 passes
        ' axis 2's stored 8000. Non-numeric text in the other box makes CDbl fail and shows the
        ' error message.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        End If
        Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Performs only the same two gate checks as the other handlers and changes no state.
	''' </summary>
	Private Sub Distance21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited deceleration for axis 1. stratmove compares it with acceleration to choose
	''' between the single-rate and separate-rate calls.
	''' </summary>
	Private Sub T_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_1.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(T_Deceleration_1.Text) Then
			MP_Deceleration(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
		Else
			T_Deceleration_1.Text = MP_Deceleration(intChoiceAxisNo1)
		End If
		Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited acceleration for axis 1, with the same gates and rollback as the other
	''' handlers.
	''' </summary>
	Private Sub T_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_1.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(T_Acceleration_1.Text) Then
			MP_Acceleration(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
		Else
			T_Acceleration_1.Text = MP_Acceleration(intChoiceAxisNo1)
		End If
		Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited start velocity for axis 2, with the same gates and rollback as for axis 1.
	''' </summary>
	Private Sub Start_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_2.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Start_Velocity_2.Text) Then
			MP_Start_vel(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
		Else
			Start_Velocity_2.Text = MP_Start_vel(intChoiceAxisNo2)
		End If
		Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited maximum velocity for axis 2; the chart is then rescaled from the larger of
	''' the two boxes, as for axis 1.
	''' </summary>
	Private Sub Maximum_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Maximum_Velocity_2.Text) Then
			MP_Max_vel(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
		Else
			Maximum_Velocity_2.Text = MP_Max_vel(intChoiceAxisNo2)
		End If
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        End If

        Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores an edited acceleration for axis 2; non-numeric text is put back to the stored value.
	''' </summary>
	Private Sub T_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_2.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		On Error GoTo eventErrorHandler
		
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(T_Acceleration_2.Text) Then
			MP_Acceleration(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
		Else
			T_Acceleration_2.Text = MP_Acceleration(intChoiceAxisNo2)
		End If
		Exit Sub
		
eventErrorHandler: 
		MsgBox("Float Number required ")
	End Sub
End Class
