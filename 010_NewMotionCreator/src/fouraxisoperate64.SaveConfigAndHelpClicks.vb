' Stores the per-axis motion settings of this four-axis form in two binary files in the Windows
' directory and handles the form's buttons, text boxes and help clicks. Save_Config64 writes two
' fixed field sequences: first into 8164.ini, then into 8164MC.ini. Save_Config_Click wraps the
' save and raises bolInRWData while it runs. The input handlers write what the user types into the
' arrays for the axis selected in panel 1, and they act only while DefInstance.IsInitializing is
' True, which the close handler clears. The handlers that refresh the text boxes through
' DisplayData set para_flag to 1 for the duration, so the TextChanged handlers do not copy the
' refreshed values back into the arrays.
Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Writes in field-major order: every channel's value for one setting, then every channel's
	''' value for the next. The byte layout therefore depends on both the order of the loops and the
	''' declared type of each array. Whatever reads these files must read the same arrays in the
	''' same order with the same types, so reordering, adding or retyping a loop changes the file
	''' format.
	''' </summary>
	Public Sub Save_Config64()
		Dim i As Integer
		' DesFile is a shared field, so after this method runs it is left pointing at the second
		' file, 8164MC.ini.
		DesFile = WinDir & "\8164.ini"

		' Binary mode creates the file if it does not exist, and record length -1 keeps the
		' default. File number 3 stays open until FileClose(3) below.
		FileOpen(3, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

		
		' Positions at byte 1, the first byte in the one-based VB file model, so each save writes
		' its block from the start of the file.
		Seek(3, 1)
		' Every per-channel block runs from 0 to Max_Channel_8164 - 1. With 8 channels, for
		' example, each block holds 8 values, and the next block starts right after the last one.
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, hEvent(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Int_count(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Event_int_factor(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Error_int_factor(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, SVON_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, el_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, org_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_count(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, home_move_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_output(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ltc_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, erc_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_time(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_latch(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_output_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_source(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, move_ratio(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, INT_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, int_factor(i))
		Next i
		' The first file must be closed before DesFile is reassigned and the second file is
		' opened.
		FileClose(3)
		DesFile = WinDir & "\8164MC.ini"


		' The motion-profile file is opened as file number 1 and uses the same binary,
		' start-at-byte-1 layout rules as the first file.
		FileOpen(1, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

		Seek(1, 1)
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Speed_range(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Fix_speed_flag(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_profile(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_repeat_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs1(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs2(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_rel(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_min(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_max(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_acc(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_dec(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsacc(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsdec(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_delay(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_inverse(i))
		Next i
		' home_move_mode is also written to 8164.ini above, so its values appear in both files.
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, home_move_mode(i))
		Next i
		' The two-axis linear and circular blocks always hold 12 entries each, indices 0 to 11,
		' whatever the value of Max_Channel_8164. A reader must use 12 for these blocks rather
		' than the channel count.
		For i = 0 To 11
			FilePut(1, Two_axis_linear_axis_select(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_profile(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_mode(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_position1(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_position2(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_min(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_max(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_time_acc(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_time_dec(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsacc(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsdec(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_axis_select(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_profile(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_mode(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_direction(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos1(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos2(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos1(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos2(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_min(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_max(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_time_acc(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_time_dec(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsacc(i))
		Next i
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsdec(i))
		Next i
		FileClose(1)
	End Sub
	''' <summary>
	''' bolInRWData is raised for the duration of the save. Finally lowers it whether the save
	''' succeeds or throws. Any exception, such as a failed file open, is shown in a message box
	''' rather than passed on.
	''' </summary>
	Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		bolInRWData = True
		Try
			Save_Config64()
			MsgBox("Save to " & WinDir & "\8164.ini & 8164MC.ini")
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			bolInRWData = False
		End Try
	End Sub
	''' <summary>
	''' Clears the open flag and IsInitializing before Close, so input handlers fired while the form
	''' shuts down take their early exit and leave the arrays untouched.
	''' </summary>
	Private Sub Close_Renamed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		bolfouraxisoperate64a = False
		DefInstance.IsInitializing = False
		Close()
	End Sub
	''' <summary>
	''' Stores the typed distance as the relative move position of the axis selected in panel 1. For
	''' example, "12.5" is stored as 12.5.
	''' </summary>
	Private Sub Distance1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		' CDbl throws on text it cannot convert, including an empty box, and control then jumps to
		' the message below. The array keeps its previous value in that case.
		On Error GoTo err_Renamed
		' A para_flag of 1 means the text is being filled in by DisplayData, not typed by the
		' user, so it is not written back.
		If para_flag = 1 Then
			Exit Sub
		End If
		Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)
		Exit Sub
err_Renamed: 
		MsgBox("Float Number required ")
	End Sub
	''' <summary>
	''' Clears the chart and sets a Y range symmetric about zero from the magnitude of DChartMax. In
	''' either branch, a DChartMax of -300 gives a maximum of 300 and a minimum of -300.
	''' </summary>
	Private Sub DChartMaxMin(ByVal DChartMax As Double)
		DChart1.ClearPlots()
		If Operate64a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
			DChart1.YAxis.Maximum = Math.Abs(DChartMax)
			DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
		Else
			DChart1.YAxis.Maximum = Math.Abs(DChartMax)
			DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
		End If
	End Sub
	
	''' <summary>
	''' Returns Nothing for a Nothing input. Otherwise it returns Array.Clone, which is a shallow
	''' copy: elements that are references still point to the same objects.
	''' </summary>
	Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
		If src Is Nothing Then
			CopyArray = Nothing
			Exit Function
		End If
		CopyArray = CType(src.Clone, System.Array)
	End Function

	Private Sub btnClearPlots_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearPlots.Click
		DChart1.ClearPlots()
	End Sub

	''' <summary>
	''' Stores the move delay of the axis selected in panel 1 after scaling it by 1000. For example,
	''' "0.5" is stored as 500. Text that cannot be converted goes to the error label, and para_flag
	''' 1 skips the write during a refresh, as in Distance1_TextChanged.
	''' </summary>
	Private Sub Move_Delay_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_1.TextChanged
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		On Error GoTo err_Renamed
		If para_flag = 1 Then
			Exit Sub
		End If
		Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000 '1000 ms
		Exit Sub
err_Renamed: 
		MsgBox("Float Number required ")
	End Sub
	''' <summary>
	''' Selecting the T-curve option sets the profile of panel 1's axis to 0. Profile 0 is the value
	''' that disables the S-curve acceleration and deceleration boxes. Nothing happens on the event
	''' that unchecks the button, because the paired option's own handler covers that change.
	''' </summary>
	Private Sub Vel_T_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo1) = 0
			If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
				S_Deceleration_1.Enabled = False
				S_Acceleration_1.Enabled = False
			Else
				S_Deceleration_1.Enabled = True
				S_Acceleration_1.Enabled = True
			End If
		End If
	End Sub
	''' <summary>
	''' Selecting the S-curve option sets the profile to 1, which enables the two S-curve boxes so
	''' their values can be edited.
	''' </summary>
	Private Sub Vel_S_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo1) = 1
			If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
				S_Deceleration_1.Enabled = False
				S_Acceleration_1.Enabled = False
			Else
				S_Deceleration_1.Enabled = True
				S_Acceleration_1.Enabled = True
			End If
		End If
	End Sub
	''' <summary>
	''' This handler runs without the IsInitializing check. A non-zero index ties panels 1 and 2 to
	''' the first two axes of the last card. With MAX_CARDS_PCI_8164 = 2, for example, card 1 is
	''' chosen with axes 4 and 5. Panel 2's own inputs and the axis/card stepping buttons are then
	''' disabled so that neither selection can be moved away. Index 0 re-enables them but leaves the
	''' current selections as they are.
	''' </summary>
	Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
		If cbo_Operation_Mode.SelectedIndex <> 0 Then
			intChoiceCardNo1 = MAX_CARDS_PCI_8164 - 1
			intChoiceAxisNo1 = (MAX_CARDS_PCI_8164 - 1) * 4
			intChoiceCardNo2 = MAX_CARDS_PCI_8164 - 1
			intChoiceAxisNo2 = (MAX_CARDS_PCI_8164 - 1) * 4 + 1
			GroupBox2.Enabled = False
			_Frame5_0.Enabled = False
			_Frame5_1.Enabled = False
			S_Acceleration_2.Enabled = False
			S_Deceleration_2.Enabled = False
			Move_Delay_2.Enabled = False
			Start_Velocity_2.Enabled = False
			Maximum_Velocity_2.Enabled = False
			T_Acceleration_2.Enabled = False
			T_Deceleration_2.Enabled = False
			cbo_Operation_Mode_2.Enabled = False
			cmd_GO_DOWN_2.Enabled = False
			cmd_STOP_2.Enabled = False
			cmd_GO_UP_2.Enabled = False
			Next_Axis_1.Enabled = False
			Next_Card_2.Enabled = False
			Next_Axis_2.Enabled = False
		Else
			GroupBox2.Enabled = True
			_Frame5_0.Enabled = True
			_Frame5_1.Enabled = True
			S_Acceleration_2.Enabled = True
			S_Deceleration_2.Enabled = True
			Move_Delay_2.Enabled = True
			Start_Velocity_2.Enabled = True
			Maximum_Velocity_2.Enabled = True
			T_Acceleration_2.Enabled = True
			T_Deceleration_2.Enabled = True
			cbo_Operation_Mode_2.Enabled = True
			cmd_GO_DOWN_2.Enabled = True
			cmd_STOP_2.Enabled = True
			cmd_GO_UP_2.Enabled = True
			Next_Axis_1.Enabled = True
			Next_Card_2.Enabled = True
			Next_Axis_2.Enabled = True
		End If
		' para_flag is held at 1 while DisplayData repopulates the boxes, so their TextChanged
		' handlers skip writing back. It is then reset to 0 so that later typing is stored.
		para_flag = 1
		Call DisplayData()
		para_flag = 0
	End Sub
	''' <summary>
	''' Steps panel 1 to another card/axis. The shared intChoiceCardNo and intChoiceAxisNo hold the
	''' working selection while NextChoiceCardNo runs, and the result is copied back into panel 1's
	''' fields afterwards.
	''' </summary>
	Private Sub Next_Card_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Next_Card_1.Click
		Dim i As Integer
		
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo1
		intChoiceAxisNo = intChoiceAxisNo1
		Call NextChoiceCardNo(CARDS_PCI_8164_Status)
		
		' Runs three passes, one for each other panel. Each time the working selection equals the
		' card and axis held by panel 2, 3 or 4, NextChoiceCardNo is called again, so panel 1
		' tends to end on a selection no other panel holds.
		For i = 0 To 2
			If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
				Call NextChoiceCardNo(CARDS_PCI_8164_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then 
				Call NextChoiceCardNo(CARDS_PCI_8164_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then 
				Call NextChoiceCardNo(CARDS_PCI_8164_Status)
			End If
		Next i
		intChoiceCardNo1 = intChoiceCardNo
		intChoiceAxisNo1 = intChoiceAxisNo
		' para_flag is still 1 at this point, so refreshing the boxes for the new axis does not
		' overwrite that axis's stored values.
		Call DisplayData()
		para_flag = 0
	End Sub
	''' <summary>
	''' In linked mode, copies panel 1's operation-mode choice into panel 2 and redraws. Setting
	''' SelectedIndex may itself raise panel 2's change event.
	''' </summary>
	Private Sub ChoiceAxisNo1_DataChanged()
		If cbo_Operation_Mode.SelectedIndex <> 0 Then
			cbo_Operation_Mode_2.SelectedIndex = cbo_Operation_Mode_1.SelectedIndex
			Call DisplayData()
		End If
	End Sub
	''' <summary>
	''' This mirrors ChoiceAxisNo1_DataChanged in the other direction, copying panel 2's
	''' operation-mode choice into panel 1 and redrawing.
	''' </summary>
	Private Sub ChoiceAxisNo2_DataChanged()
		If cbo_Operation_Mode.SelectedIndex <> 0 Then
			cbo_Operation_Mode_1.SelectedIndex = cbo_Operation_Mode_2.SelectedIndex
			Call DisplayData()
		End If
	End Sub
	''' <summary>
	''' A right click opens help text keyed by the control's own name. Other mouse buttons are
	''' ignored, and so is any click while IsInitializing is False. All the MouseDown handlers below
	''' follow this same pattern with their own control name.
	''' </summary>
	Private Sub Start_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Start_Velocity_1")
		End If
	End Sub
	Private Sub Maximum_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Maximum_Velocity_1")
		End If
	End Sub
	Private Sub Move_Delay_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Move_Delay_1")
		End If
	End Sub
	Private Sub T_Acceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("T_Acceleration_1")
		End If
	End Sub
	Private Sub T_Deceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("T_Deceleration_1")
		End If
	End Sub
	Private Sub S_Acceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("S_Acceleration_1")
		End If
	End Sub
	Private Sub S_Deceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("S_Deceleration_1")
		End If
	End Sub
	''' <summary>
	''' The help key passed here is the text box name "Distance1", not the name of the setting it
	''' edits.
	''' </summary>
	Private Sub Distance1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Distance1")
		End If
	End Sub
	''' <summary>
	''' The card and axis stepping buttons also give help on a right click. A left click on them
	''' still reaches the Click handler separately.
	''' </summary>
	Private Sub Next_Card_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Next_Card_1")
		End If
	End Sub
	Private Sub Next_Axis_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Next_Axis_1")
		End If
	End Sub
	''' <summary>
	''' The repeat-mode ON/OFF options each pass their own name, so each state of the option can
	''' have its own help entry.
	''' </summary>
	Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Repeat_Mode_OFF_1")
		End If
	End Sub
	Private Sub Repeat_Mode_ON_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Repeat_Mode_ON_1")
		End If
	End Sub
	Private Sub Vel_T_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Vel_T_Curve_1")
		End If
	End Sub
	Private Sub Vel_S_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Vel_S_Curve_1")
		End If
	End Sub
	''' <summary>
	''' The handlers from here on repeat the panel-1 help pattern for panel 2's controls, using the
	''' same names with a "_2" suffix.
	''' </summary>
	Private Sub Start_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Start_Velocity_2")
		End If
	End Sub
	Private Sub Maximum_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Maximum_Velocity_2")
		End If
	End Sub
	Private Sub Move_Delay_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Move_Delay_2")
		End If
	End Sub
	Private Sub T_Acceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("T_Acceleration_2")
		End If
	End Sub
	Private Sub T_Deceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("T_Deceleration_2")
		End If
	End Sub
	Private Sub S_Acceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("S_Acceleration_2")
		End If
	End Sub
	Private Sub S_Deceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("S_Deceleration_2")
		End If
	End Sub
	''' <summary>
	''' The key "Distance2" is passed even though this file has no Distance2 text-change handler.
	''' </summary>
	Private Sub Distance2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Distance2")
		End If
	End Sub
	''' <summary>
	''' Right-click help for panel 2's Next Card button is still available while the operation-mode
	''' handler has that button disabled only in the sense that a disabled control raises no mouse
	''' events, so help is reachable only when the button is enabled.
	''' </summary>
	Private Sub Next_Card_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Next_Card_2")
		End If
	End Sub
	Private Sub Next_Axis_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Next_Axis_2")
		End If
	End Sub
	Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Repeat_Mode_OFF_2")
		End If
	End Sub
	Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Repeat_Mode_ON_2")
		End If
	End Sub
	Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Vel_T_Curve_2")
		End If
	End Sub
	''' <summary>
	''' This is the last help handler. Adding a new control's help means following the same
	''' IsInitializing check and right-button test with that control's name as the key.
	''' </summary>
	Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			FrmHelp_txt("Vel_S_Curve_2")
		End If
	End Sub
End Class
