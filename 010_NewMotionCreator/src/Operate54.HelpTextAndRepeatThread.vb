Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate54
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Motion interrupt factor per axis, sent to the card by Start_Wait_Interrupt through
	''' B_8154_set_motion_int_factor. Every array here has upper bound 128, so it holds 129 entries,
	''' indexes 0 to 128. The code reads these arrays with intChoiceAxisNo or intChoiceAxisNoa.
	''' </summary>
	Private int_factor(128) As Integer
	''' <summary>
	''' FA speed per axis. It is stored from Set_FA_Speed only when the text is numeric and is then
	''' sent with B_8154_set_fa_speed. A rejected entry is replaced by the value already held here.
	''' </summary>
	Private FA_Speed(128) As Double
	''' <summary>
	''' Public, so code outside this form can read or set an axis's fixed speed range. The Text4
	''' help entry shows this value being passed to B_8154_fix_speed_range.
	''' </summary>
	Public Speed_range(128) As Double
	''' <summary>
	''' Public per-axis flag. In the help text, 1 enables Text4 and fixes the range, while 0
	''' disables Text4 and calls B_8154_unfix_speed_range.
	''' </summary>
	Public Fix_speed_flag(128) As Integer
	''' <summary>
	''' Per-axis move mode. In the Show_Vel help text, mode 3 shows a speed of 0 instead of querying
	''' the card.
	''' </summary>
	Private Single_axis_move_mode(128) As Integer
	''' <summary>
	''' First end point of an absolute repeat. Thread_repeat_mode_0 targets it after a leg that
	''' finished with nextLeg 2.
	''' </summary>
	Private Single_axis_move_position_abs1(128) As Double
	''' <summary>
	''' Second end point of an absolute repeat, targeted after a leg that finished with nextLeg 1.
	''' The CMD_P_change help entry also uses it.
	''' </summary>
	Private Single_axis_move_position_abs2(128) As Double
	''' <summary>
	''' Relative distance for the relative repeat. The repeat thread passes it unchanged on one leg
	''' and negated on the other.
	''' </summary>
	Private Single_axis_move_position_rel(128) As Double
	Private Single_axis_move_speed_min(128) As Double
	''' <summary>
	''' Public maximum speed. Every move start in the repeat thread uses it, and so does the
	''' velocity change shown in the help text.
	''' </summary>
	Public Single_axis_move_speed_max(128) As Double
	Private Single_axis_move_time_acc(128) As Double
	Private Single_axis_move_time_dec(128) As Double
	''' <summary>
	''' Passed only to start_sa_move and start_sr_move, which the repeat thread calls when
	''' Single_axis_move_profile is 1. Profile 0 moves do not use these values.
	''' </summary>
	Private Single_axis_move_s_vsacc(128) As Double
	Private Single_axis_move_s_vsdec(128) As Double
	''' <summary>
	''' Dwell between repeat legs, in the milliseconds that Thread.Sleep takes. The Move_Delay box
	''' shows it divided by 1000, so entering 2 stores 2000 and pauses for two seconds.
	''' </summary>
	Private Single_axis_move_delay(128) As Double
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Declared WithEvents so that the Handles clause on CMD_Speed_Profile_Click attaches to this
	''' button.
	''' </summary>
	Public WithEvents CMD_Speed_Profile As System.Windows.Forms.Button
	''' <summary>
	''' Declared WithEvents so that Set_FA_Speed_TextChanged is attached through its Handles clause.
	''' </summary>
	Public WithEvents Set_FA_Speed As System.Windows.Forms.TextBox
#End Region
	
	''' <summary>
	''' Fills the shared help panel with the driver calls and assignments that the named control
	''' performs. The text is built in [Global].txtfrmhelp and then copied to frmhelpa.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		
		' A Case with several statements starts from an empty string and joins them with vbCrLf,
		' so each shown statement lands on its own line. A single-line Case assigns its text
		' directly.
		Select Case sendbox
			Case "Command_Position"
				[Global].txtfrmhelp = ""
				' Leading and trailing spaces in these strings are shown as they are. They only
				' pad the lines to a similar width, and nothing parses them.
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_get_command(intChoiceAxisNo, CMD)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Command_Position.Text = Str(CMD)         " & vbCrLf
			Case "Text5_1"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_get_position(intChoiceAxisNo, Pos)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text5_1.Text = Str(Pos)                   " & vbCrLf
			Case "Text5_2"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_get_error_counter(intChoiceAxisNo, pos1)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text5_2.Text = Str(pos1)                        " & vbCrLf
			Case "Text5_3"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_get_target_pos(intChoiceAxisNo, Pos)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text5_3.Text = Str(Pos)                     " & vbCrLf
			Case "Text6"
				[Global].txtfrmhelp = "Pos = CDbl(Text6.Text)"
			Case "Set_Position_Bn"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_reset_error_counter(intChoiceAxisNo)               " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf
			Case "Text7"
				[Global].txtfrmhelp = ""
				' The help text shows the motion_done result passing through Check_io_sts to
				' become the Text7 status. That is the same text the DBoolean3 stop choice
				' compares with "Wait INP".
				[Global].txtfrmhelp = [Global].txtfrmhelp & "io_sts =  B_8154_motion_done(intChoiceAxisNo)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & vbCrLf
			Case "Text3_2"
				[Global].txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
			Case "Text3_1"
				[Global].txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
			Case "Text3_0"
				[Global].txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"
			' The clear resets all three per-axis values together, so the count and both factor
			' displays return to 0 for the selected axis only.
			Case "CMDClearINT"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbCrLf
			Case "Show_Vel"
				[Global].txtfrmhelp = ""
				' In mode 3 the shown speed is forced to 0 without querying the card.
				[Global].txtfrmhelp = [Global].txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "     B_8154_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Else                                                 " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "    Speed = 0.0#                                     " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "End If                                               " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                                     " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & vbCrLf
			Case "CMD_Show_Vel"
				[Global].txtfrmhelp = ""
			Case "grp_SVON_logic_0"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0                                " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                                               " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
			Case "grp_SVON_logic_1"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1                                " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                                               " & vbCrLf
				' Both servo-logic options store the chosen level and then send it. The array
				' value, not the radio button, is what reaches the driver.
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
			Case "CMD_P_change"
				' Position change uses the second absolute position, not the first or the relative
				' distance.
				[Global].txtfrmhelp = " B_8154_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
			Case "CMD_V_Change"
				' Velocity change reuses the acceleration time as its ramp time; there is no
				' separate setting.
				[Global].txtfrmhelp = " B_8154_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"
			Case "DBoolean3"
				[Global].txtfrmhelp = ""
				' The stop is chosen from the status text. An exact "Wait INP" gives an emergency
				' stop; anything else gives a decelerated stop using the axis's deceleration time.
				[Global].txtfrmhelp = [Global].txtfrmhelp & "If (Text7.Text = ""Wait INP"") Then                                                " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "    B_8154_emg_stop(intChoiceAxisNo)                                           " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Else                                                                           " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "    B_8154_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "End If                                                                         " & vbCrLf
			Case "Label15"
				[Global].txtfrmhelp = ""
			Case "Label16"
				[Global].txtfrmhelp = ""
			Case "Label20"
				[Global].txtfrmhelp = ""
			Case "Label21"
				[Global].txtfrmhelp = ""
			Case "_Label2_0"
				[Global].txtfrmhelp = ""
			Case "Position1"
				[Global].txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
			Case "Position2"
				[Global].txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
			Case "Distance"
				[Global].txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
			Case "grp_Single_axis_move_repeat_mode_0"
				[Global].txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
			Case "grp_Single_axis_move_repeat_mode_1"
				[Global].txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
			Case "Check1"
				[Global].txtfrmhelp = ""
				' An unchecked box means a plain home move. Checked means a home search, which
				' takes the absolute value of the maximum speed and an offset read from
				' HomeMove54's Text3.
				[Global].txtfrmhelp = [Global].txtfrmhelp & "If Check1.CheckState = 0 Then                             " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "     B_8154_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Else                                                      " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "     B_8154_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove54.DefInstance.Text3.Text))" & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "End If                                                    " & vbCrLf
			Case "grp_Single_axis_move_profile_0"
				[Global].txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
			Case "grp_Single_axis_move_profile_1"
				[Global].txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"
			Case "Start_Velocity"
				[Global].txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
			Case "Maximum_Velocity"
				[Global].txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
			Case "T_Acceleration"
				[Global].txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
			Case "S_Acceleration"
				[Global].txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
			Case "T_Deceleration"
				[Global].txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
			Case "S_Deceleration"
				[Global].txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
			Case "Move_Delay"
				' The panel shows that the stored delay is the box value times 1000, e.g. 0.5
				' entered becomes 500.
				[Global].txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"
			' Enabling the fixed range also calls Text4_TextChanged directly. The range already in
			' Text4 is therefore sent at once, without waiting for the user to edit it.
			Case "grp_Fix_speed_flag_1"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                              " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text4.Enabled = True                          " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & vbCrLf
			' The range is stored in Speed_range before the driver call, so the value sent is the
			' same one kept for the axis.
			Case "Text4"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)                       " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & vbCrLf
			' Turning the fixed range off disables Text4 in the same step that calls
			' B_8154_unfix_speed_range.
			Case "grp_Fix_speed_flag_0"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0       " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                          " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Text4.Enabled = False                     " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & " B_8154_unfix_speed_range(intChoiceAxisNo)" & vbCrLf
			Case "Next_Card"
				[Global].txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
			Case "Next_Axis"
				[Global].txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
			Case "Set_FA_Speed"
				[Global].txtfrmhelp = ""
				' Mirrors Set_FA_Speed_TextChanged below and should be kept in step with it.
				[Global].txtfrmhelp = [Global].txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "Else                                                             " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "End If                                                           " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "                                                                 " & vbCrLf
				[Global].txtfrmhelp = [Global].txtfrmhelp & "B_8154_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & vbCrLf
			' Only the factor write is shown here. The normal-interrupt thread reads the
			' txtint_factor text itself when it calls B_8154_wait_motion_interrupt.
			Case "txtint_factor"
				[Global].txtfrmhelp = ""
				[Global].txtfrmhelp = [Global].txtfrmhelp & "B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                 " & vbCrLf
		End Select
		' This runs even when no Case matched, so an unknown control name leaves the previous help
		' text on screen. Cases that set an empty string clear the panel instead.
		[Global].frmhelpa.TextBox1.Text = [Global].txtfrmhelp
		
	End Sub
	
	''' <summary>
	''' Shows or closes the default SpeedProfile54b instance and changes the caption to match.
	''' </summary>
	Private Sub CMD_Speed_Profile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Speed_Profile.Click
		' The button caption is the only open/closed state. Both captions must match these
		' literals exactly, or the toggle always takes the Close branch.
		If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
			SpeedProfile54b.DefInstance.Show()
			CMD_Speed_Profile.Text = "Close Speed_Profile"
		Else
			SpeedProfile54b.DefInstance.Close()
			CMD_Speed_Profile.Text = "Show Speed_Profile"
		End If
	End Sub
	
	''' <summary>
	''' Keeps FA_Speed for the selected axis in step with the text box and pushes it to the card.
	''' The value is stored per axis, so it must be indexed by [Global].intChoiceAxisNo at the time
	''' of the edit.
	''' </summary>
	Private Sub Set_FA_Speed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_FA_Speed.TextChanged
		' An edit made while DefInstance.IsInitializing is False is ignored completely: nothing is
		' stored and nothing is sent to the card.
		If Not DefInstance.IsInitializing Then Exit Sub
		' Any runtime error below ends in the same message, including one raised by the driver
		' call or by indexing FA_Speed. The message does not always mean the text was not a
		' number.
		On Error GoTo hell
		If IsNumeric(Set_FA_Speed.Text) Then
			' IsNumeric and CDbl both follow the current culture, so the accepted decimal
			' separator is the one the system uses.
			FA_Speed([Global].intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)
		Else
			' Writing the stored value back raises TextChanged again, so the handler re-enters and
			' takes the numeric branch with that value. Empty or non-numeric text, including a
			' cleared box, therefore reverts to the last accepted speed instead of being stored.
			Set_FA_Speed.Text = CStr(FA_Speed([Global].intChoiceAxisNo))
		End If
		' This runs after either branch, so a rejected entry still re-sends the previous FA speed
		' to the driver. With the re-entry above, the same value is sent twice.
		Call B_8154_set_fa_speed([Global].intChoiceAxisNo, FA_Speed([Global].intChoiceAxisNo))
		Exit Sub
hell:
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Worker loop that moves axis intChoiceAxisNoa back and forth and never returns. On each pass
	''' it processes window messages, sleeps 50 ms and checks bolInRWData, Thread0_go and
	''' Thread0_plus again. While Thread0_go is 1 and in_move is above 0, it polls
	''' B_8154_motion_done. Each time that call returns 0, it dwells for Single_axis_move_delay and
	''' starts the next leg. intSelectedIndexa 0 alternates between the two absolute positions; 1
	''' alternates the relative distance with its negative.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		Dim plusDirection As Integer
		' Static keeps nextLeg and motionDone between calls on this form. Each branch still sets
		' nextLeg before its While, so the leg order restarts whenever a repeat begins.
		Static nextLeg As Integer
		Static motionDone As Integer
		Dim currentPos As Double
		Dim target_pos As Double

		Do
			Application.DoEvents()

			' While bolInRWData is set, the whole pass is skipped and this loop makes no driver
			' call until the flag clears.
			If bolInRWData Then GoTo Continue_Renamed

			' Thread0_plus is read once per outer pass. A change during a running repeat takes
			' effect only after the inner While ends.
			plusDirection = Thread0_plus

			' Any Thread0_go other than 1 leaves the axis alone, and the loop keeps checking every
			' 50 ms.
			If Thread0_go <> 1 Then GoTo Continue_Renamed

			If plusDirection = 1 Then

				' Absolute repeat starting with nextLeg 2. The first leg after the current move
				' goes to Single_axis_move_position_abs1, then abs2, then abs1 again.
				If intSelectedIndexa = 0 Then
					nextLeg = 2
					' The repeat lasts while in_move is above 0. The code holds in_move at 1 while
					' a leg runs or dwells and raises it to 3 once the dwell is over. Setting it
					' to 0 elsewhere ends the loop at the next check.
					While in_move > 0
						Application.DoEvents()
						' There is no sleep in this inner loop, so it polls as fast as the driver
						' answers. Only a return of 0 advances the state.
						motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa)
						If motionDone = 0 And nextLeg = 2 Then
							' A negative delay matches neither branch, so in_move stays 1 and no
							' further leg starts unless something else changes it.
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then

								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
									' Thread.Sleep takes Integer milliseconds. With Option Strict
									' Off the Double delay is converted implicitly, so 1500 pauses
									' for 1.5 s.
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    ' Any nonzero in_move counts as True here and becomes 3. If
                                    ' in_move was set to 0 during the sleep, it stays 0 and the
                                    ' While ends.
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                ' With no dwell, in_move moves from 1 to 3 in one atomic step, and
                                ' only if it is still 1.
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
								nextLeg = 1
                                ' The atomic swap from 3 back to 1 claims the start. If another
                                ' thread changed in_move in between, the swap fails and the repeat
                                ' stops without issuing a move.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' Profile 0 uses start_ta_move with acceleration and deceleration
                                ' times. Profile 1 below uses start_sa_move, which also takes the
                                ' two s_vs values.
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' Target and current position are read just after the start, so
                                ' move_direction follows this leg. A target of 100 from position 0
                                ' gives 1, and a target equal to the position gives -1.
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)

								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If

                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        End If
					End While
				ElseIf intSelectedIndexa = 1 Then
					' Relative repeat. The nextLeg 2 leg moves by +Single_axis_move_position_rel
					' and the nextLeg 1 leg by its negative, so the axis swings between two points
					' one distance apart.
					nextLeg = 2
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa)
                        If motionDone = 0 And nextLeg = 2 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' move_direction follows the sign of the distance sent. A distance
                                ' of 10 gives 1 on this leg, and a distance of 0 gives -1.
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = - 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' The return leg negates the stored distance: with 10 it moves by
                                ' -10, bringing the axis back to where the forward leg began.
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' Directions here are the reverse of the forward leg. A stored
                                ' distance of -5 is sent as +5 and gives 1.
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            End If
                        End If
                    End While
                End If
            Else

				' With Thread0_plus other than 1, nextLeg starts at 1, so the first absolute leg
				' goes to abs2 instead of abs1. The remaining steps match the plus branch.
				If intSelectedIndexa = 0 Then
					nextLeg = 1
					While in_move > 0
						Application.DoEvents()
						motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa)
						If motionDone = 0 And nextLeg = 2 Then
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then

								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
								nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)

								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If

                        End If
                    End While

				ElseIf intSelectedIndexa = 1 Then
					' Minus-direction relative repeat. The negated distance comes first, so with a
					' distance of 10 the axis moves -10, then +10, and so on.
					nextLeg = 1
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa)
                        If motionDone = 0 And nextLeg = 2 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            End If
                        End If
                    End While
                End If
            End If
' Every skipped pass and every finished repeat arrives here. The 50 ms sleep keeps the outer loop
' from spinning while idle.
Continue_Renamed:
            System.Threading.Thread.Sleep(50)
		Loop

	End Sub

	''' <summary>
	''' Arms both interrupt-waiting threads for the current card and axis. Interrupts are enabled
	''' and the factor is written before the two flags are set, so neither thread starts waiting
	''' until the card is configured.
	''' </summary>
	Public Sub Start_Wait_Interrupt()
		PCI_8154.B_8154_int_control(intChoiceCardNo, 1)
		' Both results are preset to 1000 before the waits begin. Each thread overwrites its own
		' value when its wait call returns.
		retwait_Error_interrupt = 1000
		retwait_Normal_interrupt = 1000
		' This factor comes from int_factor for intChoiceAxisNo. The normal-interrupt thread waits
		' with the txtint_factor text instead, so the two can differ.
		PCI_8154.B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		bolwait_Error_interrupt = True
		bolwait_Normal_interrupt = True
	End Sub

	''' <summary>
	''' Waits for one error interrupt each time it is armed. When bolwait_Error_interrupt is set and
	''' bolInRWData is clear, it blocks in B_8154_wait_error_interrupt for up to intTimeOut_ms,
	''' stores the return and clears the flag. Another wait therefore needs another
	''' Start_Wait_Interrupt call. The loop never returns and checks every 50 ms.
	''' </summary>
	Public Sub Thread_wait_error_interrupt()
		Do
			Application.DoEvents()
			If Not bolInRWData AndAlso bolwait_Error_interrupt Then
				retwait_Error_interrupt = PCI_8154.B_8154_wait_error_interrupt(intChoiceAxisNo, intTimeOut_ms)
				bolwait_Error_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop
	End Sub

	''' <summary>
	''' Same one-shot pattern for motion interrupts. The factor argument is taken from
	''' txtint_factor.Text and converted implicitly because Option Strict is Off.
	''' </summary>
	Public Sub Thread_wait_normal_interrupt()
		Do
			Application.DoEvents()
			If Not bolInRWData AndAlso bolwait_Normal_interrupt Then
				retwait_Normal_interrupt = PCI_8154.B_8154_wait_motion_interrupt(intChoiceAxisNo, txtint_factor.Text, intTimeOut_ms)
				bolwait_Normal_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop
	End Sub

	''' <summary>
	''' Writes a motion interrupt factor of 0 for the selected axis and then holds the UI thread for
	''' 100 ms.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		PCI_8154.B_8154_set_motion_int_factor(intChoiceAxisNo, 0)
		System.Threading.Thread.Sleep(100)
	End Sub

	''' <summary>
	''' Sends the control's Value to the general-purpose outputs of card intChoiceCardNo. It has no
	''' DefInstance.IsInitializing check, so it acts on every click.
	''' </summary>
	Private Sub DO_B_Set_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B_Set.ButtonClick
		PCI_8154.B_8154_set_gpio_output(intChoiceCardNo, DO_B_Set.Value)
	End Sub

	''' <summary>
	''' A right click puts the txtint_factor entry from frmhelp_txt into the shared help panel;
	''' other buttons do nothing.
	''' </summary>
	Private Sub txtint_factor_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtint_factor.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("txtint_factor")
		End If
	End Sub
End Class
