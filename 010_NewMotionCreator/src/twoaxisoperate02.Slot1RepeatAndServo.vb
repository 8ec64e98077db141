Partial Friend Class twoaxisoperate02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Endless polling loop that never returns. It drives only slot 1, alternating between two
    ''' targets with a delay after each move. DoEvents keeps form messages flowing while it spins.
    ''' </summary>
    Public Sub Thread_repeat_mode_1()
        ' Slot index into in_move, intSelectedIndexa and intChoiceAxisNoa. Per-axis settings such
        ' as speeds, positions, delay and profile are looked up by the axis number taken from
        ' intChoiceAxisNoa, never by this slot index directly.
        Dim Index As Integer
        ' Copy of Thread1_plus for the current outer pass. A value of 1 selects the block that
        ' begins with abs1 or +rel. Any other value, including 0 or 2, selects the reversed block.
        Dim plusDirection As Integer
        ' Names the leg last commanded: 1 means abs1 or +rel, so the next move goes to abs2 or by
        ' -rel; 2 means the reverse. It is reset on entry to each mode block.
        Static nextLeg As Integer
        ' Filled by B_8102_get_position right after an absolute start call. Only absolute legs
        ' touch it. Relative legs never read positions.
        Dim current_pos As Double
        ' Receives the controller's target after an absolute start. It is used only in the
        ' comparison with current_pos that sets move_direction, never to decide when a leg ends.
        Dim target_pos As Double
        ' Holds the latest B_8102_motion_done result. It is overwritten at the top of every inner
        ' pass before it is tested, so a value from an earlier pass never decides a branch.
        Static motionDone As Integer

        ' Each outer pass ends with a 50 ms sleep at sleep01. Only that sleep and the delay sleeps
        ' bound the polling rate.
        Do While True
            ' Called once per outer pass before the bolInRWData test, so it still runs on passes
            ' that skip straight to the sleep.
            Application.DoEvents()
            ' Jumps straight to the sleep, so no motion call is made while data is being read or
            ' written.
            If bolInRWData Then GoTo sleep01

            ' Read once per outer pass. A change to Thread1_plus while the inner loop runs has no
            ' effect until in_move drops to 0.
            plusDirection = Thread1_plus

            ' This loop serves slot 1 only. Slot 1's axis comes from intChoiceAxisNoa(1).
            Index = 1

            ' Thread1_go gates the whole cycle and is tested only here, once per outer pass. Any
            ' value other than 1 skips both blocks and goes on to the 50 ms sleep.
            If Thread1_go = 1 Then
                ' plusDirection chooses between two mirrored blocks: 1 takes the first, every
                ' other value takes the second. The blocks use the same states, calls and settings
                ' and differ only in the value nextLeg starts with.
                If plusDirection = 1 Then
                    '++++++++++++++++++++++++++SEL=1+++++SEL=1++++++++++++++++++++++++++++++++++++


                    If intSelectedIndexa(Index) = 0 Then
                        '++++++++++++++++++++++++++++++Absolute Move Mode ++++++++++++++++++++++++++++++++++
                        nextLeg = 2
                        ' Runs until in_move(1) is set to 0 elsewhere. Neither Thread1_go nor
                        ' bolInRWData is checked inside, so clearing them does not end a running
                        ' cycle.
                        While in_move(Index) > 0
                            ' Each inner pass is this call plus one motion_done poll. Apart from
                            ' the delay sleep there is no pause, so the controller is queried back
                            ' to back while a move runs.
                            Application.DoEvents()
                            ' Only a return of 0 counts as done and lets the cycle advance. Any
                            ' other value polls again on the next pass.
                            motionDone = B_8102_motion_done(intChoiceAxisNoa(Index))
                            ' The block starts with nextLeg = 2, so the first completed poll commands
                            ' abs1.
                            If motionDone = 0 And nextLeg = 2 Then
                                '++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    ' The sleep blocks this loop, including DoEvents, for the
                                    ' whole delay. The Double is rounded to whole milliseconds,
                                    ' e.g. 12.6 becomes 13.
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        ' The pause is over, so the next move may be started below
                                        ' in the same pass.
                                        Dim curMove As Integer = in_move(Index)
                                        ' Reading in_move first and swapping only from that value
                                        ' means the state becomes 3 only if nothing changed it
                                        ' between the read and the swap. If in_move was set to 0
                                        ' during the sleep, curMove is 0 and the state stays 0, so
                                        ' the While test ends the cycle on the next check.
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    ' With no delay, the next move is started in the same pass
                                    ' that saw motion done.
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If


                                ' The state is moved back to 1 before the start call, so the new
                                ' move is awaited before another is issued.
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    ' nextLeg is flipped before the swap. If the swap fails and
                                    ' the loop exits, the flag already names abs1, but each entry
                                    ' to this block resets it, so the stale value is never used.
                                    nextLeg = 1
                                    ' CompareExchange returns the value it found. Anything but 3
                                    ' means in_move changed after the test above, so the loop ends
                                    ' without a start call. If in_move is still above 0 and
                                    ' Thread1_go is still 1, the next outer pass re-enters this
                                    ' block with nextLeg reset, and the cycle resumes from its
                                    ' first leg.
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 0 passes the four speed and time settings only. The
                                    ' start call's return value is not checked, and in_move is
                                    ' already 1 whether or not the move was accepted.
                                    Call B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    ' Direction comes from the target and the position read just
                                    ' after starting. Example: abs1 = 100 with the axis at 250
                                    ' gives -1.
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    ' These readings feed only move_direction. Whether a leg has
                                    ' ended is decided by motion_done alone.
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    ' Equal target and position give -1, because only a strictly
                                    ' greater target gives 1.
                                    If target_pos > current_pos Then
                                        ' move_direction is indexed by axis number, so the slot 1
                                        ' cycle writes the entry of whichever axis
                                        ' intChoiceAxisNoa(1) names.
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    ' Profile 1 follows the same path with the other start call. A
                                    ' profile other than 0 or 1 matches neither branch: in_move
                                    ' stays at 3, no move is issued, and each later poll finds the
                                    ' same state, so the cycle waits until in_move or the profile
                                    ' changes.
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' The two extra arguments come from Single_axis_move_s_vsacc
                                    ' and Single_axis_move_s_vsdec of the same axis. The other six
                                    ' match the profile 0 call.
                                    Call B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    ' The same target and position test as the profile 0 branch
                                    ' sets move_direction.
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And nextLeg = 1 Then
                                '+++++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        ' Pause after abs1 is reached and before abs2 is
                                        ' commanded. The branch with nextLeg = 2 uses the same
                                        ' Single_axis_move_delay entry, so both ends of the stroke
                                        ' wait equally long.
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    ' With the branch above, only a delay of 0 or more moves
                                    ' in_move from 1 to 3. A negative delay matches neither
                                    ' condition, so in_move stays 1, no next leg is started, and
                                    ' the loop keeps polling.
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If
                                ' nextLeg = 1 means abs1 was last commanded, so this leg goes to abs2
                                ' and sets nextLeg back to 2.
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 2
                                    ' Same exit rule as the abs1 leg. A failed swap leaves the
                                    ' abs2 move unissued.
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Same call as the abs1 leg with abs2 in place of abs1. Speed,
                                    ' time and profile settings are shared by both legs.
                                    Call B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    ' Example: abs1 = 0 and abs2 = 1000 with the axis at 0 after
                                    ' the first leg. Target 1000 > position 0 gives 1 here, and
                                    ' the following abs1 leg gives -1.
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    Call B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            End If

                        End While

                    ElseIf intSelectedIndexa(Index) = 1 Then
                        '+++++++++++++++++++++++++++++ Relative Move Mode +++++++++++++++++++++++++++++++++++
                        nextLeg = 2
                        ' Same in_move states and swap rules as the absolute block. Only the start
                        ' calls and the way move_direction is found differ.
                        While in_move(Index) > 0
                            Application.DoEvents()
                            ' A leg ends when this poll returns 0. No position is compared with
                            ' rel, and abs1 and abs2 play no part in this mode.
                            motionDone = B_8102_motion_done(intChoiceAxisNoa(Index))
                            If motionDone = 0 And nextLeg = 2 Then
                                '++++++++++++++++++++++++++++++ Motion Done +++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 1
                                    ' A failed swap exits here too, and the next outer pass
                                    ' restarts this block with nextLeg = 2.
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Relative legs take their direction from the sign of rel, not
                                    ' from reading positions. A rel of 0 gives -1.
                                    Call B_8102_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    ' Direction follows the sign of rel. For example, rel = 250
                                    ' gives 1 and rel = -250 gives -1.
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 counterpart of the call above, with rel as the
                                    ' distance and the same two extra settings as the absolute
                                    ' profile 1 call.
                                    Call B_8102_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And nextLeg = 1 Then
                                '+++++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If


                                ' Return leg of the relative cycle. It moves by the negated
                                ' distance and flips the direction.
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    ' After each pair of legs the commanded offsets sum to zero,
                                    ' e.g. +500 then -500, so the cycle swings between the point
                                    ' where it started and that point plus rel.
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Example: rel = 500 moves +500 with direction 1, then -500
                                    ' here with direction -1. With rel = -500 the signs swap.
                                    Call B_8102_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)) * -1.0#, Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    ' A rel of 0 gives 1 on this leg and -1 on the outbound leg.
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 return leg, with the same negated distance as the
                                    ' profile 0 branch.
                                    Call B_8102_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)) * -1.0#, Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    End If
                                End If
                            End If

                        End While
                    End If
                    '///////////////////////////////SEL=1////////////////////////////////////////////////////
                Else
                    '++++++++++++++++++++++++++SEL=2+++++SEL=2+++++++++++++++++++++++++++++++++++


                    If intSelectedIndexa(Index) = 0 Then
                        '++++++++++++++++++++++++++++++Absolute Move Mode ++++++++++++++++++++++++++++++++++
                        nextLeg = 1
                        ' Here nextLeg starts at 1, so the first completed poll commands abs2 rather
                        ' than abs1. Otherwise this block matches the first absolute block.
                        While in_move(Index) > 0
                            ' As in the other blocks, entering with in_move at 1 and the axis
                            ' already idle makes the first poll count as a completion, so the
                            ' first leg starts after one delay. Entering with in_move at 3 starts
                            ' it on the first poll that sees the axis done, with no delay.
                            Application.DoEvents()
                            motionDone = B_8102_motion_done(intChoiceAxisNoa(Index))
                            ' Because nextLeg starts at 1, this branch is first reached only after
                            ' abs2 has been commanded, so it sends the axis back to abs1.
                            If motionDone = 0 And nextLeg = 2 Then
                                '++++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        ' Same swap rule as after every delay: if in_move became 0
                                        ' during the sleep, it stays 0.
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If


                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 1
                                    ' A failed swap exits, and the next outer pass re-enters with
                                    ' nextLeg = 1, so this block restarts at abs2.
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' abs1 leg of the reversed order, with the same settings as
                                    ' the abs1 leg of the first block.
                                    Call B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 abs1 leg, which also passes the two extra
                                    ' settings.
                                    Call B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And nextLeg = 1 Then
                                '+++++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' This is the move sent on the first completion after entry,
                                    ' so with plusDirection other than 1 the axis goes to abs2
                                    ' before it goes to abs1.
                                    Call B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    ' Example: axis at 250 and abs2 = 400 gives 1. With abs2 = 100
                                    ' it gives -1.
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 abs2 leg. Its arguments match the profile 1 abs2
                                    ' call in the first block.
                                    Call B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    B_8102_get_target_pos(intChoiceAxisNoa(Index), target_pos)
                                    B_8102_get_position(intChoiceAxisNoa(Index), current_pos)
                                    If target_pos > current_pos Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            End If

                        End While

                    ElseIf intSelectedIndexa(Index) = 1 Then
                        '+++++++++++++++++++++++++++++ Relative Move Mode +++++++++++++++++++++++++++++++++++
                        nextLeg = 1
                        ' Starting with nextLeg = 1 makes the first relative move go by -rel, then
                        ' +rel, reversing the order used when Thread1_plus is 1.
                        While in_move(Index) > 0
                            ' Same inner loop as the first relative block. Only the starting leg
                            ' differs.
                            Application.DoEvents()
                            motionDone = B_8102_motion_done(intChoiceAxisNoa(Index))
                            If motionDone = 0 And nextLeg = 2 Then
                                '++++++++++++++++++++++++++++++ Motion Done +++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' In this block the +rel leg comes second, after the -rel leg
                                    ' in the nextLeg = 1 branch has completed.
                                    Call B_8102_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 +rel leg, with the same extra settings as its
                                    ' absolute counterpart.
                                    Call B_8102_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And nextLeg = 1 Then
                                '+++++++++++++++++++++++++++Motion Done++++++++++++++++++++++++++++++++++++++
                                If in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(Index)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Index)))
                                        Dim curMove As Integer = in_move(Index)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Index), 3, curMove)
                                    End If
                                ElseIf in_move(Index) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Index)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(Index), 3, 1)
                                End If
                                If in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Sent first on entry, since nextLeg starts at 1. Example: rel
                                    ' = 500 moves -500 first with direction -1, then +500 with
                                    ' direction 1.
                                    Call B_8102_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)) * -1.0#, Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    End If
                                ElseIf in_move(Index) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Index)) = 1 Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(Index), 1, 3) <> 3 Then Exit While
                                    ' Profile 1 -rel leg. The distance is negated the same way as
                                    ' in the profile 0 branch.
                                    Call B_8102_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)) * -1.0#, Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                                        move_direction(intChoiceAxisNoa(Index)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(Index)) = 1
                                    End If
                                End If
                            End If

                        End While
                    End If
                    '///////////////////////////////SEL=2////////////////////////////////////////////////////
                End If
            End If

' Target of the bolInRWData skip. Every outer pass, active or idle, reaches this sleep.
sleep01:
            ' Idle poll period. Without it the outer loop would spin at full CPU.
            System.Threading.Thread.Sleep(50)
        Loop

    End Sub

    ''' <summary>
    ''' Sets position, command, error counter and target of axis 1 to 0. It does not change in_move,
    ''' so a cycle already running keeps issuing moves.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' The axis comes from intChoiceAxisNo1, a field separate from the intChoiceAxisNoa(1) the
        ' repeat loop drives. None of the four return values is examined, so each call is made
        ' whatever the earlier ones return.
        Call B_8102_set_position(intChoiceAxisNo1, 0)
        Call B_8102_set_command(intChoiceAxisNo1, 0)
        Call B_8102_reset_error_counter(intChoiceAxisNo1)
        ' Last of the four resets. No stop call comes before them in this handler.
        Call B_8102_reset_target_pos(intChoiceAxisNo1, 0)

    End Sub

    ''' <summary>
    ''' Same four resets as Button1, applied to axis 2.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ' Same order and same unchecked return values as Button1_Click, on intChoiceAxisNo2.
        Call B_8102_set_position(intChoiceAxisNo2, 0)
        Call B_8102_set_command(intChoiceAxisNo2, 0)
        Call B_8102_reset_error_counter(intChoiceAxisNo2)
        Call B_8102_reset_target_pos(intChoiceAxisNo2, 0)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button that becomes checked and the one that clears. The
    ''' Checked test acts only on the newly selected one.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        ' The handler does anything only while DefInstance.IsInitializing is True. Otherwise it
        ' returns at once.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' eventSender is typed Object, so Checked is looked up at run time on whatever control
        ' raised the event.
        If eventSender.Checked Then

            ' The state is stored before it is sent, so SVON_logic holds the requested value
            ' whatever the call returns.
            SVON_logic(intChoiceAxisNo1) = 0
            ' SVON_logic is indexed by axis number, so if intChoiceAxisNo1 and intChoiceAxisNo2
            ' name the same axis, the A and B groups write the same entry. The return value of
            ' B_8102_set_servo is not checked.
            Call B_8102_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))

        End If
    End Sub

    ''' <summary>
    ''' Servo on for axis 1, written as 1.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        ' Same IsInitializing gate as the A_0 handler.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' When this button is checked, A_0 clears and raises its own CheckedChanged. A_0's Checked
        ' test then fails, so only this handler writes.
        If eventSender.Checked Then

            ' 1 is written here and 0 by A_0. The stored value is what is passed to
            ' B_8102_set_servo.
            SVON_logic(intChoiceAxisNo1) = 1
            Call B_8102_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))

        End If
    End Sub

    ''' <summary>
    ''' Servo on for axis 2. The B buttons act on intChoiceAxisNo2.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        ' Same IsInitializing gate as the A handlers.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ' The entry for axis 2 is written before the call, as in the A handlers.
            SVON_logic(intChoiceAxisNo2) = 1
            ' The return value is not checked, so SVON_logic keeps 1 even if the call fails.
            Call B_8102_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))

        End If
    End Sub

    ''' <summary>
    ''' Servo off for axis 2, written as 0.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        ' Same IsInitializing gate as the other servo handlers.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ' The value 0 pairs with the 1 written by B_1 for the same axis.
            SVON_logic(intChoiceAxisNo2) = 0
            ' Sends the stored 0 to axis 2, with the same unchecked return value.
            Call B_8102_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))

        End If
    End Sub

    ''' <summary>
    ''' Right-click only. The help lookup key is the control's name as a literal string, so renaming
    ''' the control requires changing this string too.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        ' Help is shown only under the same IsInitializing gate as the servo handlers.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Left and middle clicks pass through with no action here.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' frmhelp_txt receives the literal control name. Each handler below passes its own
            ' control's name the same way.
            Call frmhelp_txt("grp_SVON_logic_A_0")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help for the servo-on button of axis 1.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Literal key matching this control's name.
            Call frmhelp_txt("grp_SVON_logic_A_1")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help for the servo-off button of axis 2.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Literal key matching this control's name.
            Call frmhelp_txt("grp_SVON_logic_B_0")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help for the servo-on button of axis 2.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Literal key matching this control's name.
            Call frmhelp_txt("grp_SVON_logic_B_1")
        End If

    End Sub

    ''' <summary>
    ''' Same right-click help pattern as the radio buttons, keyed by "Command_Position_1".
    ''' </summary>
    Private Sub Command_Position_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
        ' Same IsInitializing gate as the other MouseDown handlers.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' This handler shows help only and writes nothing to the axis.
            Call frmhelp_txt("Command_Position_1")
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the second position display, keyed by "Command_Position_2".
    ''' </summary>
    Private Sub Command_Position_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Command_Position_2")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help keyed by "Show_Vel_1". The handler reads no velocity.
    ''' </summary>
    Private Sub Show_Vel_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel_1")
        End If

    End Sub

    ''' <summary>
    ''' Same pattern, keyed by "Show_Vel_2".
    ''' </summary>
    Private Sub Show_Vel_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel_2")
        End If

    End Sub

    ''' <summary>
    ''' Handles MouseDown only. A right-click shows help and does not trigger any stop from this
    ''' handler.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        ' Same IsInitializing gate as the other help handlers.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right-click here only shows help.
            Call frmhelp_txt("cmd_STOP_1")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help for the second stop control, keyed by "cmd_STOP_2". No stop is issued from
    ''' this handler.
    ''' </summary>
    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("cmd_STOP_2")
        End If

    End Sub

    ''' <summary>
    ''' A right-click shows help. Click handling for a left press is done by Button1_Click
    ''' separately.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        ' A right-click does not raise Click on a Windows Forms button, so this shows help without
        ' running the resets in Button1_Click.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Literal key matching this control's name.
            Call frmhelp_txt("Button1")
        End If

    End Sub

    ''' <summary>
    ''' Same as Button1_MouseDown. A right-click shows help without running the axis 2 resets in
    ''' Button2_Click.
    ''' </summary>
    Private Sub Button2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Literal key matching this control's name.
            Call frmhelp_txt("Button2")
        End If

    End Sub

End Class
