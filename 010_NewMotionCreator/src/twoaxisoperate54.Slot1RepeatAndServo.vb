' Runs a repeat-motion loop for axis slot 1 and handles the buttons and radio buttons of a
' two-axis motion form. Thread_repeat_mode_1 loops forever. While in_move(1) stays above zero, it
' starts a new B_8154 move each time the previous one reports done, alternating between two
' targets. It works with other code only through shared state. bolInRWData and Thread1_go gate it,
' Thread1_plus picks the first leg, and intSelectedIndexa picks absolute or relative legs. in_move
' is a handshake: 1 while a leg runs, 3 when the next leg may start, and zero or below ends the
' loop. The click handlers zero an axis's counters, set its servo logic or store a repeat-mode
' flag, and the right-click handlers pass control names to frmhelp_txt.
Partial Friend Class twoaxisoperate54
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Leg selector for the repeat loop, either 2 or 1. Each entry into an inner loop assigns it
    ''' again, so a value left by an Exit While never carries into the next run.
    ''' </summary>
    Dim nextLeg1 As Integer
    ''' <summary>
    ''' Last result of B_8154_motion_done for the repeat axis. It is overwritten on every poll, so
    ''' it keeps no state between polls; only the value 0 lets a leg start.
    ''' </summary>
    Dim motionDone1 As Integer

    ''' <summary>
    ''' Its Do loop never ends, so the routine occupies whichever thread runs it. Each outer pass
    ''' checks the gates, then enters one of four inner While loops: first leg plus or minus,
    ''' crossed with absolute or relative mode. An inner loop runs for as long as in_move(1) stays
    ''' above zero.
    ''' </summary>
    Sub Thread_repeat_mode_1()
        ' plusDirection is copied from Thread1_plus only at the top of an outer pass. A change to
        ' Thread1_plus while an inner loop runs has no effect until that loop ends.
        Dim plusDirection, axisIndex As Integer
        ' targetPos and currentPos are filled by the card's get calls only in the absolute
        ' branches, where they decide move_direction.
        Dim currentPos, targetPos As Double

        ' There is no Exit Do. The loop stops only when its thread stops.
        Do
            Application.DoEvents()
            ' While bolInRWData is True, no gate is read and each pass only sleeps 100 ms.
            If bolInRWData = False Then
                plusDirection = Thread1_plus
                ' axisIndex indexes in_move, intSelectedIndexa and intChoiceAxisNoa. The per-axis
                ' setting arrays (Single_axis_move_*, move_direction) are indexed by the card axis
                ' number intChoiceAxisNoa(1) instead.
                axisIndex = 1
                ' Only Thread1_go = 1 enters a repeat loop. Any other value falls through to the
                ' 100 ms sleep, and the gate is read again on the next pass.
                If Thread1_go = 1 Then

                    ' Thread1_plus picks the first leg. With 1, nextLeg1 starts at 2, so the first leg
                    ' goes to abs1, or +rel in relative mode. Any other value starts nextLeg1 at 1, so
                    ' the first leg goes to abs2, or -rel.
                    If plusDirection = 1 Then
                        ' intSelectedIndexa 0 runs absolute legs between abs1 and abs2, and 1 runs
                        ' relative legs of +rel and -rel. Any other value starts no loop, and the
                        ' pass just sleeps.
                        If intSelectedIndexa(axisIndex) = 0 Then
                            ' nextLeg1 names the leg to start next. With 2 the next leg goes to abs1
                            ' and nextLeg1 becomes 1; with 1 it goes to abs2 and nextLeg1 becomes 2.
                            ' Each completed motion therefore flips between the two targets.
                            nextLeg1 = 2 'using for feedback pcl4154 move status (0:move end) (1:move now)
                            ' Other code can end this loop by setting in_move(1) to 0 or below;
                            ' the test sees it on the next pass. Nothing in this loop sleeps
                            ' except the dwell, so polling runs as fast as DoEvents returns.
                            While in_move(axisIndex) > 0
                                Application.DoEvents()
                                ' A new leg starts only when this returns 0. Any other value
                                ' leaves nextLeg1 and in_move unchanged, and the loop polls again.
                                motionDone1 = B_8154_motion_done(intChoiceAxisNoa(axisIndex))
                                ' Branch that starts an abs1 leg. A running leg (in_move 1) is
                                ' first moved to 3: after the dwell when Single_axis_move_delay is
                                ' positive, or at once when it is 0. A negative delay matches
                                ' neither test, so in_move stays 1 and no leg starts. If in_move
                                ' is already 3, the dwell is skipped and the leg starts.
                                If (motionDone1 = 0) And (nextLeg1 = 2) Then
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            ' Thread.Sleep takes milliseconds, so the delay is a
                                            ' dwell at the finished position. For example, 500
                                            ' holds the axis for half a second before the next
                                            ' leg. DoEvents is not called during the dwell.
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            ' in_move is read again after the dwell because other
                                            ' code may have changed it while this thread slept. A
                                            ' 0 written during the dwell is left as it is, so a
                                            ' stop asked for then is kept.
                                            Dim curMove As Integer = in_move(axisIndex)
                                            ' CompareExchange writes 3 only if in_move still
                                            ' equals the value just read, so a change made between
                                            ' the read and the write is not overwritten.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        ' With no dwell, a running leg goes straight to 3.
                                        ' CompareExchange leaves any value other than 1 untouched,
                                        ' so a 0 set elsewhere survives.
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    ' Profile 0 starts a T-curve absolute move, and profile 1
                                    ' starts an S-curve move that also takes the vsacc and vsdec
                                    ' values. Any other profile matches neither branch, so in_move
                                    ' stays 3, nothing starts, and the loop keeps polling.
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then 'move_profile: 0 for T curve start_ta move: 1 for S curve start_sa move
                                        ' nextLeg1 is flipped before the claim, so the next
                                        ' completed motion takes the other target's branch.
                                        nextLeg1 = 1
                                        ' Claims the start by moving in_move from 3 back to 1,
                                        ' which marks the leg as running. If another writer
                                        ' changed in_move first, for instance to 0 to stop, the
                                        ' claim fails, no move is sent and the loop is left.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Absolute T-curve move to abs1. Start speed, maximum
                                        ' speed, acceleration time and deceleration time all come
                                        ' from the settings of the same card axis.
                                        B_8154_start_ta_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs1(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        ' The target and the position are read from the card after
                                        ' the start, so the direction follows the card's target
                                        ' rather than the stored setting.
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        ' Direction is the sign of target minus current. For
                                        ' example, target 1000 with current 200 gives 1, and
                                        ' target 0 from 1000 gives -1. Equal positions also give
                                        ' -1.
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        ' S-curve version of the leg above. The same flip, claim
                                        ' and direction steps apply.
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Same target, speeds and times as the T-curve call, plus
                                        ' the S-curve vsacc and vsdec values.
                                        B_8154_start_sa_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs1(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone1 = 0) And (nextLeg1 = 1) Then
                                    ' Branch that starts an abs2 leg. The dwell and the hand-over
                                    ' to 3 work the same way as in the abs1 branch.
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        ' Flipping back to 2 makes the leg after this one return
                                        ' to abs1.
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Same call as the abs1 leg, but with
                                        ' Single_axis_move_position_abs2 as the target.
                                        B_8154_start_ta_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs2(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' S-curve move to abs2. The direction is again taken from
                                        ' the card's target against its position.
                                        B_8154_start_sa_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs2(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                End If
                            End While
                        ElseIf intSelectedIndexa(axisIndex) = 1 Then
                            ' Relative mode. Legs alternate +rel and -rel from wherever the axis
                            ' stopped, so the axis travels between its starting point and that
                            ' point plus rel.
                            nextLeg1 = 2
                            While in_move(axisIndex) > 0
                                Application.DoEvents()
                                motionDone1 = B_8154_motion_done(intChoiceAxisNoa(axisIndex))
                                ' Starts the +rel leg. The dwell, the hand-over and the claim are
                                ' the same as in absolute mode.
                                If (motionDone1 = 0) And (nextLeg1 = 2) Then
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' T-curve relative move by Single_axis_move_position_rel
                                        ' from the current position.
                                        B_8154_start_tr_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        ' No position is read back here; the direction is the sign
                                        ' of rel itself. For example, rel 500 gives 1, and rel
                                        ' -500 or rel 0 gives -1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' S-curve relative move, with the same direction rule as
                                        ' the T-curve leg.
                                        B_8154_start_sr_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone1 = 0) And (nextLeg1 = 1) Then
                                    ' Starts the -rel leg, which moves the axis back by the
                                    ' distance of the previous +rel leg.
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Negating rel sends the axis back the same distance. For
                                        ' example, rel 500 becomes a move of -500.
                                        B_8154_start_tr_move(intChoiceAxisNoa(axisIndex), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        ' The direction is the inverse of the +rel leg's: rel 500
                                        ' gives -1 here, and rel -500 or rel 0 gives 1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' S-curve return leg, also by -rel, with the same inverted
                                        ' direction rule.
                                        B_8154_start_sr_move(intChoiceAxisNoa(axisIndex), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        End If
                                    End If
                                End If
                            End While
                        End If
                    Else
                        ' Same as the branch above, except nextLeg1 starts at 1. The first leg
                        ' therefore goes to abs2, or -rel in relative mode.
                        If intSelectedIndexa(axisIndex) = 0 Then
                            ' Starting at 1 sends the first completed motion into the abs2 branch
                            ' below. After that, legs alternate exactly as in the plus-first loop.
                            nextLeg1 = 1 'using for feedback pcl4154 move status (0:move end) (1:move now)
                            While in_move(axisIndex) > 0
                                Application.DoEvents()
                                ' Polled with no pause. The branch taken depends on nextLeg1, not
                                ' on which of the four loops is running.
                                motionDone1 = B_8154_motion_done(intChoiceAxisNoa(axisIndex))
                                ' In this loop the abs1 branch runs only after the first abs2 leg
                                ' has flipped nextLeg1 to 2.
                                If (motionDone1 = 0) And (nextLeg1 = 2) Then
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then 'move_profile: 0 for T curve start_ta move: 1 for S curve start_sa move
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Absolute T-curve move to abs1, the second leg of a
                                        ' minus-first run.
                                        B_8154_start_ta_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs1(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sa_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs1(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone1 = 0) And (nextLeg1 = 1) Then
                                    ' Runs first in a minus-first absolute run. After the dwell or
                                    ' hand-over, it starts the abs2 leg and sets nextLeg1 to 2.
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' Move to abs2. The direction is read back from the card
                                        ' as in every absolute leg.
                                        B_8154_start_ta_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs2(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sa_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_abs2(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(axisIndex), targetPos)
                                        B_8154_get_position(intChoiceAxisNoa(axisIndex), currentPos)
                                        If targetPos > currentPos Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                End If
                            End While
                        ElseIf intSelectedIndexa(axisIndex) = 1 Then
                            ' Relative mode with a minus first leg. The first completed motion
                            ' moves by -rel, then legs alternate +rel and -rel.
                            nextLeg1 = 1
                            While in_move(axisIndex) > 0
                                Application.DoEvents()
                                motionDone1 = B_8154_motion_done(intChoiceAxisNoa(axisIndex))
                                ' The +rel branch runs only after the first -rel leg has set
                                ' nextLeg1 to 2.
                                If (motionDone1 = 0) And (nextLeg1 = 2) Then
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' +rel T-curve leg. The direction comes from the sign of
                                        ' rel: 1 when rel is positive, otherwise -1.
                                        B_8154_start_tr_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sr_move(intChoiceAxisNoa(axisIndex), Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone1 = 0) And (nextLeg1 = 1) Then
                                    ' First branch reached in a minus-first relative run. It
                                    ' starts the -rel leg once the card reports the motion done.
                                    If (in_move(axisIndex) = 1 And (Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) > 0)) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axisIndex)))
                                            Dim curMove As Integer = in_move(axisIndex)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, curMove)
                                        End If
                                    ElseIf (in_move(axisIndex) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 3, 1)
                                    End If
                                    If (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 0) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' -rel leg. As in the plus-first loop, the direction is
                                        ' the inverse of the sign of rel.
                                        B_8154_start_tr_move(intChoiceAxisNoa(axisIndex), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        End If
                                    ElseIf (in_move(axisIndex) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axisIndex)) = 1) Then
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axisIndex), 1, 3) <> 3 Then Exit While
                                        ' S-curve -rel leg, with the same inverted direction rule.
                                        B_8154_start_sr_move(intChoiceAxisNoa(axisIndex), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_min(intChoiceAxisNoa(axisIndex)), Single_axis_move_speed_max(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_acc(intChoiceAxisNoa(axisIndex)), Single_axis_move_time_dec(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsacc(intChoiceAxisNoa(axisIndex)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axisIndex)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axisIndex)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axisIndex)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axisIndex)) = 1
                                        End If
                                    End If
                                End If
                            End While
                        End If

                    End If

                End If
            End If
            ' Reached only when no inner loop is running. It paces the gate checks at about ten
            ' per second.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub


    ''' <summary>
    ''' Zeros the position, command, error counter and target of the intChoiceAxisNo1 axis. It does
    ''' not touch in_move or Thread1_go, so it does not stop a repeat loop.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        B_8154_set_position(intChoiceAxisNo1, 0)
        B_8154_set_command(intChoiceAxisNo1, 0)
        B_8154_reset_error_counter(intChoiceAxisNo1)
        ' The target is reset as well, so a later get_target_pos does not report the old target
        ' against the new zero position.
        B_8154_reset_target_pos(intChoiceAxisNo1, 0)
    End Sub

    ''' <summary>
    ''' Same reset for the intChoiceAxisNo2 axis, with no effect on any repeat loop's handshake.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        B_8154_set_position(intChoiceAxisNo2, 0)
        B_8154_set_command(intChoiceAxisNo2, 0)
        B_8154_reset_error_counter(intChoiceAxisNo2)
        B_8154_reset_target_pos(intChoiceAxisNo2, 0)
    End Sub

    ''' <summary>
    ''' The A_0/A_1 radio pair picks the servo-on logic level for the intChoiceAxisNo1 axis. The
    ''' chosen value is stored in SVON_logic and written to the card at once.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' eventSender is an Object, so Checked is late-bound. Both buttons of a pair raise
        ' CheckedChanged, but only the newly checked one passes this test, so each switch writes
        ' to the card once.
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo1) = 0
            B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If
    End Sub

    ''' <summary>
    ''' Stores level 1 instead of 0 for the same axis and sends it to the card.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo1) = 1
            B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If
    End Sub

    ''' <summary>
    ''' The B pair does the same for the intChoiceAxisNo2 axis, storing 0 here.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo2) = 0
            B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If
    End Sub

    ''' <summary>
    ''' Stores level 1 for the intChoiceAxisNo2 axis.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo2) = 1
            B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If
    End Sub

    ''' <summary>
    ''' Stores repeat mode 0 for the intChoiceAxisNo1 axis. Thread_repeat_mode_1 does not read this
    ''' flag; it is gated by Thread1_go.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Stores 1 for the same axis. As with the OFF button, only the newly checked button writes.
    ''' </summary>
    Private Sub Repeat_Mode_ON_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1
        End If
    End Sub

    ''' <summary>
    ''' A right-click passes this control's name, as a literal string, to frmhelp_txt. Renaming the
    ''' control means changing the string too. Other mouse buttons do nothing.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_A_0")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click help pattern, keyed by this control's own name.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_A_1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the B_0 button, keyed by its name.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_B_0")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the B_1 button, keyed by its name.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_B_1")
        End If
    End Sub

    ''' <summary>
    ''' Help key for the first command-position display, passed only on a right click.
    ''' </summary>
    Private Sub Command_Position_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Command_Position_1")
        End If
    End Sub

    ''' <summary>
    ''' Help key for the second command-position display.
    ''' </summary>
    Private Sub Command_Position_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Command_Position_2")
        End If
    End Sub

    ''' <summary>
    ''' Help key for the first velocity display, passed only on a right click.
    ''' </summary>
    Private Sub Show_Vel_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel_1")
        End If
    End Sub

    ''' <summary>
    ''' Help key for the second velocity display.
    ''' </summary>
    Private Sub Show_Vel_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel_2")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the first stop button. A left click is not handled here, so pressing
    ''' the button still reaches its own click handler.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("cmd_STOP_1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the second stop button, keyed by its name.
    ''' </summary>
    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("cmd_STOP_2")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for Button1. Its click handler above runs separately on a left click.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Button1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for Button2, keyed by its name.
    ''' </summary>
    Private Sub Button2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Button2")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the repeat-mode OFF button. The key is the control name without the
    ''' handler's suffix.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the repeat-mode ON button, keyed by its name.
    ''' </summary>
    Private Sub Repeat_Mode_ON_1_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_1")
        End If
    End Sub

    Private Sub Show_Vel_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Show_Vel_2.TextChanged

    End Sub
End Class
