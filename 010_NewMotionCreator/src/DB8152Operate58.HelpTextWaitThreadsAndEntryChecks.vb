' Builds right-click help text for the form's controls, arms and waits on the card's interrupts,
' and checks numeric entries for the ECAM and interrupt settings. Start_Wait_Interrupt turns the
' four factor boxes and their check boxes into one bit mask, writes it to the card, enables
' interrupts and then raises a wait flag for each checked box. Each of five looping wait methods
' watches one of those flags, makes one blocking wait call per raised flag, stores the result and
' clears the flag. The TextChanged handlers copy valid numbers into per-card arrays, and the wait
' calls read DB8152_Int_timeout(intChoiceCardNo) from those arrays. Option Strict Off lets the
' Double from the ^ operator be stored in an Integer without a cast.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Friend Class DB8152Operate58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Picks a fixed block of sample code for the named control and puts it in the help form's text
	''' box. There is no Case Else, so a name not listed leaves txtfrmhelp as it was and the help
	''' box shows the previous text again. Cases that set "" clear the box instead.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		Select Case sendbox
			Case "Command_Position"
				txtfrmhelp = ""
				' Each multi-line snippet is built by appending lines ending in vbCrLf to an
				' emptied string. The trailing spaces pad the lines to a shared width.
				txtfrmhelp = txtfrmhelp & " B_8158_get_command(intChoiceAxisNo, CMD)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)         " & vbCrLf
			Case "Text5_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8158_get_position(intChoiceAxisNo, Pos)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_1.Text = Str(Pos)                   " & vbCrLf
			Case "Text5_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8158_get_error_counter(intChoiceAxisNo, pos1)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_2.Text = Str(pos1)                        " & vbCrLf
			Case "Text5_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8158_get_target_pos(intChoiceAxisNo, Pos)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_3.Text = Str(Pos)                     " & vbCrLf
			Case "Text6"
				' A one-line snippet is assigned directly, with no line break after it.
				txtfrmhelp = "Pos = CDbl(Text6.Text)"
			Case "Set_Position_Bn"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8158_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_reset_error_counter(intChoiceAxisNo)               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf
			Case "Text7"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "io_sts =  B_8158_motion_done(intChoiceAxisNo)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & vbCrLf
			Case "Text3_2"
				txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
			Case "Text3_1"
				txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
			Case "Text3_0"
				txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"
			Case "CMDClearINT"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbCrLf
			Case "Show_Vel"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8158_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    Speed = 0.0#                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & vbCrLf
			Case "CMD_Show_Vel"
				' This control has a case but no text, so it blanks the help box rather than
				' keeping the previous entry.
				txtfrmhelp = ""
			Case "grp_SVON_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
			Case "grp_SVON_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
			Case "CMD_P_change"
				txtfrmhelp = " B_8158_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
			Case "CMD_V_Change"
				txtfrmhelp = " B_8158_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"
			Case "DBoolean3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (Text7.Text = ""Wait INP"") Then                                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_emg_stop(intChoiceAxisNo)                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                         " & vbCrLf
			Case "Label15"
				txtfrmhelp = ""
			Case "Label16"
				txtfrmhelp = ""
			Case "Label20"
				txtfrmhelp = ""
			Case "Label21"
				txtfrmhelp = ""
			Case "_Label2_0"
				txtfrmhelp = ""
			Case "Position1"
				txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
			Case "Position2"
				txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
			Case "Distance"
				txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
			Case "grp_Single_axis_move_repeat_mode_0"
				txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
			Case "grp_Single_axis_move_repeat_mode_1"
				txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
			Case "Check1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8158_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8158_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove58.DefInstance.Text3.Text))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                    " & vbCrLf
			Case "grp_Single_axis_move_profile_0"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
			Case "grp_Single_axis_move_profile_1"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"
			Case "Start_Velocity"
				txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
			Case "Maximum_Velocity"
				txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
			Case "T_Acceleration"
				txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
			Case "S_Acceleration"
				txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
			Case "T_Deceleration"
				txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
			Case "S_Deceleration"
				txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
			Case "Move_Delay"
				txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"
			Case "grp_Fix_speed_flag_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                              " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4.Enabled = True                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & vbCrLf
			Case "Text4"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & vbCrLf
			Case "grp_Fix_speed_flag_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4.Enabled = False                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8158_unfix_speed_range(intChoiceAxisNo)" & vbCrLf
			Case "Next_Card"
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
			Case "Next_Axis"
				txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
			Case "Set_FA_Speed"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & vbCrLf
			Case "txtint_factor"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                 " & vbCrLf
		End Select
		' Runs after every case, so even a name that matched nothing rewrites the box.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
	''' <summary>
	''' Call order matters: the mask and interrupt enable are written to the card first, and only
	''' after the 100 ms pause are the wait flags raised that the Thread_wait_* loops poll. A flag
	''' is only ever set True here; each loop clears its own flag after its wait returns.
	''' </summary>
	Sub Start_Wait_Interrupt()
		' Each result is set back to 1000 before this round, so a result still showing 1000 means
		' its wait call has not returned yet.
		retwait_Error_interrupt = 1000
		retwait_Normal1_interrupt = 1000
		retwait_Normal2_interrupt = 1000
		retwait_Normal3_interrupt = 1000
		retwait_Normal4_interrupt = 1000
		' The local starts at 0, so an unchecked box only clears a bit that an earlier box in this
		' method set.
		Dim int_factor As Integer
		Dim bitMask As Integer
		' The box text is the bit number, not the mask: "3" gives 2 ^ 3 = 8. CInt rounds a
		' fractional entry, and text that is not numeric raises an exception, since this method
		' has no error handler. Bit numbers 0 to 30 fit an Integer, while 31 or more overflows the
		' conversion.
		bitMask = 2 ^ CInt(txtint_factor1.Text)
		If chk_int1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' This clears the bit: (int_factor And bitMask) is either 0 or bitMask. Fields
			' are applied in order 1 to 4, so if two fields share a bit number, the later box
			' decides it. A box in the Indeterminate state leaves the bit as it is.
			int_factor = int_factor - (int_factor And bitMask)
		ElseIf chk_int1.CheckState = System.Windows.Forms.CheckState.Checked Then 
			' Example with bit numbers 0, 2, 2, 5 and boxes checked, checked, unchecked, checked:
			' 0 Or 1 = 1, then 1 Or 4 = 5, then 5 - (5 And 4) = 1, then 1 Or 32 = 33 is sent to
			' the card.
			int_factor = (int_factor Or bitMask)
		End If
		bitMask = 2 ^ CInt(txtint_factor2.Text)
		If chk_int2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
		ElseIf chk_int2.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = (int_factor Or bitMask)
		End If
		bitMask = 2 ^ CInt(txtint_factor3.Text)
		If chk_int3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
		ElseIf chk_int3.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = (int_factor Or bitMask)
		End If
		bitMask = 2 ^ CInt(txtint_factor4.Text)
		If chk_int4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
		ElseIf chk_int4.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = (int_factor Or bitMask)
		End If
		' The mask and the enable call both go to intChoiceCardNo. The wait loops pass
		' intChoiceAxisNo to their wait calls.
		B_8158_db52_set_ecam_int_factor(intChoiceCardNo, int_factor)
		B_8158_db52_int_control(intChoiceCardNo, 1)
		' This pause comes after enabling and before any flag is raised, so no wait starts during
		' the first 100 ms after the card is set up.
		Thread.Sleep(100)
		' The error wait is armed only by chk_err. That box adds nothing to the mask sent above.
		If chk_err.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Error_interrupt = True
		End If
		If chk_int1.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal1_interrupt = True
		End If
		If chk_int2.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal2_interrupt = True
		End If
		If chk_int3.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal3_interrupt = True
		End If
		If chk_int4.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal4_interrupt = True
		End If
	End Sub
	''' <summary>
	''' This method and the four Thread_wait_normal methods share one shape. Each loop polls its
	''' flag every 50 ms, skips its work while bolInRWData is True, and otherwise makes one blocking
	''' wait call and stores the result in its retwait field. The loop has no exit condition, so it
	''' runs for as long as the thread runs it.
	''' </summary>
	Sub Thread_wait_error_interrupt()
		While (1 = 1)
			Application.DoEvents()
			' While bolInRWData is True, an armed flag stays True and the wait is postponed, not
			' dropped. It runs on the first pass after bolInRWData becomes False.
			If bolInRWData = False Then
				If bolwait_Error_interrupt = True Then
					' This blocks for up to the card's Int_timeout, in ms. The flag is cleared only after the call
					' returns, so each arm causes exactly one wait call.
					retwait_Error_interrupt = B_8158_db52_wait_error_interrupt(intChoiceAxisNo, DB8152_Int_timeout(intChoiceCardNo))
					bolwait_Error_interrupt = False
				End If
			End If
			' Sets the polling interval, so a newly raised flag is noticed after at most about 50
			' ms plus one DoEvents pass.
			Thread.Sleep(50)
		End While
	End Sub
	Sub Thread_wait_normal1_interrupt()
		While (1 = 1)
			Application.DoEvents()
			If bolInRWData = False Then
				If bolwait_Normal1_interrupt = True Then
					' The factor number is read from the text box when the wait starts, not when
					' Start_Wait_Interrupt built the mask. An edit made in between changes which
					' factor is waited for, and the text must convert to a Short at that moment.
					retwait_Normal1_interrupt = B_8158_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor1.Text), DB8152_Int_timeout(intChoiceCardNo))
					bolwait_Normal1_interrupt = False
				End If
			End If
			Thread.Sleep(50)
		End While
	End Sub
	Sub Thread_wait_normal2_interrupt()
		While (1 = 1)
			Application.DoEvents()
			If bolInRWData = False Then
				If bolwait_Normal2_interrupt = True Then
					retwait_Normal2_interrupt = B_8158_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor2.Text), DB8152_Int_timeout(intChoiceCardNo))
					' Clearing after the call returns means a second arm made while this wait was
					' blocking is absorbed by this clear rather than causing a second wait.
					bolwait_Normal2_interrupt = False
				End If
			End If
			Thread.Sleep(50)
		End While
	End Sub
	Sub Thread_wait_normal3_interrupt()
		While (1 = 1)
			Application.DoEvents()
			If bolInRWData = False Then
				If bolwait_Normal3_interrupt = True Then
					retwait_Normal3_interrupt = B_8158_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor3.Text), DB8152_Int_timeout(intChoiceCardNo))
					bolwait_Normal3_interrupt = False
				End If
			End If
			Thread.Sleep(50)
		End While
	End Sub
	Sub Thread_wait_normal4_interrupt()
		While (1 = 1)
			Application.DoEvents()
			If bolInRWData = False Then
				If bolwait_Normal4_interrupt = True Then
					retwait_Normal4_interrupt = B_8158_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor4.Text), DB8152_Int_timeout(intChoiceCardNo))
					bolwait_Normal4_interrupt = False
				End If
			End If
			Thread.Sleep(50)
		End While
	End Sub
	Private Sub Set_FA_Speed_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		' Help is shown only while DefInstance.IsInitializing is True; otherwise the handler
		' returns before checking the button. Only a right click changes the help text.
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Set_FA_Speed")
		End If
	End Sub
	''' <summary>
	''' Handles only txtint_factor1, so right-clicking the other three factor boxes does not show
	''' this help.
	''' </summary>
	Private Sub txtint_factor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtint_factor1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("txtint_factor")
		End If
	End Sub

	Private Sub Set_Comp_data_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Comp_data_Bn.Click
		' ShowDialog opens the table form modally, so this form waits until it closes.
		DB8152CompTab58.DefInstance.ShowDialog()
	End Sub
	
	Private Sub Set_ECAM_Tab_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_ECAM_Tab_Bn.Click
		DB8152EcamTab58.DefInstance.ShowDialog()
	End Sub

	Private Sub Set_Master_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Master_Position_Bn.Click
		' CInt uses banker's rounding, so "2.5" sends 2 and "3.5" sends 4. Text that does not
		' convert raises an exception, since there is no handler here.
		B_8158_db52_set_master_position(intChoiceCardNo, CInt(Set_Master_Position.Text))
	End Sub
	
	Private Sub Set_Slave_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Slave_Position_Bn.Click
		B_8158_db52_set_slave_position(intChoiceCardNo, CInt(Set_Slave_Position.Text))
	End Sub
	
	Private Sub Set_Slave_Comm_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Slave_Comm_Bn.Click
		' The value typed in Set_Slave_Comm is sent through the set_command call, not a
		' slave-position call.
		B_8158_db52_set_command(intChoiceCardNo, CInt(Set_Slave_Comm.Text))
	End Sub
	
	
	''' <summary>
	''' Like the other TextChanged checks below, this runs only while DefInstance.IsInitializing is
	''' True and is skipped entirely when para_flag is 1. Any runtime error jumps to the message
	''' box.
	''' </summary>
	Private Sub Set_Master_Position_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Master_Position.TextChanged
		If DefInstance.IsInitializing Then
			Dim warning_data As Double
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(Set_Master_Position.Text) Then
				' The parsed value is kept only in the local and is not stored anywhere.
				warning_data = Val(Set_Master_Position.Text)
			Else
				' warning_data is a fresh local, so it is still 0 here, and any non-numeric entry
				' is replaced with "0". That assignment raises TextChanged again; the new text
				' passes IsNumeric, so the rewriting stops after one extra call.
				Set_Master_Position.Text = CStr(warning_data)
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub Set_Slave_Position_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Slave_Position.TextChanged
		If DefInstance.IsInitializing Then
			Dim warning_data As Double
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(Set_Slave_Position.Text) Then
				warning_data = Val(Set_Slave_Position.Text)
			Else
				' Same reset to "0" as the master box, and it stops after one re-entry for the
				' same reason.
				Set_Slave_Position.Text = CStr(warning_data)
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub Set_Slave_Comm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Slave_Comm.TextChanged
		If DefInstance.IsInitializing Then
			Dim warning_data As Double
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(Set_Slave_Comm.Text) Then
				warning_data = Val(Set_Slave_Comm.Text)
			Else
				' Same reset to "0"; this box feeds the set_command button above.
				Set_Slave_Comm.Text = CStr(warning_data)
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub SRST_Point_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SRST_Point.TextChanged
		' Unlike the three boxes above, a valid entry here is stored per card in
		' DB8152_SRST_Point(intChoiceCardNo).
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(SRST_Point.Text) Then
				' Val reads the text as a number, and the Integer array rounds a fractional value.
				DB8152_SRST_Point(intChoiceCardNo) = Val(SRST_Point.Text)
			Else
				' Non-numeric text is replaced with the value last stored for this card, and the
				' re-entry then stores that same value again.
				SRST_Point.Text = CStr(DB8152_SRST_Point(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Velocity.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(Velocity.Text) Then
				' Val stops at the first character it cannot read, so text that passes IsNumeric
				' in the current culture, such as "1,000", can still be stored as 1.
				DB8152_Velocity(intChoiceCardNo) = Val(Velocity.Text)
			Else
				Velocity.Text = CStr(DB8152_Velocity(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub Int_timeout_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Int_timeout.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(Int_timeout.Text) Then
				' This per-card value is the timeout that every Thread_wait_* loop passes to its
				' wait call, so changing it affects waits that start after this point.
				DB8152_Int_timeout(intChoiceCardNo) = Val(Int_timeout.Text)
			Else
				Int_timeout.Text = CStr(DB8152_Int_timeout(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	''' <summary>
	''' The typed factor may be fractional. Start_Wait_Interrupt uses CInt on the text, which
	''' rounds it to a whole bit number.
	''' </summary>
	Private Sub txtint_factor1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtint_factor1.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(txtint_factor1.Text) Then
				' The array keeps the value, but Start_Wait_Interrupt and
				' Thread_wait_normal1_interrupt read txtint_factor1.Text directly, not this array.
				DB8152_int1_factor(intChoiceCardNo) = Val(txtint_factor1.Text)
			Else
				' Non-numeric text is restored from the per-card array, and that restore raises
				' TextChanged once more with valid text.
				txtint_factor1.Text = CStr(DB8152_int1_factor(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub txtint_factor2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtint_factor2.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(txtint_factor2.Text) Then
				' Stored per card like factor 1. Start_Wait_Interrupt and
				' Thread_wait_normal2_interrupt read the box text for bit number 2.
				DB8152_int2_factor(intChoiceCardNo) = Val(txtint_factor2.Text)
			Else
				txtint_factor2.Text = CStr(DB8152_int2_factor(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub txtint_factor3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtint_factor3.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(txtint_factor3.Text) Then
				' Stored per card. Start_Wait_Interrupt and Thread_wait_normal3_interrupt read the
				' text box, not this array.
				DB8152_int3_factor(intChoiceCardNo) = Val(txtint_factor3.Text)
			Else
				txtint_factor3.Text = CStr(DB8152_int3_factor(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
	
	Private Sub txtint_factor4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtint_factor4.TextChanged
		If DefInstance.IsInitializing Then
			On Error GoTo W_Value_error
			If para_flag = 1 Then Exit Sub
			If IsNumeric(txtint_factor4.Text) Then
				' Stored per card. Start_Wait_Interrupt and Thread_wait_normal4_interrupt read
				' txtint_factor4.Text directly.
				DB8152_int4_factor(intChoiceCardNo) = Val(txtint_factor4.Text)
			Else
				txtint_factor4.Text = CStr(DB8152_int4_factor(intChoiceCardNo))
			End If
			
			Exit Sub
W_Value_error: 
			MsgBox("Float Number required ")
		End If
	End Sub
End Class
