' Saves per-axis motion settings to two binary files in the Windows folder, shows the move
' parameters of the two chosen axes, and runs or stops a move from this form. The save writes the
' module's arrays in a fixed order, so the file layout is positional. The two axis-select handlers
' advance the shared [Global] card and axis choice, keep the two selections apart where they can,
' then refresh the display. GO_UP and GO_DOWN lock the form's controls and start the move; STOP
' slows the first selected axis down and unlocks the same controls.
Option Strict Off
Option Explicit On
Partial Friend Class XYInterpolation64
	Inherits System.Windows.Forms.Form

	Sub Save_Config64()
		
		' The first file (file number 3) holds I/O, interrupt and pulse settings. Binary mode
		' keeps an existing file's length, and Seek to byte 1 makes writing start at the
		' beginning, overwriting old contents in place.
		[Global].DesFile = [Global].WinDir & "\8164.ini"
		FileOpen(3, [Global].DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
		Seek(3, 1)
		Dim ax_id As Integer
		' Each loop writes one array for every axis, and FilePut writes each value in its binary
		' form. The file is just this sequence of groups, so any reader must use the same order,
		' count and element types. Inserting or retyping a group moves every later field.
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, hEvent(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Int_count(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Event_int_factor(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Error_int_factor(ax_id))
		Next 
		
		' Alarm, in-position, servo-on, limit, origin and index-pulse settings follow the
		' interrupt groups, still one value per axis in each group.
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_enable(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, SVON_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, el_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, org_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_count(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, home_move_mode(ax_id))
		Next 
		
		' ERC, latch and slow-down settings continue the layout in this order.
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_output(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, ltc_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, erc_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_time(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_enable(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_latch(ax_id))
		Next 
		
		' Pulse output and input settings, the move ratio and the interrupt settings close the
		' first file before it is released.
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_output_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_source(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_logic(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, move_ratio(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, INT_enable(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(3, int_factor(ax_id))
		Next 
		FileClose(3)
		
		' The second file (file number 1) holds the move parameters, using the same positional
		' layout as the first.
		[Global].DesFile = [Global].WinDir & "\8164MC.ini"
		FileOpen(1, [Global].DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
		Seek(1, 1)
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Speed_range(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Fix_speed_flag(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_profile(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_repeat_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs1(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs2(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_rel(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_min(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_max(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_acc(ax_id))
		Next 
		
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_dec(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsacc(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsdec(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_delay(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_mode(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_inverse(ax_id))
		Next 
		For ax_id = 0 To Max_Channel_8164 - 1
			' home_move_mode is also written to the first file, so both copies hold the same
			' values after a save.
			FilePut(1, home_move_mode(ax_id))
		Next 
		' The two-axis linear and circular groups always write 12 entries (indexes 0 to 11),
		' whatever Max_Channel_8164 is. Each of these arrays must therefore have at least 12
		' elements.
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_axis_select(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_profile(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_mode(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_position1(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_position2(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_min(ax_id))
		Next 
		
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_max(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_time_acc(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_time_dec(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsacc(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsdec(ax_id))
		Next 
		' Circular-move groups come after all linear-move groups and include direction, end point
		' and center point per entry.
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_axis_select(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_profile(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_mode(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_direction(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos1(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos2(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos1(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos2(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_min(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_max(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_time_acc(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_time_dec(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsacc(ax_id))
		Next 
		For ax_id = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsdec(ax_id))
		Next 
		FileClose(1)
		
	End Sub
	
	' ----------------------------------------------------------------------------------
	'  This subroutine illustrates how to display the settings of all axes parameters.
	' ----------------------------------------------------------------------------------
	Private Sub DisplayData()
		
		' Only 0 shows as T-curve, and any nonzero profile shows as S-curve.
		Vel_T_Curve.Checked = (Single_axis_move_profile(intChoiceAxisNo1) = 0)
		' Str gives non-negative numbers a leading space, so 5000 shows as " 5000" in the text
		' boxes below.
		Vel_S_Curve.Checked = (Single_axis_move_profile(intChoiceAxisNo1) <> 0)
		Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
		Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
		Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
		T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
		T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
				
		' Only the distance is shown for the second selected axis. The other fields follow the
		' first axis.
		Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
				
		' The two labels show which axis numbers the fields belong to.
		TextBox9.Text = "Axis " & CStr(intChoiceAxisNo1)
		Show_Vel_20.Text = "Axis " & CStr(intChoiceAxisNo2)
		
	End Sub

	' --------------------------------------------------------------------
	'
	'  Choose next axis on the same card if possible
	'
	' --------------------------------------------------------------------
	Private  Sub btnAxis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		' para_flag stays 1 while the selection changes and the display refreshes, and it is
		' cleared only after DisplayData returns.
		para_flag = 1 'set in-operation flag
		
		' NextCoiceAxisNo works on the [Global] card and axis choice, so the first selection is
		' copied there first and read back afterwards.
		[Global].intChoiceCardNo = intChoiceCardNo1
		[Global].intChoiceAxisNo = intChoiceAxisNo1
		NextCoiceAxisNo([Global].CARDS_PCI_8164_Status)
		
		' If the advance lands on the axis held by the second selection, it advances once more.
		' For example, with selection 1 at axis 0 and selection 2 at axis 1 on the same card, the
		' first step reaches axis 1 and the second step moves past it.
		If (intChoiceCardNo2 = [Global].intChoiceCardNo And intChoiceAxisNo2 = [Global].intChoiceAxisNo) Then
			NextCoiceAxisNo([Global].CARDS_PCI_8164_Status)
		End If
		' The new [Global] choice becomes selection 1 before the display is refreshed.
		intChoiceCardNo1 = [Global].intChoiceCardNo
		intChoiceAxisNo1 = [Global].intChoiceAxisNo
		DisplayData()

		para_flag = 0 'clear in-operation flag

	End Sub

	' --------------------------------------------------------------------
	'
	'  Choose next axis on the same card if possible
	'
	' --------------------------------------------------------------------
	Private  Sub btnAxis_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		' This handler mirrors the first axis-select handler with the roles swapped. It advances
		' selection 2 and skips over selection 1.
		para_flag = 1 'set in-operation flag
		
		[Global].intChoiceCardNo = intChoiceCardNo2
		[Global].intChoiceAxisNo = intChoiceAxisNo2
		NextCoiceAxisNo([Global].CARDS_PCI_8164_Status)
		
		' A single extra advance is made when selection 2 would coincide with selection 1.
		If (intChoiceCardNo1 = [Global].intChoiceCardNo And intChoiceAxisNo1 = [Global].intChoiceAxisNo) Then
			NextCoiceAxisNo([Global].CARDS_PCI_8164_Status)
		End If
		intChoiceCardNo2 = [Global].intChoiceCardNo
		intChoiceAxisNo2 = [Global].intChoiceAxisNo
		DisplayData()

		para_flag = 0 'clear in-operation flag

	End Sub

	Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		
		' Clears the open flag and the default instance's initializing state before closing.
		bolXYInterpolation64a = False
		DefInstance.IsInitializing = False
		Me.Close()
	End Sub

	Private Sub cmd_GO_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_UP.Click
		
		' Locks every control that could change settings, the selection or the form while a move
		' runs. Only cmd_STOP unlocks them again.
		cbo_Operation_Mode.Enabled = False
		cbo_Operation_Mode_1.Enabled = False
		cmd_GO_UP.Enabled = False
		cmd_GO_DOWN.Enabled = False
		GroupBox1.Enabled = False
		GroupBox2.Enabled = False
		GroupBox3.Enabled = False
		GroupBox5.Enabled = False
		Frame1.Enabled = False
		Frame2.Enabled = False
		Frame3.Enabled = False
		Next_Card.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' The second argument is 1 here and 0 in the GO_DOWN handler. Everything else in the two
		' handlers is identical.
		stratmove(0, 1)
	End Sub
	
	Private Sub cmd_GO_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_DOWN.Click
		
		' Locks the same controls as GO_UP, so both directions leave the form in the same state.
		cbo_Operation_Mode.Enabled = False
		cbo_Operation_Mode_1.Enabled = False
		cmd_GO_UP.Enabled = False
		cmd_GO_DOWN.Enabled = False
		GroupBox1.Enabled = False
		GroupBox2.Enabled = False
		GroupBox3.Enabled = False
		GroupBox5.Enabled = False
		Frame1.Enabled = False
		Frame2.Enabled = False
		Frame3.Enabled = False
		Next_Card.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' Passes 0 as the second argument to select the opposite direction from GO_UP.
		stratmove(0, 0)
	End Sub

	Private Sub cmd_STOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_STOP.Click
		
		' Stops only the first selected axis, passing its stored deceleration time from the
		' single-axis settings.
		Call B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
		' Unlocks exactly the controls that the GO handlers disabled. This happens right after the
		' stop call, so the form can be used again while the axis is still slowing down.
		cbo_Operation_Mode.Enabled = True
		cbo_Operation_Mode_1.Enabled = True
		cmd_GO_UP.Enabled = True
		cmd_GO_DOWN.Enabled = True
		GroupBox1.Enabled = True
		GroupBox2.Enabled = True
		GroupBox3.Enabled = True
		GroupBox5.Enabled = True
		Frame1.Enabled = True
		Frame2.Enabled = True
		Frame3.Enabled = True
		Next_Card.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
		
	End Sub
End Class
