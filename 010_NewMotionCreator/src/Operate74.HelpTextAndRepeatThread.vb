Option Strict Off
Option Explicit On

Partial Friend Class Operate74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on Set_FA_Speed_TextChanged binds to it. Every
    ''' change of its Text runs that handler again, including the change the handler makes itself
    ''' when it restores the stored value.
    ''' </summary>
    Public WithEvents Set_FA_Speed As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds example driver code for the control named in sendbox and shows it in
    ''' frmhelpa.TextBox1. txtfrmhelp is not declared in this method, so it keeps its value between
    ''' calls. A name that matches no Case leaves the text from the previous request on screen.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' Each Case replaces txtfrmhelp completely, either by a direct assignment or by clearing
        ' it and appending lines. Nothing reaches the screen until the single assignment after End
        ' Select, so every path ends by showing whatever txtfrmhelp holds at that point.
        Select Case sendbox
            Case "Command_Position"
                ' Cases that append several lines first clear the text, so their lines never
                ' follow earlier help.
                txtfrmhelp = ""
                ' Each appended line ends in vbNewLine, so multi-line examples finish with a line
                ' break while one-line examples such as the Text6 case do not.
                txtfrmhelp = txtfrmhelp & " B_8174_get_command(intChoiceAxisNo, CMD)" & vbNewLine
                ' The trailing spaces inside the literals are part of the displayed text and pad
                ' the lines of one example toward a common width. Trimming them changes only how
                ' the text looks in TextBox1.
                txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)         " & vbNewLine
            Case "Text5_1"
                txtfrmhelp = ""
                ' The Text5 examples follow one pattern: a driver call fills a variable and Str
                ' shows it. Str puts a leading space before non-negative numbers, so a position of
                ' 5 displays as " 5".
                txtfrmhelp = txtfrmhelp & " B_8174_get_position(intChoiceAxisNo, Pos)" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text5_1.Text = Str(Pos)                   " & vbNewLine
            Case "Text5_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8174_get_error_counter(intChoiceAxisNo, pos1)" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text5_2.Text = Str(pos1)                        " & vbNewLine
            Case "Text5_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8174_get_target_pos(intChoiceAxisNo, Pos)" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text5_3.Text = Str(Pos)                     " & vbNewLine
            Case "Text6"
                ' A one-line example assigns directly, which replaces the previous help just as
                ' the clear-and-append cases do.
                txtfrmhelp = "Pos = CDbl(Text6.Text)"
            Case "Set_Position_Bn"
                txtfrmhelp = ""
                ' Position, command, error counter and target position are handled in that order.
                ' Text6.Text is converted separately for each call, so all four calls use the same
                ' number only while the text stays unchanged.
                txtfrmhelp = txtfrmhelp & " B_8174_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_reset_error_counter(intChoiceAxisNo)               " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbNewLine
            Case "Text7"
                txtfrmhelp = ""
                ' The status built here through Check_io_sts is the Text7 content that the
                ' DBoolean3 example below compares with a literal status string.
                txtfrmhelp = txtfrmhelp & "io_sts =  B_8174_motion_done(intChoiceAxisNo)" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & vbNewLine
            Case "Text3_2"
                ' Hex shows the factor in base sixteen, so a stored 255 appears as FF. Text3_0
                ' below shows its count in decimal through CStr.
                txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
            Case "Text3_1"
                txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
            Case "Text3_0"
                txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"
            Case "CMDClearINT"
                txtfrmhelp = ""
                ' These three assignments zero the same per-axis values that the Text3_0, Text3_1
                ' and Text3_2 examples display, so after a clear those boxes would show 0.
                txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbNewLine
            Case "Show_Vel"
                txtfrmhelp = ""
                ' In this example a move mode of 3 skips the card query and reports a speed of 0.
                ' Every other mode reads the current speed from the card.
                txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & vbNewLine
                txtfrmhelp = txtfrmhelp & "     B_8174_get_current_speed(intChoiceAxisNo, Speed)" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Else                                                 " & vbNewLine
                txtfrmhelp = txtfrmhelp & "    Speed = 0.0#                                     " & vbNewLine
                txtfrmhelp = txtfrmhelp & "End If                                               " & vbNewLine
                ' The blank padded line separates the branch from the display step in the example.
                txtfrmhelp = txtfrmhelp & "                                                     " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & vbNewLine
            ' Controls with nothing to show still clear the text, so the previous help is not left
            ' behind.
            Case "CMD_Show_Vel"
                txtfrmhelp = ""
            ' The two SVON cases differ only in the 0 or 1 they store. The set_servo call after it
            ' is the same in both and passes the stored array entry, not a literal.
            Case "grp_SVON_logic_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0                                " & vbNewLine
                txtfrmhelp = txtfrmhelp & "                                                               " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbNewLine
            Case "grp_SVON_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1                                " & vbNewLine
                txtfrmhelp = txtfrmhelp & "                                                               " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbNewLine
            Case "CMD_P_change"
                ' The position-change example takes the second absolute position, the same array
                ' Thread_repeat_mode_0 uses as its second target in absolute mode.
                txtfrmhelp = " B_8174_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
            Case "CMD_V_Change"
                ' The velocity-change example passes the maximum speed together with the
                ' acceleration time, not the deceleration time.
                txtfrmhelp = " B_8174_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"
            ' This example picks the stop by comparing Text7 with a status string and passes the
            ' axis deceleration time to sd_stop. The Operate64 DBoolean3 handler earlier in this
            ' document instead compares CInt(Text7.Text) with 14 and passes a fixed 0.1.
            Case "DBoolean3"
                txtfrmhelp = ""
                ' The doubled quotes become literal quote marks, so the example shows a string
                ' comparison against the status text.
                txtfrmhelp = txtfrmhelp & "If (Text7.Text = ""Wait INP"") Then                                                " & vbNewLine
                txtfrmhelp = txtfrmhelp & "    B_8174_emg_stop(intChoiceAxisNo)                                           " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Else                                                                           " & vbNewLine
                txtfrmhelp = txtfrmhelp & "    B_8174_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))" & vbNewLine
                txtfrmhelp = txtfrmhelp & "End If                                                                         " & vbNewLine
            ' The label cases, like CMD_Show_Vel, only clear the text, so no earlier example stays
            ' visible.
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
                ' Position1 and Position2 fill the two absolute targets that Thread_repeat_mode_0
                ' alternates between when intSelectedIndexa is 0. Distance fills the relative step
                ' that the thread applies with alternating sign when intSelectedIndexa is 1.
                txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
            Case "Position2"
                txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
            Case "Distance"
                txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
            ' Only the stored repeat-mode value changes in these two examples; no card call
            ' follows.
            Case "grp_Single_axis_move_repeat_mode_0"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_repeat_mode_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
            ' An unchecked box gives a home move. A checked box gives a home search, which also
            ' takes an offset read from Text3 of HomeMove74.DefInstance.
            Case "Check1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then                             " & vbNewLine
                txtfrmhelp = txtfrmhelp & "     B_8174_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbNewLine
                txtfrmhelp = txtfrmhelp & "Else                                                      " & vbNewLine
                ' The maximum speed goes through Abs only in the home-search form. The home-move
                ' form passes it with its sign.
                txtfrmhelp = txtfrmhelp & "     B_8174_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove74.DefInstance.Text3.Text))" & vbNewLine
                txtfrmhelp = txtfrmhelp & "End If                                                    " & vbNewLine
            ' In Thread_repeat_mode_0, profile 0 leads to the ta and tr start calls. Profile 1
            ' leads to the sa and sr calls, which also pass the two S values set in the
            ' S_Acceleration and S_Deceleration cases.
            Case "grp_Single_axis_move_profile_0"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_profile_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"
            Case "Start_Velocity"
                ' The minimum and maximum speeds stored by these two examples are passed by every
                ' start call in the repeat thread.
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
            Case "Maximum_Velocity"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
            Case "T_Acceleration"
                ' The acceleration and deceleration times are passed to each start call in the
                ' repeat thread. The deceleration time is also the sd_stop argument in the
                ' DBoolean3 example.
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
            Case "S_Acceleration"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
            Case "T_Deceleration"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
            Case "S_Deceleration"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
            Case "Move_Delay"
                ' The example stores the entered delay scaled by 1000, so 0.5 typed in becomes
                ' 500.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"
            ' Turning the fixed range on enables Text4 and then calls its TextChanged handler
            ' directly, so the range already in the box is sent without the user editing it.
            Case "grp_Fix_speed_flag_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & vbNewLine
                txtfrmhelp = txtfrmhelp & "                                              " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = True                          " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & vbNewLine
            Case "Text4"
                txtfrmhelp = ""
                ' The value is kept in Speed_range first, and the card call then passes that
                ' stored entry rather than the text.
                txtfrmhelp = txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)                       " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & vbNewLine
            ' Turning the fixed range off disables Text4 and calls unfix with only the axis
            ' number. The example leaves Speed_range unchanged.
            Case "grp_Fix_speed_flag_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0       " & vbNewLine
                txtfrmhelp = txtfrmhelp & "                                          " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = False                     " & vbNewLine
                txtfrmhelp = txtfrmhelp & " B_8174_unfix_speed_range(intChoiceAxisNo)" & vbNewLine
            Case "Next_Card"
                ' The Next_Card and Next_Axis examples only increment the index. The example shows
                ' no wrap or upper bound.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
            ' This is the one example whose text matches a handler shown in this class,
            ' Set_FA_Speed_TextChanged further down.
            Case "Set_FA_Speed"
                txtfrmhelp = ""
                ' This text mirrors the steps of Set_FA_Speed_TextChanged. Keep the two in step
                ' when either changes.
                txtfrmhelp = txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & vbNewLine
                txtfrmhelp = txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & vbNewLine
                txtfrmhelp = txtfrmhelp & "Else                                                             " & vbNewLine
                txtfrmhelp = txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & vbNewLine
                txtfrmhelp = txtfrmhelp & "End If                                                           " & vbNewLine
                txtfrmhelp = txtfrmhelp & "                                                                 " & vbNewLine
                txtfrmhelp = txtfrmhelp & "B_8174_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & vbNewLine
        End Select
        ' The whole content of TextBox1 is replaced on each call, never appended to.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub



    ''' <summary>
    ''' The button caption is the only record of whether the profile window is open. Any caption
    ''' other than the exact "Show Speed_Profile" text takes the Close branch, so the two literals
    ''' here must match the designer text.
    ''' </summary>
    Private Sub CMD_Speed_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_Speed_Profile.Click
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
            SpeedProfile74b.DefInstance.Show()
            ' The caption changes only after Show returns, so an exception in Show leaves the
            ' button on its show text.
            CMD_Speed_Profile.Text = "Close Speed_Profile"
        Else
            ' The caption goes back to the show text even when the window was already closed some
            ' other way.
            SpeedProfile74b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If
    End Sub


    ''' <summary>
    ''' Fires on each edit, so typing 25 sends 2 and then 25 to the card, one call per keystroke.
    ''' </summary>
    Private Sub Set_FA_Speed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_FA_Speed.TextChanged
        ' Like the Operate64 stop handler, this exits unless DefInstance.IsInitializing is True.
        ' Edits made while the flag is False neither store nor send anything.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any run-time error below jumps to the message and nothing more is sent. This includes an
        ' axis number outside the bounds of FA_Speed and a value too large for Short. The user
        ' sees the same float-number prompt whatever the cause.
        On Error GoTo Set_FA_Speed_Change_Err
        ' IsNumeric and CDbl both follow the current culture, so input passes this test only in
        ' the decimal format that CDbl will read.
        If IsNumeric(Set_FA_Speed.Text) Then
            ' The stored entry is written before the card call below, so FA_Speed holds exactly
            ' the value that is then sent. For example, "250" stores 250.0.
            FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)
        Else
            ' Writing Text here raises TextChanged again before this call goes on. CStr of a
            ' Double always passes IsNumeric, so the nested call takes the numeric branch instead
            ' of looping. Empty or non-numeric input lands here and puts the stored value back.
            Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))
        End If

        ' This runs after either branch, so the card gets the stored speed even when the input was
        ' rejected and restored.
        B_8174_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))
        ' Exit Sub keeps the normal path from running into the error label and its message.
        Exit Sub

' Control reaches this label only through On Error GoTo. No Resume follows, so the handler ends
' after the message.
Set_FA_Speed_Change_Err:
        ' The error is not re-raised, so the caller never learns that the card was not updated.
        MsgBox("Float Number required ")
    End Sub


	''' <summary>
	''' Drives one axis back and forth between two legs for as long as in_move stays positive,
	''' pausing 50 ms between outer passes. A leg starts only after motion_done returns 0, the move
	''' delay has passed, and in_move has gone from 1 to 3 and then back to 1 by CompareExchange.
	''' The outer Do has no exit, so this returns only by an exception, and a caller that must
	''' continue has to run it on a separate thread.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		Dim plusDirection As Integer
		' nextLeg is Static, but each branch sets it before its inner loop, so no value from an
		' earlier call is read. A value of 2 means the next leg started is abs1 or +Distance; 1
		' means abs2 or -Distance.
		Static nextLeg As Integer
		' motionDone is reassigned from the card at the top of each inner pass before it is
		' tested.
		Static motionDone As Integer
		' Both positions are filled by the get_target_pos and get_position calls after an absolute
		' start, and they are used only to set move_direction.
		Dim currentPos As Double
		Dim target_pos As Double

		Do
			' DoEvents processes pending window messages for the running thread on every outer
			' pass, including passes that only wait.
			Application.DoEvents()

			' While bolInRWData is True, the outer pass starts nothing and goes straight to the
			' sleep. The inner loops below do not test this flag, so a run already in progress
			' keeps going.
			If bolInRWData Then GoTo Continue_Renamed

			' Thread0_plus is copied once per outer pass, so changing it during a run of legs
			' takes effect only after the inner loop ends.
			plusDirection = Thread0_plus

			' Any Thread0_go other than 1 leaves the thread idling at 50 ms per pass.
			If Thread0_go <> 1 Then GoTo Continue_Renamed

			' With plusDirection 1, each run starts at nextLeg 2, so the first leg goes to abs1 or
			' by +Distance. Any other value starts at nextLeg 1, so the first leg goes to abs2 or
			' by -Distance.
			If plusDirection = 1 Then

				' intSelectedIndexa 0 selects absolute legs between abs1 and abs2, and 1 selects
				' relative legs of plus and minus Distance. Any other value starts nothing.
				If intSelectedIndexa = 0 Then
					nextLeg = 2
					' As driven here, in_move 1 means a leg is running or waiting out its delay,
					' and 3 means the delay is over and the next leg may start. Code that sets
					' in_move to 0 ends this loop at its next check.
					While in_move > 0
						Application.DoEvents()
						' Nothing happens in a pass unless motion_done returns 0. Any other value
						' just repeats the poll, and the inner loop has no sleep of its own.
						motionDone = PCI_8174.B_8174_motion_done(intChoiceAxisNoa)
						If motionDone = 0 And nextLeg = 2 Then
							' Trace with a delay of 500: in_move is 1 and motion_done returns 0,
							' so the thread sleeps 500 ms and in_move becomes 3. The profile test
							' below then starts the next leg and sets in_move back to 1, and the
							' next pass waits for that leg's motion_done.
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then

								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
									' Sleep takes milliseconds, so a stored 500 waits half a
									' second. During that time this thread neither polls the card
									' nor processes messages.
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    ' The nonzero test keeps a 0 written during the sleep from
                                    ' being replaced by 3, so a stop set in that window still ends
                                    ' the loop.
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                ' With no delay, the swap changes 1 to 3 only if in_move is still
                                ' 1, so a 0 set by other code is never replaced.
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							' A leg starts only when in_move is 3 and the profile is 0 or 1. Any
							' other profile value starts nothing, and the poll repeats.
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
								' nextLeg flips before the swap, so a run that exits on the next
								' line has already recorded the leg as taken. The next call resets
								' nextLeg in any case.
								nextLeg = 1
                                ' CompareExchange returns the old in_move. Anything but 3 means
                                ' other code changed it after the test above, and the loop exits
                                ' before any start call is made.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' This profile 0 leg to abs1 passes the minimum and maximum speed
                                ' and the acceleration and deceleration times, without the two S
                                ' values.
                                PCI_8174.B_8174_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' The target read back from the card is compared with the current
                                ' position. A target of 1000 with the axis at 0 gives
                                ' move_direction 1, a target of 0 with the axis at 1000 gives -1,
                                ' and equal values also give -1.
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)

								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' The profile 1 form of the same leg adds s_vsacc and s_vsdec
                                ' after the two times.
                                PCI_8174.B_8174_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    ' The same delay applies before every leg, so the axis waits
                                    ' the same time at each end point.
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If

                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        End If
					End While
				ElseIf intSelectedIndexa = 1 Then
					' Relative mode also starts from nextLeg 2, so the first leg moves by
					' +Distance.
					nextLeg = 2
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8174.B_8174_motion_done(intChoiceAxisNoa)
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
                                ' move_direction follows the sign of Distance without reading
                                ' positions: 200 gives 1, while -200 or 0 gives -1.
                                PCI_8174.B_8174_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = - 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
                                ' Multiplying by -1 sends the return leg back by the same amount.
                                ' With Distance 200 the commanded moves are +200 then -200, and
                                ' move_direction is the opposite of the first leg's.
                                PCI_8174.B_8174_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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

				' Here nextLeg starts at 1, so the first leg goes to abs2. The legs then alternate
				' exactly as in the plus branch.
				If intSelectedIndexa = 0 Then
					nextLeg = 1
					While in_move > 0
						Application.DoEvents()
						motionDone = PCI_8174.B_8174_motion_done(intChoiceAxisNoa)
						' This nextLeg 2 branch is reached only after the first abs2 leg has been
						' started.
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
                                PCI_8174.B_8174_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)

								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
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
                                PCI_8174.B_8174_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8174.B_8174_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8174.B_8174_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If

                        End If
                    End While

				ElseIf intSelectedIndexa = 1 Then
					' With nextLeg 1, the first relative leg is -Distance: Distance 200 moves -200
					' first, then +200.
					nextLeg = 1
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8174.B_8174_motion_done(intChoiceAxisNoa)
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
                                PCI_8174.B_8174_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
                                PCI_8174.B_8174_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8174.B_8174_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
' Every skipped pass jumps here, and a finished inner loop falls through to the same point.
Continue_Renamed:
            ' This 50 ms sleep paces the outer polling and also separates the end of one run from
            ' the next check of Thread0_go.
            System.Threading.Thread.Sleep(50)
		Loop

	End Sub

	''' <summary>
	''' The value of DO_B_Set is passed whole to set_gpio_output. The call uses the card number
	''' intChoiceCardNo rather than an axis number, and the handler runs without an IsInitializing
	''' check.
	''' </summary>
	Private Sub DO_B_Set_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B_Set.ButtonClick
		PCI_8174.B_8174_set_gpio_output(intChoiceCardNo, DO_B_Set.Value)
	End Sub
End Class
