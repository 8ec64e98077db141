Option Strict Off
Option Explicit On

Imports System.Math

Partial Friend Class Operate58
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds one interrupt factor per axis, with indices 0 to 128 (129 entries), each indexed by an
	''' axis number. Start_Wait_Interrupt passes the selected axis's entry to
	''' B_8158_set_motion_int_factor before it arms the two interrupt waits.
	''' </summary>
	Dim int_factor(128) As Integer
	''' <summary>
	''' Holds the last accepted FA speed for each axis. Set_FA_Speed_TextChanged writes here only
	''' when the typed text passes IsNumeric. When the text is rejected, it reads this entry back
	''' into the box, so the entry also acts as the fallback value.
	''' </summary>
	Dim FA_Speed(128) As Double
	''' <summary>
	''' Public per-axis range values, with indices 0 to 128. Other forms can read and write them
	''' directly, so a change here reaches every caller that indexes by axis number.
	''' </summary>
	Public Speed_range(128) As Double
	''' <summary>
	''' Public per-axis flag, read and written as 0 or 1 in the help samples for
	''' grp_Fix_speed_flag_0 and grp_Fix_speed_flag_1.
	''' </summary>
	Public Fix_speed_flag(128) As Integer

	''' <summary>
	''' Per-axis mode value. In this file it appears only inside the Show_Vel help sample, where
	''' mode 3 means the sample shows speed 0.
	''' </summary>
	Dim Single_axis_move_mode(128) As Integer
	''' <summary>
	''' First absolute end point for each axis. In the absolute repeat, every leg taken from the
	''' nextLeg = 2 branch moves to this position.
	''' </summary>
	Dim Single_axis_move_position_abs1(128) As Double
	''' <summary>
	''' Second absolute end point. Every leg taken from the nextLeg = 1 branch of the absolute
	''' repeat moves here, so the axis shuttles between this position and
	''' Single_axis_move_position_abs1.
	''' </summary>
	Dim Single_axis_move_position_abs2(128) As Double
	''' <summary>
	''' Relative distance for each axis. The relative repeat moves by this value on one leg and by
	''' its negation on the next, so the axis returns to where it started. For example, 10 gives +10
	''' and then -10.
	''' </summary>
	Dim Single_axis_move_position_rel(128) As Double
	''' <summary>
	''' Start speed, passed as the third argument to every start_*_move call in
	''' Thread_repeat_mode_0.
	''' </summary>
	Dim Single_axis_move_speed_min(128) As Double
	''' <summary>
	''' Public maximum speed per axis, passed to every start_*_move call. Other forms can change it,
	''' and the next leg picks up the new value.
	''' </summary>
	Public Single_axis_move_speed_max(128) As Double
	''' <summary>
	''' Acceleration time passed to every start_*_move call.
	''' </summary>
	Dim Single_axis_move_time_acc(128) As Double
	''' <summary>
	''' Deceleration time passed to every start_*_move call.
	''' </summary>
	Dim Single_axis_move_time_dec(128) As Double
	''' <summary>
	''' S-curve acceleration value, passed only to start_sa_move and start_sr_move, which
	''' Thread_repeat_mode_0 uses when the profile is 1.
	''' </summary>
	Dim Single_axis_move_s_vsacc(128) As Double
	''' <summary>
	''' S-curve deceleration value, passed only with profile 1 (start_sa_move and start_sr_move).
	''' </summary>
	Dim Single_axis_move_s_vsdec(128) As Double
	''' <summary>
	''' Pause between legs, passed to Thread.Sleep as milliseconds. A value above 0 sleeps before
	''' the next leg, and 0 goes straight on. A negative value matches neither branch in
	''' Thread_repeat_mode_0, so in_move stays 1 and no further leg starts.
	''' </summary>
	Dim Single_axis_move_delay(128) As Double

    ''' <summary>
    ''' Builds sample driver code for the control named by sendbox and shows it in
    ''' frmhelpa.TextBox1. It shows text only and never calls the card.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' Names are matched as written. A name with no Case leaves txtfrmhelp unchanged, so the
        ' previous sample is shown again.
        Select Case sendbox

            ' Each Case builds its own sample from the axis-indexed names. The shown text uses
            ' intChoiceAxisNo, not the intChoiceAxisNoa that the repeat thread reads.
            Case "Command_Position"
                ' Each multi-line sample starts from an empty string, because txtfrmhelp keeps its
                ' text between calls. The trailing spaces only pad the lines to a common width.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8158_get_command(intChoiceAxisNo, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)         " & vbCrLf

            ' The Text5_1, Text5_2 and Text5_3 samples follow the same pattern: read one value for
            ' the selected axis into a variable, then show it with Str. Str puts a leading space
            ' before non-negative numbers.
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
                txtfrmhelp = "Pos = CDbl(Text6.Text)"

            ' The sample writes one typed value to four counters in a fixed order: position,
            ' command, error counter reset, then target position.
            Case "Set_Position_Bn"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8158_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8158_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8158_reset_error_counter(intChoiceAxisNo)               " & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8158_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf

            ' The sample turns the raw motion_done result into display text through Check_io_sts.
            ' The DBoolean3 sample later compares that text with "Wait INP".
            Case "Text7"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "io_sts =  B_8158_motion_done(intChoiceAxisNo)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & vbCrLf

            ' Text3_2 and Text3_1 show the event and error factors in hexadecimal, while Text3_0
            ' shows the count in decimal.
            Case "Text3_2"
                txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"

            Case "Text3_1"
                txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"

            Case "Text3_0"
                txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"

            ' Clearing sets all three per-axis interrupt records to 0 together, so the count and
            ' both factors read as zero afterwards.
            Case "CMDClearINT"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbCrLf

            Case "Show_Vel"
                txtfrmhelp = ""
                ' In the sample, mode 3 shows a speed of 0 instead of reading it from the card.
                txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "     B_8158_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    Speed = 0.0#                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & vbCrLf

            Case "CMD_Show_Vel"
                ' Cases that assign an empty string clear the help box for controls that have no
                ' sample.
                txtfrmhelp = ""

            ' The two servo samples differ only in the logic value stored before B_8158_set_servo,
            ' which is 0 or 1.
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

            ' The position-change sample uses the second absolute end point,
            ' Single_axis_move_position_abs2, as the new target.
            Case "CMD_P_change"
                txtfrmhelp = " B_8158_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"

            ' The speed-change sample passes the maximum speed and the acceleration time, not the
            ' deceleration time.
            Case "CMD_V_Change"
                txtfrmhelp = " B_8158_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"

            Case "DBoolean3"
                txtfrmhelp = ""
                ' The sample picks an emergency stop while Text7 reads "Wait INP", and otherwise a
                ' decelerating stop that uses the axis deceleration time.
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

            ' Position1, Position2 and Distance fill the three arrays that Thread_repeat_mode_0
            ' moves between: abs1, abs2 and rel.
            Case "Position1"
                txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"

            Case "Position2"
                txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"

            Case "Distance"
                txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"

            ' The repeat-mode samples store 0 or 1 in a per-axis array.
            Case "grp_Single_axis_move_repeat_mode_0"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"

            Case "grp_Single_axis_move_repeat_mode_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"

            Case "Check1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then                             " & vbCrLf
                ' Check1 unchecked gives a home move. Checked gives a home search that passes the
                ' absolute maximum speed plus an extra value read from HomeMove58.
                txtfrmhelp = txtfrmhelp & "     B_8158_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "     B_8158_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove58.DefInstance.Text3.Text))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                    " & vbCrLf

            ' Profile 0 selects the start_ta_move or start_tr_move calls in Thread_repeat_mode_0.
            ' Profile 1 selects start_sa_move or start_sr_move.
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
                ' The typed delay is scaled by 1000, so 0.5 is stored as 500.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"

            Case "grp_Fix_speed_flag_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = True                          " & vbCrLf
                ' The sample calls the Text4 handler directly, so the current range is applied as
                ' soon as the flag is set.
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
                ' Clearing the flag disables Text4 and releases the fixed range on the card.
                txtfrmhelp = txtfrmhelp & " B_8158_unfix_speed_range(intChoiceAxisNo)" & vbCrLf

            ' The Next_Card and Next_Axis samples add 1 with no bound shown, so any wrap or limit
            ' has to come from the code that uses these numbers.
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

            Case "Set_FA_Speed"
                txtfrmhelp = ""
                ' This sample mirrors Set_FA_Speed_TextChanged below. Keep the two in step when
                ' either changes.
                txtfrmhelp = txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else                                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & vbCrLf

            ' The sample sends the stored int_factor entry for the selected axis, which is the
            ' same call that Start_Wait_Interrupt makes.
            Case "txtint_factor"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                 " & vbCrLf

        End Select

        ' Written on every call, including unmatched names, which then show stale text.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub

    ''' <summary>
    ''' The button caption is the only record of whether the window is open. Any caption other than
    ''' the exact "Show Speed_Profile" takes the close branch.
    ''' </summary>
    Private Sub CMD_Speed_Profile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Speed_Profile.Click
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
            SpeedProfile58b.DefInstance.Show()
            CMD_Speed_Profile.Text = "Close Speed_Profile"
        Else
            ' The caption is reset only here, so a window closed some other way leaves the button
            ' reading "Close Speed_Profile".
            SpeedProfile58b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If

    End Sub

    ''' <summary>
    ''' Stores a typed FA speed for the selected axis and sends it to the card. Text that is not a
    ''' number is replaced by the last stored value.
    ''' </summary>
    Private Sub Set_FA_Speed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_FA_Speed.TextChanged
        ' Skips the handler while the form is being built, because designer assignments to Text
        ' raise this event before any axis state is ready.
        If DefInstance.IsInitializing Then
            ' Any runtime error below jumps to L0, including an index outside FA_Speed or a
            ' failing driver call. The same message appears whatever raised the error.
            On Error GoTo L0
            ' IsNumeric guards the CDbl below, so only text that converts is stored. For example,
            ' "12.5" is stored as 12.5 for intChoiceAxisNo, while "abc" goes to the Else branch.
            If IsNumeric(Set_FA_Speed.Text) Then
                FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)
            Else
                ' Writing Text raises this event again. CStr of a Double gives numeric text, so
                ' the inner call stores and sends that value, and then this outer call sends it
                ' once more.
                Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))
            End If

            ' Runs on both branches, so a rejected entry still re-sends the previously stored
            ' speed.
            B_8158_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))
        End If
        ' Keeps the normal path from falling through into the error message.
        Exit Sub
' Reached only through On Error, because the Exit Sub above ends the normal path first.
L0:
        MsgBox("Float Number required ")
    End Sub


	''' <summary>
	''' Runs an endless polling loop that repeats back-and-forth moves on axis intChoiceAxisNoa
	''' while in_move stays above 0. Shared variables control it. Thread0_go must be 1 and
	''' bolInRWData False. Thread0_plus picks the first leg, and intSelectedIndexa picks absolute
	''' (0) or relative (1) moves. in_move moves between states: 1 while a leg runs, 3 when the next
	''' leg may start, and 0 or below to stop. The loop never returns on its own.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		Dim plusDirection As Integer
		' Static, so its value survives between passes. Every inner loop sets it again before its
		' first check, so the value left by an earlier run does not carry over. A value of 2 means
		' the next leg goes to abs1 or +rel, and 1 means abs2 or -rel.
		Static nextLeg As Integer
		' Holds the latest B_8158_motion_done result. A leg is started only when this reads 0.
		Static motionDone As Integer
		Dim currentPos As Double
		Dim target_pos As Double

		Do
			Application.DoEvents()

			' While bolInRWData is True, the whole pass is skipped and the loop only sleeps, so no
			' card call is made from here during that time.
			If bolInRWData Then GoTo Continue_Renamed

			' Read once per pass before the inner loop starts. Changing Thread0_plus during a
			' repeat has no effect until in_move drops to 0 and a new pass begins.
			plusDirection = Thread0_plus

			' Any value other than 1 keeps the thread idle, polling every 50 ms.
			If Thread0_go <> 1 Then GoTo Continue_Renamed

			If plusDirection = 1 Then

				' With intSelectedIndexa = 0, the legs use absolute targets. Any value other than
				' 0 or 1 runs no inner loop.
				If intSelectedIndexa = 0 Then
					' Setting 2 first makes the first leg in the plus case go to
					' Single_axis_move_position_abs1.
					nextLeg = 2
					' Checked once per pass, so setting in_move to 0 or below from another thread
					' ends the repeat after the current pass.
					While in_move > 0
						Application.DoEvents()
						motionDone = PCI_8158.B_8158_motion_done(intChoiceAxisNoa)
						' Nothing happens while motion_done reads nonzero. The loop keeps polling
						' with DoEvents and no sleep until it reads 0.
						If motionDone = 0 And nextLeg = 2 Then
							' The delay step runs only while in_move is 1, meaning a leg has
							' finished and not yet been followed. A positive delay sleeps first.
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then

								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
									' The Double delay converts implicitly to Integer
									' milliseconds, rounding to the nearest whole number. For
									' example, 500 sleeps half a second. Nothing is polled during
									' the sleep.
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    ' Any nonzero in_move counts as True. A stop that set in_move
                                    ' to 0 during the sleep is therefore kept, while any other
                                    ' value becomes 3.
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                ' With no delay, this moves in_move from 1 to 3 in a single atomic
                                ' step, and only if it is still 1.
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							' Profile 0 uses start_ta_move. A profile other than 0 or 1 leaves
							' in_move at 3, and the loop polls without starting a leg.
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
								' nextLeg is advanced before the claim below. If the claim fails,
								' the loop exits, and the next run sets nextLeg again anyway.
								nextLeg = 1
                                ' This claims the start atomically by moving in_move from 3 to 1.
                                ' If another thread has already changed it, for example to 0 to
                                ' stop, the loop ends without starting a move.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' Target and actual position are read right after the start.
                                ' move_direction is then set from which one is larger.
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)

								' A target equal to the current position falls to the Else branch,
								' giving -1.
								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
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
                                PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If

                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        End If
					End While
				ElseIf intSelectedIndexa = 1 Then
					' With intSelectedIndexa = 1, the legs are relative. Starting at nextLeg = 2
					' makes the first plus-direction leg move by +Single_axis_move_position_rel.
					nextLeg = 2
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8158.B_8158_motion_done(intChoiceAxisNoa)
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
                                ' Relative moves give direction from the sign of the distance, not
                                ' from reading positions. A distance of 0 gives -1 here.
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = - 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
                                ' The return leg negates the distance, so a distance of 10 moves
                                ' by -10, and the direction is flipped to match.
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    ' When the distance is not above 0, the return leg gets
                                    ' direction 1. For example, a distance of -5 returns by +5
                                    ' with direction 1.
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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

				' This is the non-plus case. Starting at nextLeg = 1 makes the first absolute leg
				' go to Single_axis_move_position_abs2 instead of abs1.
				If intSelectedIndexa = 0 Then
					nextLeg = 1
					While in_move > 0
						Application.DoEvents()
						motionDone = PCI_8158.B_8158_motion_done(intChoiceAxisNoa)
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
                                PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)

								If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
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
                                PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa, target_pos)
                                PCI_8158.B_8158_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If

                        End If
                    End While

				ElseIf intSelectedIndexa = 1 Then
					' Starting at nextLeg = 1 makes the first relative leg use the negated
					' distance. For example, a distance of 10 moves -10 first.
					nextLeg = 1
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = PCI_8158.B_8158_motion_done(intChoiceAxisNoa)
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
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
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
' Every skipped or finished pass lands here.
Continue_Renamed:
            ' Each outer pass waits 50 ms, so an idle thread checks its flags about 20 times a
            ' second.
            System.Threading.Thread.Sleep(50)
		Loop

	End Sub

	''' <summary>
	''' Enables interrupts on the selected card, presets both results to 1000, and writes the axis
	''' interrupt factor. The two wait flags are set last, so the wait threads begin a wait only
	''' after the factor has been sent.
	''' </summary>
	Public Sub Start_Wait_Interrupt()
		PCI_8158.B_8158_int_control(intChoiceCardNo, 1)
		' Both results read 1000 until a wait thread stores the value returned by its wait call.
		retwait_Error_interrupt = 1000
		retwait_Normal_interrupt = 1000
		' Uses intChoiceAxisNo, the same axis that both wait threads pass to their wait calls.
		PCI_8158.B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		bolwait_Error_interrupt = True
		bolwait_Normal_interrupt = True
	End Sub

	''' <summary>
	''' Runs forever. Each time bolwait_Error_interrupt is armed and bolInRWData is False, it makes
	''' one error-interrupt wait with a timeout and stores the result.
	''' </summary>
	Public Sub Thread_wait_error_interrupt()
		Do
			Application.DoEvents()
			If Not bolInRWData AndAlso bolwait_Error_interrupt Then
				' This call blocks for up to intTimeOut_ms. Meanwhile this thread checks nothing
				' else.
				retwait_Error_interrupt = PCI_8158.B_8158_wait_error_interrupt(intChoiceAxisNo, intTimeOut_ms)
				' The flag is cleared only after the wait returns, so each arming produces one
				' wait. Setting the flag to True while a wait is in progress is overwritten here.
				bolwait_Error_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop
	End Sub

	''' <summary>
	''' Works the same way as Thread_wait_error_interrupt, but for motion interrupts, using
	''' bolwait_Normal_interrupt and retwait_Normal_interrupt.
	''' </summary>
	Public Sub Thread_wait_normal_interrupt()
		Do
			Application.DoEvents()
			If Not bolInRWData AndAlso bolwait_Normal_interrupt Then
				' txtint_factor.Text is a string. Under Option Strict Off it is converted
				' implicitly to the parameter's type at call time, so text that does not convert
				' raises a conversion error here.
				retwait_Normal_interrupt = PCI_8158.B_8158_wait_motion_interrupt(intChoiceAxisNo, txtint_factor.Text, intTimeOut_ms)
				bolwait_Normal_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop
	End Sub

	''' <summary>
	''' Proceeds only when DefInstance.IsInitializing is True. It then writes interrupt factor 0 for
	''' the selected axis and blocks the calling thread for 100 ms.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		PCI_8158.B_8158_set_motion_int_factor(intChoiceAxisNo, 0)
		System.Threading.Thread.Sleep(100)
	End Sub

	''' <summary>
	''' Writes the control's current Value as the general-purpose output of the selected card. The
	''' value is per card, not per axis.
	''' </summary>
	Private Sub DO_B_Set_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B_Set.ButtonClick
		PCI_8158.B_8158_set_gpio_output(intChoiceCardNo, DO_B_Set.Value)
	End Sub

	''' <summary>
	''' Shows the help sample only for a right-click, and only when DefInstance.IsInitializing is
	''' True. Other buttons do nothing here.
	''' </summary>
	Private Sub txtint_factor_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtint_factor.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("txtint_factor")
		End If
	End Sub

	''' <summary>
	''' Uses the same right-click and IsInitializing gate as txtint_factor_MouseDown, and shows the
	''' Set_FA_Speed sample.
	''' </summary>
	Private Sub Set_FA_Speed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_FA_Speed.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Set_FA_Speed")
		End If
	End Sub

	Private Sub DBoolean2_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBoolean2.Move

	End Sub

	Private Sub Frame8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame8.Enter

	End Sub

	Private Sub grp_Single_axis_move_profile_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Single_axis_move_profile.Enter

	End Sub
End Class
