' Provides the four-axis operation form with two things: a help lookup and the repeat-mode worker
' for axis slot 0. The help lookup shows, for a named control, the statement that control drives.
' The worker polls the card's done status. While in_move(0) stays above zero, it starts
' alternating +distance and -distance legs. It treats in_move(0) as a state flag (1 = waiting out
' a leg, 3 = ready to start the next one) and changes it only by Interlocked compare-exchange, so
' another thread can end the loop by writing 0. The Closed handler relies on that: it zeroes all
' four in_move slots before stopping the axes and aborting the four worker threads.
Option Strict Off
Option Explicit On

Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slot 0's reciprocate loop uses this to choose the next leg: 2 starts a +distance leg and 1
    ''' starts a -distance leg. Each leg start flips it, and it is set again from Thread0_plus
    ''' whenever the loop is entered, so every restart begins with the chosen first leg.
    ''' </summary>
    Private nextLeg0 As Integer

    Public WithEvents Distance4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These buttons are numbered from 0 while the axes are numbered from 1, so the help text pairs
    ''' Reset_RemainingPulse0 with intChoiceAxisNo1 and so on up to Reset_RemainingPulse3 with
    ''' intChoiceAxisNo4.
    ''' </summary>
    Public WithEvents Reset_RemainingPulse0 As System.Windows.Forms.Button
    Public WithEvents Reset_RemainingPulse1 As System.Windows.Forms.Button
    Public WithEvents Reset_RemainingPulse2 As System.Windows.Forms.Button
    Public WithEvents Reset_RemainingPulse3 As System.Windows.Forms.Button
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Maps a control name to the source statement that control stands for, builds the text in
    ''' txtfrmhelp and shows it in frmhelpa's text box. The four per-axis groups follow the same
    ''' pattern. Suffix n (1 to 4) selects intChoiceAxisNon, so "Move_Delay_3", for example, yields
    ''' the delay line for intChoiceAxisNo3.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            Case "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                ' The delay statement shown multiplies the entered value by 1000; the repeat
                ' worker passes the stored delay to Thread.Sleep, which counts milliseconds, so an
                ' entry of 0.5 is described as a 500 ms pause.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000.0#"
            Case "T_Acceleration_1"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)"
            Case "Distance1"
                ' Distance entries clear the text and then append, so their help text ends with a
                ' CR LF pair, unlike every other entry.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf
            Case "Repeat_Mode_OFF_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0"
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1"
            ' Profile 0 is shown for the T-curve option and 1 for the S-curve option; the repeat
            ' worker starts B_8144_start_tr_move for 0 and B_8144_start_sr_move for 1.
            Case "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            Case "Start_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)"
            Case "Maximum_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)"
            Case "Move_Delay_2"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000.0#"
            Case "T_Acceleration_2"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)"
            Case "Distance2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & vbCrLf
            Case "Repeat_Mode_OFF_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0"
            Case "Repeat_Mode_ON_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1"
            Case "Vel_T_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 0"
            Case "Vel_S_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 1"
            Case "Start_Velocity_3"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo3) = CDbl(Start_Velocity_3.Text)"
            Case "Maximum_Velocity_3"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo3) = CDbl(Maximum_Velocity_3.Text)"
            Case "Move_Delay_3"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo3) = CDbl(Move_Delay_3.Text) * 1000.0#"
            Case "T_Acceleration_3"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo3) = CDbl(T_Acceleration_3.Text)"
            Case "Distance3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo3) = CDbl(Distance3.Text)" & vbCrLf
            Case "Repeat_Mode_OFF_3"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo3) = 0"
            Case "Repeat_Mode_ON_3"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo3) = 1"
            Case "Vel_T_Curve_3"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo3) = 0"
            Case "Vel_S_Curve_3"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo3) = 1"
            Case "Start_Velocity_4"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo4) = CDbl(Start_Velocity_4.Text)"
            Case "Maximum_Velocity_4"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo4) = CDbl(Maximum_Velocity_4.Text)"
            Case "Move_Delay_4"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000.0#"
            Case "T_Acceleration_4"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo4) = CDbl(T_Acceleration_4.Text)"
            Case "Distance4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo4) = CDbl(Distance4.Text)" & vbCrLf
            Case "Repeat_Mode_OFF_4"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo4) = 0"
            Case "Repeat_Mode_ON_4"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo4) = 1"
            Case "Vel_T_Curve_4"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo4) = 0"
            Case "Vel_S_Curve_4"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo4) = 1"
            ' Each stop button is described as an emergency stop of its own axis, the same call
            ' the Closed handler makes for all four.
            Case "cmd_STOP_1"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo1)"
            Case "cmd_STOP_2"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo2)"
            Case "cmd_STOP_3"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo3)"
            Case "cmd_STOP_4"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo4)"
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Reset_RemainingPulse0"
                txtfrmhelp = "B_8144_set_remaining_pulse(intChoiceAxisNo1, 0)"
            Case "Reset_RemainingPulse1"
                txtfrmhelp = "B_8144_set_remaining_pulse(intChoiceAxisNo2, 0)"
            Case "Reset_RemainingPulse2"
                txtfrmhelp = "B_8144_set_remaining_pulse(intChoiceAxisNo3, 0)"
            Case "Reset_RemainingPulse3"
                txtfrmhelp = "B_8144_set_remaining_pulse(intChoiceAxisNo4, 0)"
            ' The remaining-pulse readouts use the same 0-based to 1-based axis offset as the
            ' reset buttons above.
            Case "RemainingPulse0"
                txtfrmhelp = "B_8144_get_remaining_pulse(intChoiceAxisNo1, RemainingPusle)"
            Case "RemainingPulse1"
                txtfrmhelp = "B_8144_get_remaining_pulse(intChoiceAxisNo2, RemainingPusle)"
            Case "RemainingPulse2"
                txtfrmhelp = "B_8144_get_remaining_pulse(intChoiceAxisNo3, RemainingPusle)"
            Case "RemainingPulse3"
                txtfrmhelp = "B_8144_get_remaining_pulse(intChoiceAxisNo4, RemainingPusle)"
        End Select
        ' A name with no matching case leaves txtfrmhelp as it was, so the text box shows whatever
        ' text that variable held before the call.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    Private Sub fouraxisoperate44_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The repeat loops are ended first, so none takes a stopped axis as done and starts a leg.
        in_move(0) = 0
        in_move(1) = 0
        in_move(2) = 0
        in_move(3) = 0
        ' The emergency stops come after the in_move writes: a worker that then sees the axis done
        ' finds in_move at 0, so its compare-exchange to 1 fails and it leaves its loop without
        ' starting a leg.
        B_8144_emg_stop(intChoiceAxisNo1) '----Stop
        B_8144_emg_stop(intChoiceAxisNo2) '----Stop
        B_8144_emg_stop(intChoiceAxisNo3) '----Stop
        B_8144_emg_stop(intChoiceAxisNo4) '----Stop
        ' The worker threads are aborted only after the axes are stopped, so an abort landing
        ' mid-loop cannot leave a leg the worker had just started still running.
        Thread_0.Abort()
        Thread_1.Abort()
        Thread_2.Abort()
        Thread_3.Abort()
        ' Clears the open flag and the initializing flag on the default instance, so later code
        ' sees this form as no longer open.
        bolfouraxisoperate44a = False
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Runs forever on its own thread, polling every 50 ms plus the time taken by each pass. A pass
    ''' does work only when bolInRWData is False, Thread0_go is 1 and slot 0's selected index is 0.
    ''' It then stays in a reciprocate loop until in_move(0) drops to 0. Each leg reads distance,
    ''' speeds, acceleration time, delay and profile afresh through intChoiceAxisNoa(0), so edits
    ''' made during a run take effect at the next leg.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        Dim plusDirection As Integer
        Dim repeat_i As Integer
        Dim motionDone As Integer
        Do
            Application.DoEvents()
            ' bolInRWData is tested only here, between passes; once the reciprocate loop is
            ' running it is not checked again until that loop ends.
            If bolInRWData = False Then
                ' The direction choice is copied once per pass, so a change to Thread0_plus during
                ' a run only applies when the loop is next entered.
                plusDirection = Thread0_plus
                ' Always slot 0; in_move, intSelectedIndexa and intChoiceAxisNoa are all indexed
                ' by this slot, while the parameter arrays are indexed by the card axis it maps
                ' to.
                repeat_i = 0
                If Thread0_go = 1 Then
                    ' A value of 1 starts with nextLeg0 = 2, so the first leg is +distance. Any other
                    ' value takes the Else branch, where the first leg is -distance.
                    If plusDirection = 1 Then
                        ' Only selected index 0 runs the reciprocate loop; any other index makes
                        ' the pass do nothing but sleep.
                        If intSelectedIndexa(repeat_i) = 0 Then
                            '-----reciprocate move---
                            nextLeg0 = 2
                            ' The loop ends only when in_move(0) is 0 or below, or when a
                            ' compare-exchange below finds it changed. After that the outer loop
                            ' keeps polling, and the loop runs again only if in_move(0) is raised
                            ' above 0.
                            Do While (in_move(repeat_i) > 0)
                                Application.DoEvents()
                                ' A new leg is considered only when the card reports motionDone
                                ' as 0. The return value is never checked.
                                Call B_8144_motion_done(intChoiceAxisNoa(repeat_i), motionDone)
                                If (motionDone = 0 And nextLeg0 = 2) Then
                                    ' With a positive delay the thread sleeps that many
                                    ' milliseconds before the next leg, for example 500 ms for a
                                    ' stored 500. A negative delay matches neither branch, so
                                    ' in_move stays 1 and no further leg starts while the loop
                                    ' keeps polling.
                                    If (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) > 0) Then
                                        If (Single_axis_move_delay(intChoiceAxisNoa(repeat_i))) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(repeat_i))))
                                            ' in_move is read again after the sleep because
                                            ' another thread may have written 0 meanwhile. Any
                                            ' nonzero value is moved to 3, but only if it is
                                            ' unchanged at the moment of the exchange.
                                            Dim curMove As Integer = in_move(repeat_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, curMove)
                                        End If
                                    ElseIf (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        ' With no delay, only state 1 is moved to 3. If in_move is
                                        ' already 3 from an earlier poll, this exchange leaves it
                                        ' as it is.
                                        System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, 1)
                                    End If
                                    ' State 3 with profile 0 or 1 starts a leg. Any other profile
                                    ' value matches neither branch, so in_move stays 3 and nothing
                                    ' moves until another thread writes 0.
                                    If (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        nextLeg0 = 1
                                        ' Taking state 3 back to 1 is the claim on this leg. If
                                        ' the exchange returns anything but 3, another thread has
                                        ' changed in_move, most likely to 0 on close, and the loop
                                        ' exits without starting a move.
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' nextLeg0 is flipped and in_move is set back to 1 before the
                                        ' call, so the next done poll starts the opposite leg.
                                        ' Arguments are distance, start speed, top speed and
                                        ' acceleration time, read for the mapped card axis.
                                        B_8144_start_tr_move(intChoiceAxisNoa(repeat_i), Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        ' move_direction records the sign of the leg just started.
                                        ' With distance 1000 this forward leg moves +1000 and
                                        ' stores 1. A zero or negative distance stores -1.
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        End If
                                    ElseIf (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 1) Then
                                        nextLeg0 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' Same leg as the branch above, but started through
                                        ' B_8144_start_sr_move for profile 1.
                                        B_8144_start_sr_move(intChoiceAxisNoa(repeat_i), Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg0 = 1) Then
                                    ' The return leg waits out the same delay rules as the forward
                                    ' leg, so a pause falls after every leg, not only after each
                                    ' full cycle.
                                    If (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(repeat_i))))
                                            Dim curMove As Integer = in_move(repeat_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, curMove)
                                        End If
                                    ElseIf (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, 1)
                                    End If
                                    If (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        nextLeg0 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' The distance is negated, so with 1000 this leg moves
                                        ' -1000 and ends where the forward leg began.
                                        B_8144_start_tr_move(intChoiceAxisNoa(repeat_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        ' The stored sign is the reverse of the forward leg's: -1
                                        ' for a positive distance and 1 for zero or negative.
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        End If
                                    ElseIf (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 1) Then
                                        nextLeg0 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' S-curve version of the return leg; argument order and
                                        ' the negated distance match the T-curve call above.
                                        B_8144_start_sr_move(intChoiceAxisNoa(repeat_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                        '-----reciprocate move---
                    Else
                        ' Same state machine as above, but it starts with nextLeg0 = 1, so the first leg
                        ' is -distance and the second returns to the start point.
                        If intSelectedIndexa(repeat_i) = 0 Then
                            '-----reciprocate move---
                            nextLeg0 = 1
                            Do While (in_move(repeat_i) > 0)
                                Application.DoEvents()
                                Call B_8144_motion_done(intChoiceAxisNoa(repeat_i), motionDone)
                                ' Every branch of this loop matches the loop above. A run that
                                ' starts with the return leg still alternates, because each start
                                ' flips nextLeg0.
                                If (motionDone = 0 And nextLeg0 = 2) Then
                                    If (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) > 0) Then
                                        If (Single_axis_move_delay(intChoiceAxisNoa(repeat_i))) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(repeat_i))))
                                            Dim curMove As Integer = in_move(repeat_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, curMove)
                                        End If
                                    ElseIf (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, 1)
                                    End If
                                    If (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        nextLeg0 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' Starting with nextLeg0 = 1 means this +distance leg is
                                        ' the second leg of each cycle, bringing the axis back
                                        ' after the first -distance leg.
                                        B_8144_start_tr_move(intChoiceAxisNoa(repeat_i), Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        End If
                                    ElseIf (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 1) Then
                                        nextLeg0 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        B_8144_start_sr_move(intChoiceAxisNoa(repeat_i), Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg0 = 1) Then
                                    If (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(repeat_i))))
                                            Dim curMove As Integer = in_move(repeat_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, curMove)
                                        End If
                                    ElseIf (in_move(repeat_i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 3, 1)
                                    End If
                                    If (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 0) Then
                                        nextLeg0 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        ' In this loop the -distance leg runs first. With distance
                                        ' 1000 the axis goes to -1000 relative to where it
                                        ' started, then back with the +distance leg.
                                        B_8144_start_tr_move(intChoiceAxisNoa(repeat_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        End If
                                    ElseIf (in_move(repeat_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(repeat_i)) = 1) Then
                                        nextLeg0 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(repeat_i), 1, 3) <> 3 Then Exit Do
                                        B_8144_start_sr_move(intChoiceAxisNoa(repeat_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_min(intChoiceAxisNoa(repeat_i)), Single_axis_move_speed_max(intChoiceAxisNoa(repeat_i)), Single_axis_move_time_acc(intChoiceAxisNoa(repeat_i)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(repeat_i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(repeat_i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(repeat_i)) = 1
                                        End If
                                    End If
                                End If
                            Loop
                            '-----reciprocate move---
                        End If
                    End If
                End If
            End If
            ' Runs after every pass, including skipped ones, so an idle worker wakes about every
            ' 50 ms. A loop that has just ended also waits here before the flags are read again.
            System.Threading.Thread.Sleep(50)
        Loop
    End Sub

End Class
