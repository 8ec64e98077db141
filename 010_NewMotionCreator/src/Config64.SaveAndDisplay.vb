' Keeps per-axis motion-card settings in module-level arrays, shows the selected axis's values on
' this form, and writes them to two binary files. Every array is indexed by intChoiceAxisNo, which
' Next_Card and Next_Axis change before they call DisplayData. Load_Config64 fills the arrays
' before the first refresh. DefInstance.IsInitializing stays False until that first refresh is
' done, so the CheckedChanged handlers ignore it; after that they write each radio selection back
' to the arrays and to the card. Save_Config64 writes the arrays in a fixed order with no header,
' so anything that reads the files must use the same order and element types.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config64
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes the arrays as raw binary records, each array complete before the next one starts. The
	''' first file gets the I/O and interrupt settings and the second gets the motion profiles.
	''' </summary>
	Sub Save_Config64()
		Dim i As Integer

		' The file is named .ini but holds FilePut binary data, not text.
		DesFile = WinDir & "\8164.ini"
		FileOpen(3, DesFile, OpenMode.Binary)
		' Binary-mode positions start at 1, so this starts writing at the first byte of the file.
		Seek(3, 1)
		' The data is grouped by field, not by axis. For N channels, field k of axis i is element
		' k*N+i. For example, with N = 8, alm_logic (the fifth array) for axis 2 is element 4*8+2
		' = 34. The byte offset also depends on each array's declared element size.
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, hEvent(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Int_count(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Event_int_factor(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Error_int_factor(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, alm_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, inp_enable(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, SVON_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, el_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, org_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ez_count(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, home_move_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_output(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ltc_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, erc_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, ERC_time(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_enable(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, sd_latch(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_output_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_source(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, Pulse_input_logic(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, move_ratio(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, INT_enable(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(3, int_factor(i))
		Next

		' File number 3 must be closed before DesFile is reused for the second file.
		FileClose(3)

		' The motion-profile file, written on file number 1 with the same field-by-field layout.
		DesFile = WinDir & "\8164MC.ini"
		FileOpen(1, DesFile, OpenMode.Binary)
		Seek(1, 1)
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Speed_range(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Fix_speed_flag(i))
		Next

		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_profile(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_repeat_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs1(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_abs2(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_position_rel(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_min(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_speed_max(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_acc(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_time_dec(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsacc(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_s_vsdec(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Single_axis_move_delay(i))
		Next

		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_mode(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			FilePut(1, Manual_Pulser_move_input_inverse(i))
		Next
		For i = 0 To Max_Channel_8164 - 1
			' home_move_mode was already written to the first file; it is written again here, so a
			' reader of this file must also step over it at this point.
			FilePut(1, home_move_mode(i))
		Next

		' The two-axis linear and circular arrays always write 12 entries (0 to 11), whatever
		' Max_Channel_8164 is. These arrays must therefore have at least index 11.
		For i = 0 To 11
			FilePut(1, Two_axis_linear_axis_select(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_profile(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_mode(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_position1(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_position2(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_min(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_speed_max(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_time_acc(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_time_dec(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsacc(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_linear_move_s_vsdec(i))
		Next

		For i = 0 To 11
			FilePut(1, Two_axis_circular_axis_select(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_profile(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_mode(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_direction(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos1(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_end_pos2(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos1(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_center_pos2(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_min(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_speed_max(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_time_acc(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_time_dec(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsacc(i))
		Next
		For i = 0 To 11
			FilePut(1, Two_axis_circular_move_s_vsdec(i))
		Next
		FileClose(1)

	End Sub

	''' <summary>
	''' Copies every setting of the selected axis into the controls, including which ltc controls
	''' are enabled and the card and axis labels.
	''' </summary>
	Private Sub DisplayData()
		'==================================================================
		'                Alm  Setting  Input
		grp_alm_logic_1.Checked = alm_logic(intChoiceAxisNo)
		' For each two-button pair, the _1 button takes the stored value through implicit
		' conversion and the _0 button takes its negation. So any nonzero value selects _1 and
		' only 0 selects _0.
		grp_alm_logic_0.Checked = Not CBool(alm_logic(intChoiceAxisNo))
		grp_alm_mode_1.Checked = alm_mode(intChoiceAxisNo)
		grp_alm_mode_0.Checked = Not CBool(alm_mode(intChoiceAxisNo))

		grp_inp_logic_1.Checked = inp_logic(intChoiceAxisNo)
		grp_inp_logic_0.Checked = Not CBool(inp_logic(intChoiceAxisNo))
		grp_inp_enable_1.Checked = inp_enable(intChoiceAxisNo)
		grp_inp_enable_0.Checked = Not CBool(inp_enable(intChoiceAxisNo))

		grp_el_mode_1.Checked = el_mode(intChoiceAxisNo)
		grp_el_mode_0.Checked = Not CBool(el_mode(intChoiceAxisNo))
		grp_org_logic_1.Checked = org_logic(intChoiceAxisNo)
		grp_org_logic_0.Checked = Not CBool(org_logic(intChoiceAxisNo))
		grp_EZ_logic_1.Checked = ez_logic(intChoiceAxisNo)
		grp_EZ_logic_0.Checked = Not CBool(ez_logic(intChoiceAxisNo))

		grp_ltc_logic_1.Checked = ltc_logic(intChoiceAxisNo)
		grp_ltc_logic_0.Checked = Not CBool(ltc_logic(intChoiceAxisNo))
		grp_erc_logic_1.Checked = erc_logic(intChoiceAxisNo)
		grp_erc_logic_0.Checked = Not CBool(erc_logic(intChoiceAxisNo))

		' All seven buttons are cleared first, and then the ElseIf chain checks exactly one of
		' them. A value outside 0 to 6 leaves none selected; for example, ERC_time = 3 checks only
		' grp_ERC_time_3.
		grp_ERC_time_0.Checked = False
		grp_ERC_time_1.Checked = False
		grp_ERC_time_2.Checked = False
		grp_ERC_time_3.Checked = False
		grp_ERC_time_4.Checked = False
		grp_ERC_time_5.Checked = False
		grp_ERC_time_6.Checked = False
		If ERC_time(intChoiceAxisNo) = 0 Then
			grp_ERC_time_0.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 1 Then
			grp_ERC_time_1.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 2 Then
			grp_ERC_time_2.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 3 Then
			grp_ERC_time_3.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 4 Then
			grp_ERC_time_4.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 5 Then
			grp_ERC_time_5.Checked = True
		ElseIf ERC_time(intChoiceAxisNo) = 6 Then
			grp_ERC_time_6.Checked = True
		End If

		grp_sd_logic_1.Checked = sd_logic(intChoiceAxisNo)
		grp_sd_logic_0.Checked = Not CBool(sd_logic(intChoiceAxisNo))
		grp_sd_enable_1.Checked = sd_enable(intChoiceAxisNo)
		grp_sd_enable_0.Checked = Not CBool(sd_enable(intChoiceAxisNo))
		grp_sd_mode_1.Checked = sd_mode(intChoiceAxisNo)
		grp_sd_mode_0.Checked = Not CBool(sd_mode(intChoiceAxisNo))
		grp_sd_latch_1.Checked = sd_latch(intChoiceAxisNo)
		grp_sd_latch_0.Checked = Not CBool(sd_latch(intChoiceAxisNo))

		' The subtraction gives the axis position within its card. For example, if
		' intMaxChoiceAxis is 4 and the card is 1, axis 5 gives 1 and the ltc controls are
		' disabled, while axis 6 gives 2 and they are enabled.
		If (intChoiceAxisNo - intMaxChoiceAxis * intChoiceCardNo) < 2 Then
			grp_ltc_logic.Enabled = False
			grp_ltc_logic_0.Enabled = False
			grp_ltc_logic_1.Enabled = False
		Else
			grp_ltc_logic.Enabled = True
			grp_ltc_logic_0.Enabled = True
			grp_ltc_logic_1.Enabled = True
		End If

		' Same clear-then-select pattern for the eight output modes; a value outside 0 to 7 leaves
		' all eight cleared.
		grp_Pulse_output_mode_0.Checked = False
		grp_Pulse_output_mode_1.Checked = False
		grp_Pulse_output_mode_2.Checked = False
		grp_Pulse_output_mode_3.Checked = False
		grp_Pulse_output_mode_4.Checked = False
		grp_Pulse_output_mode_5.Checked = False
		grp_Pulse_output_mode_6.Checked = False
		grp_Pulse_output_mode_7.Checked = False
		If Pulse_output_mode(intChoiceAxisNo) = 0 Then
			grp_Pulse_output_mode_0.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 1 Then
			grp_Pulse_output_mode_1.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 2 Then
			grp_Pulse_output_mode_2.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 3 Then
			grp_Pulse_output_mode_3.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 4 Then
			grp_Pulse_output_mode_4.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 5 Then
			grp_Pulse_output_mode_5.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 6 Then
			grp_Pulse_output_mode_6.Checked = True
		ElseIf Pulse_output_mode(intChoiceAxisNo) = 7 Then
			grp_Pulse_output_mode_7.Checked = True
		End If
		grp_Pulse_input_source_1.Checked = Pulse_input_source(intChoiceAxisNo)
		grp_Pulse_input_source_0.Checked = Not CBool(Pulse_input_source(intChoiceAxisNo))

		' The four input-mode buttons follow the same pattern for values 0 to 3.
		grp_Pulse_input_mode_0.Checked = False
		grp_Pulse_input_mode_1.Checked = False
		grp_Pulse_input_mode_2.Checked = False
		grp_Pulse_input_mode_3.Checked = False
		If Pulse_input_mode(intChoiceAxisNo) = 0 Then
			grp_Pulse_input_mode_0.Checked = True
		ElseIf Pulse_input_mode(intChoiceAxisNo) = 1 Then
			grp_Pulse_input_mode_1.Checked = True
		ElseIf Pulse_input_mode(intChoiceAxisNo) = 2 Then
			grp_Pulse_input_mode_2.Checked = True
		ElseIf Pulse_input_mode(intChoiceAxisNo) = 3 Then
			grp_Pulse_input_mode_3.Checked = True
		End If
		grp_Pulse_input_logic_1.Checked = Pulse_input_logic(intChoiceAxisNo)
		grp_Pulse_input_logic_0.Checked = Not CBool(Pulse_input_logic(intChoiceAxisNo))

		' Str puts a leading space before a non-negative number, so the box shows " 5" for 5.
		txt_move_ratio.Text = Str(move_ratio(intChoiceAxisNo))
		' check1_flag is 1 only while the interrupt checkboxes below are set from stored data, and
		' is reset to 0 once they are done.
		check1_flag = 1
		' Checkboxes 0 to 12 map to bits 0, 1, 2, 4, 5, 6, 7, 10, 11, 12, 14, 15 and 16 of
		' int_factor; bits 3, 8, 9 and 13 have no checkbox. For example, int_factor = 19 (16+2+1)
		' checks boxes 0, 1 and 3.
		If (int_factor(intChoiceAxisNo) And 1) > 0 Then
			grp_chk_int_factor_0.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_0.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 2) > 0 Then
			grp_chk_int_factor_1.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_1.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 4) > 0 Then
			grp_chk_int_factor_2.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_2.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 16) > 0 Then
			grp_chk_int_factor_3.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_3.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 32) > 0 Then
			grp_chk_int_factor_4.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_4.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 64) > 0 Then
			grp_chk_int_factor_5.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_5.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 128) > 0 Then
			grp_chk_int_factor_6.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_6.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 1024) > 0 Then
			grp_chk_int_factor_7.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_7.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 2048) > 0 Then
			grp_chk_int_factor_8.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_8.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And 4096) > 0 Then
			grp_chk_int_factor_9.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_9.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And &H4000) > 0 Then
			grp_chk_int_factor_10.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_10.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And &H8000) > 0 Then
			grp_chk_int_factor_11.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_11.CheckState = CheckState.Unchecked
		End If
		If (int_factor(intChoiceAxisNo) And &H10000) > 0 Then
			grp_chk_int_factor_12.CheckState = CheckState.Checked
		Else
			grp_chk_int_factor_12.CheckState = CheckState.Unchecked
		End If
		check1_flag = 0

		' The move ratio can be edited only when input source 0 is selected. This reads the button
		' state set above rather than the array.
		If grp_Pulse_input_source_0.Checked Then
			txt_move_ratio.Enabled = True
		Else
			txt_move_ratio.Enabled = False
		End If

		' Str adds a leading space, so card 0 shows as "Card  0" with two spaces.
		Configurate_Card_Label.Text = "Card N0 : Card " & Str(intChoiceCardNo)
		Configurate_Axis_Label.Text = "Axis N0 : Axis " & Str(intChoiceAxisNo)

	End Sub

	''' <summary>
	''' The card selection must change before DisplayData runs so that the refresh reads the new
	''' index. After load the handlers are active, so radio changes made by this refresh send the
	''' stored values back to the card.
	''' </summary>
	Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
		NextChoiceCardNo(CARDS_PCI_8164_Status)
		DisplayData()
		DisplayCardInfo()
	End Sub

	''' <summary>
	''' Same order as Next_Card: change the axis first, then refresh the controls and the card
	''' information.
	''' </summary>
	Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
		NextCoiceAxisNo(CARDS_PCI_8164_Status)
		DisplayData()
		DisplayCardInfo()
	End Sub


	''' <summary>
	''' The arrays are loaded before the first DisplayData, and the flag is set afterwards. That way
	''' the CheckedChanged events raised by this first refresh exit early and send nothing to the
	''' card.
	''' </summary>
	Private Sub Config64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Load_Config64()
		DisplayData()
		DefInstance.IsInitializing = True
	End Sub


	''' <summary>
	''' A radio CheckedChanged event fires on the button that is unchecked as well as the one that
	''' is checked. Testing Checked makes only the newly selected button update the array and call
	''' the card. Both alarm values are passed each time, so the array must be updated before the
	''' call.
	''' </summary>
	Private Sub grp_alm_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			alm_logic(intChoiceAxisNo) = 0
			B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' Same as the _0 handler, but it stores 1 for the selected axis and sends the current alm_mode
	''' with it.
	''' </summary>
	Private Sub grp_alm_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			alm_logic(intChoiceAxisNo) = 1
			B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' Changes only alm_mode and re-sends it together with the stored alm_logic, because
	''' B_8164_set_alm takes both.
	''' </summary>
	Private Sub grp_alm_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			alm_mode(intChoiceAxisNo) = 0
			B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' Stores alm_mode 1 and sends it with the stored alm_logic.
	''' </summary>
	Private Sub grp_alm_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			alm_mode(intChoiceAxisNo) = 1
			B_8164_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' B_8164_set_inp takes enable before logic; the unchanged enable value is read from the array.
	''' </summary>
	Private Sub grp_inp_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			inp_logic(intChoiceAxisNo) = 0
			B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' Stores inp_logic 1 and sends it together with the stored inp_enable.
	''' </summary>
	Private Sub grp_inp_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			inp_logic(intChoiceAxisNo) = 1
			B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub


	''' <summary>
	''' Stores inp_enable 0 and sends it together with the current inp_logic for the selected axis.
	''' </summary>
	Private Sub grp_inp_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_enable_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			inp_enable(intChoiceAxisNo) = 0
			B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub

End Class
