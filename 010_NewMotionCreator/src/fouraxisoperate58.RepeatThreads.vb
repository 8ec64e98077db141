Partial Class fouraxisoperate58
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The repeat test of slot 2; Thread_repeat_mode_0, _1 and _3 run the same for their slots.
    ''' </summary>
    Sub Thread_repeat_mode_2()
        ' Because the generic loop below never returns, a call to this wrapper holds its calling
        ' thread for good. Slot 2 must be paired with Thread2_go and Thread2_plus, or another
        ' slot's flags would drive this slot's axis.
        Thread_repeat_mode(2, Thread2_go, Thread2_plus)
    End Sub

    ''' <summary>
    ''' Slot 0 follows the same pattern as slot 2. Index 0 selects in_move(0), intSelectedIndexa(0)
    ''' and intChoiceAxisNoa(0) inside the shared loop.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        Thread_repeat_mode(0, Thread0_go, Thread0_plus)
    End Sub

    ''' <summary>
    ''' With no parameters, this wrapper matches the ThreadStart delegate signature, as do the other
    ''' three slot wrappers.
    ''' </summary>
    Sub Thread_repeat_mode_1()
        Thread_repeat_mode(1, Thread1_go, Thread1_plus)
    End Sub

    ''' <summary>
    ''' Slot 3 entry point. Only the index and the two fields passed by reference differ from the
    ''' other wrappers.
    ''' </summary>
    Sub Thread_repeat_mode_3()
        Thread_repeat_mode(3, Thread3_go, Thread3_plus)
    End Sub

    ''' <summary>
    ''' Runs forever: every 100 ms it checks whether the repeat test for slot i should begin, and
    ''' once begun it stays inside one of the four inner loops until in_move(i) drops to 0. Nothing
    ''' returns from this method. go and plus are the slot's ThreadN_go and ThreadN_plus fields,
    ''' passed by reference so that each pass reads their current values.
    ''' </summary>
    Sub Thread_repeat_mode(ByVal i As Integer, ByRef go As Integer, ByRef plus As Integer)
        ' plusDirection holds a per-pass copy of plus. The other locals are reused across passes,
        ' and only move_index is reset each time an inner loop begins.
        Dim plusDirection As Integer
        ' Holds the result of the latest motion_done poll. Only 0 counts as finished, so a nonzero
        ' result leaves the current leg waiting.
        Dim motionDone As Integer
        ' Alternates between 1 and 2 inside an inner loop: 1 means the abs1 (or +rel) leg was
        ' started last, and 2 means the abs2 (or -rel) leg.
        Dim move_index As Integer
        ' Receives the card position in the absolute loops, where it is written just before it is
        ' read. The relative loops never touch it.
        Dim current_position As Double
        Dim target_position As Double

        ' No statement leaves this loop, so only an exception can end the method.
        While True
            ' Processes pending Windows messages on the calling thread before each idle check.
            Application.DoEvents()
            ' While bolInRWData is True the whole pass is skipped and only the 100 ms pause runs,
            ' so no test can begin during that time.
            If bolInRWData = False Then
                ' Because the copy is taken here, a write to plus later in the same pass cannot
                ' change which starting leg is chosen.
                plusDirection = plus
                ' Only slot i is driven here; the card axis it moves is intChoiceAxisNoa(i).
                ' bolInRWData and go are read only before an inner loop begins. Changing
                ' them while the axis is cycling does not stop it; only setting in_move(i) to 0
                ' does.
                If go = 1 Then
                    ' plus sets only the starting value of move_index. A value of 1 makes
                    ' the first leg go toward abs1 (or by +rel); any other value starts toward
                    ' abs2 (or by -rel).
                    If plusDirection = 1 Then
                        ' intSelectedIndexa(i) = 0 cycles between abs1 and abs2, and 1 moves by
                        ' rel and back. Any other value starts nothing, and the outer loop keeps
                        ' polling.
                        If (intSelectedIndexa(i) = 0) Then ' absolute mode
                            ' move_index names the leg that was last commanded. Starting at 2 acts
                            ' as if abs2 came last, so the first leg goes to abs1. It is set on
                            ' every entry, so an earlier run does not carry into this one.
                            move_index = 2
                            ' The loop ends only when in_move(i) is 0 or below, and nothing inside
                            ' it ever writes 0, so the stop must come from outside this loop.
                            Do While in_move(i) > 0
                                ' Runs once per poll. Between legs, this call and the motion_done
                                ' call are the only work, so the loop spins on the card while a
                                ' leg is running.
                                Application.DoEvents()
                                ' A new leg is planned only when this returns 0; any other value
                                ' just repeats the poll.
                                motionDone = B_8158_motion_done(intChoiceAxisNoa(i))
                                ' Worked example with abs1 = 10, abs2 = 20, delay 500, profile 0
                                ' and in_move(i) = 1. The first idle poll lands here and sleeps
                                ' 500 ms. It then moves in_move to 3, and back to 1 while starting
                                ' toward 10 with move_index = 1. The next idle poll takes the
                                ' move_index = 1 branch and heads for 20. Both tests are evaluated
                                ' even when the first is false, because VB And does not
                                ' short-circuit.
                                If (motionDone = 0 And move_index = 2) Then
                                    ' The delay is in milliseconds, since it goes to Thread.Sleep.
                                    ' It runs after each finished leg and before the next. CInt
                                    ' rounds half to even, so 2.5 gives 2, and a value above
                                    ' Int32.MaxValue throws OverflowException. A negative delay
                                    ' matches neither branch, so in_move stays 1 and no further
                                    ' leg starts.
                                    If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                        ' The enclosing test already required a delay above 0, so
                                        ' this condition holds whenever it is reached and the
                                        ' sleep always runs in this branch.
                                        If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                            ' Example: a delay of 250 blocks this thread for 250
                                            ' ms. motion_done is not polled during the sleep, so
                                            ' the next leg cannot begin any sooner.
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                            ' Promote to 3 only while in_move is still nonzero, so
                                            ' a stop (in_move set to 0) that arrives during the
                                            ' sleep is not undone and the Do loop can exit.
                                            Dim curMove As Integer = in_move(i)
                                            ' CompareExchange writes 3 only if in_move(i) still
                                            ' equals the value just read. Any nonzero value seen
                                            ' after the sleep, not only 1, is promoted. If another
                                            ' thread changes the value between the read and the
                                            ' exchange, nothing is written, the in_move(i) = 3
                                            ' test below fails, and this poll starts no leg.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                        End If
                                    ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                        ' Without a delay, the promotion happens immediately. If
                                        ' in_move(i) is no longer 1 at the moment of the exchange,
                                        ' for example 0 after a stop, it is left as it is and no
                                        ' leg starts on this poll.
                                        System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                    End If
                                    ' Profile 0 takes the trapezoidal start and 1 the S-curve
                                    ' start, which adds the vsacc and vsdec values. Any other
                                    ' profile leaves in_move at 3, so nothing moves and the loop
                                    ' keeps polling.
                                    If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                        ' Set move_index and in_move before starting, so the next
                                        ' poll that finds the axis idle plans the opposite leg and
                                        ' applies the delay again.
                                        move_index = 1
                                        ' The exchange returns the value it found. A result of 3
                                        ' means this thread claimed the leg and in_move(i) is back
                                        ' at 1, which arms the delay for the next finished leg.
                                        ' Any other result means another writer got in first, and
                                        ' Exit Do returns to the outer loop without starting a
                                        ' move. move_index has already advanced, but the next
                                        ' entry resets it.
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' Absolute move to abs1. Every speed and timing argument
                                        ' comes from per-axis arrays indexed by the card axis, not
                                        ' by the slot number.
                                        B_8158_start_ta_move(intChoiceAxisNoa(i), Single_axis_move_position_abs1(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                        ' Direction comes from the card's target compared with the
                                        ' position read just after the start. If they are equal,
                                        ' for example a leg that is already at abs1, it records
                                        ' -1.
                                        B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                        ' The position is read after the start call, so on a fast
                                        ' axis it may already lie partway along the leg. The
                                        ' comparison still gives the sign of the remaining travel.
                                        ' Example: at 20 with a target of 10, 10 > 20 is false, so
                                        ' -1 is recorded.
                                        Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                        If target_position > current_position Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                        ' This S-curve branch mirrors the trapezoidal one above.
                                        ' Only the start call differs, and it takes the two extra
                                        ' arguments.
                                        move_index = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        B_8158_start_sa_move(intChoiceAxisNoa(i), Single_axis_move_position_abs1(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                        ' The direction rule matches the trapezoidal leg.
                                        ' move_direction is indexed by card axis, so two slots
                                        ' mapped to one axis overwrite each other's value.
                                        B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                        Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                        If target_position > current_position Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And move_index = 1 Then
                                    ' Return half of the cycle. It is reached once the abs1 leg
                                    ' has finished and uses the same delay and in_move(i)
                                    ' handshake as the branch above.
                                    If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                            Dim curMove As Integer = in_move(i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                        End If
                                    ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                    End If
                                    ' From here the target is abs2 and move_index goes back to 2,
                                    ' so the following idle poll returns to the abs1 branch. The
                                    ' two branches keep alternating until in_move(i) drops to 0.
                                    If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                        move_index = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' Example: abs1 = 10 and abs2 = 20 give legs of 10, 20,
                                        ' 10, 20 and so on, with the configured delay before each
                                        ' leg, including the first.
                                        B_8158_start_ta_move(intChoiceAxisNoa(i), Single_axis_move_position_abs2(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                        Call B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                        Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                        If target_position > current_position Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                        move_index = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' Profile, speeds, times and positions are read again for
                                        ' every leg. An edit made while the axis cycles therefore
                                        ' takes effect on the next leg, not the current one.
                                        B_8158_start_sa_move(intChoiceAxisNoa(i), Single_axis_move_position_abs2(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                        B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                        Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                        If target_position > current_position Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    End If
                                End If
                            Loop
                        ElseIf (intSelectedIndexa(i) = 1) Then   ' relative mode
                            ' In relative mode the leg after move_index 2 moves by +rel and the
                            ' next by -rel, so each pair returns to its start point; for example,
                            ' rel = 5 goes +5 and then -5.
                            move_index = 2
                            ' Same loop shape as the absolute cycle. Only the start calls and the
                            ' direction rule differ, and no positions are read from the card.
                            Do While in_move(i) > 0
                                Application.DoEvents()
                                ' Here too only 0 ends a leg. A nonzero value leaves move_index
                                ' unchanged, so the same leg keeps waiting.
                                motionDone = B_8158_motion_done(intChoiceAxisNoa(i))
                                If motionDone = 0 And move_index = 2 Then
                                    ' When in_move(i) is 1 on entry, the delay runs before every
                                    ' leg, the first included, because move_index starts at 2.
                                    If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                            Dim curMove As Integer = in_move(i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                        End If
                                    ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                    End If
                                    If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                        move_index = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' rel is a signed distance. A negative rel makes this
                                        ' first leg travel in the negative direction, and the rule
                                        ' below then records -1 for it.
                                        B_8158_start_tr_move(intChoiceAxisNoa(i), Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                        ' Direction follows the sign of rel; rel = 0 records -1 on
                                        ' this leg.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                        ' S-curve version of the +rel leg. move_index and
                                        ' in_move(i) change exactly as in the trapezoidal branch.
                                        move_index = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        B_8158_start_sr_move(intChoiceAxisNoa(i), Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                        ' Example: rel = -3 fails the > 0 test, so -1 is recorded,
                                        ' matching the negative travel.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And move_index = 1 Then
                                    ' Runs after the +rel leg finishes, with the same pre-leg
                                    ' delay and in_move(i) handshake.
                                    If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                            Dim curMove As Integer = in_move(i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                        End If
                                    ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                    End If
                                    If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                        move_index = 2
                                        ' If this exchange fails, the loop exits before the -rel
                                        ' leg, leaving the axis displaced by rel from where the
                                        ' pair began.
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' The return leg negates rel to undo the previous leg, and
                                        ' its direction is the inverse sign, so rel = 0 records 1
                                        ' here.
                                        B_8158_start_tr_move(intChoiceAxisNoa(i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                        ' Example: rel = 5 records -1 for this -5 leg, and rel =
                                        ' -5 records 1 for a +5 leg.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                    ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                        move_index = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                        ' S-curve return leg, also by -rel. move_index is already
                                        ' 2, so the next finished leg is +rel again.
                                        B_8158_start_sr_move(intChoiceAxisNoa(i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                    ElseIf (intSelectedIndexa(i) = 0) Then ' absolute mode
                        ' This is the same cycle as the first absolute loop, but with move_index
                        ' starting at 1, so the first leg goes to abs2 instead of abs1.
                        move_index = 1
                        ' Entered when plusDirection is anything other than 1, including 0 or a
                        ' negative value.
                        Do While in_move(i) > 0
                            Application.DoEvents()
                            motionDone = B_8158_motion_done(intChoiceAxisNoa(i))
                            ' move_index starts at 1 in this loop, so this branch first runs only
                            ' after the abs2 leg has finished. The first idle poll goes to the
                            ' move_index = 1 branch below.
                            If (motionDone = 0) And move_index = 2 Then
                                If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                        System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                        Dim curMove As Integer = in_move(i)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                    End If
                                ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                End If
                                If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                    move_index = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    ' Uses the same start arguments as the abs1 leg of the plus =
                                    ' 1 loop. The two absolute loops differ only in their first
                                    ' leg.
                                    B_8158_start_ta_move(intChoiceAxisNoa(i), Single_axis_move_position_abs1(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                    B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                    Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                    If target_position > current_position Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                    move_index = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    B_8158_start_sa_move(intChoiceAxisNoa(i), Single_axis_move_position_abs1(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                    B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                    Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                    If target_position > current_position Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And move_index = 1 Then
                                ' This is the first branch taken after entry. With in_move(i) at
                                ' 1, the delay runs before the very first leg, which goes to abs2.
                                If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                        System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                        Dim curMove As Integer = in_move(i)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                    End If
                                ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                End If
                                If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                    move_index = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    ' Example: abs1 = 10 and abs2 = 20 give legs of 20, 10, 20, 10
                                    ' and so on, the reverse order of the plus = 1 loop.
                                    B_8158_start_ta_move(intChoiceAxisNoa(i), Single_axis_move_position_abs2(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                    B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                    Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                    If target_position > current_position Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                    move_index = 2
                                    ' Profile 1 legs differ from profile 0 legs only in the start
                                    ' call. The changes to in_move(i) and move_index are
                                    ' identical.
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    B_8158_start_sa_move(intChoiceAxisNoa(i), Single_axis_move_position_abs2(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                    B_8158_get_target_pos(intChoiceAxisNoa(i), target_position)
                                    Call B_8158_get_position(intChoiceAxisNoa(i), current_position)
                                    If target_position > current_position Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                End If
                            End If
                        Loop
                    ElseIf (intSelectedIndexa(i) = 1) Then   ' relative mode
                        ' Starting at 1 makes the first relative leg -rel, the reverse of the
                        ' plus = 1 case.
                        move_index = 1
                        ' Reached when plusDirection is not 1 and relative mode is selected. The
                        ' first idle poll takes the move_index = 1 branch below, which sends -rel.
                        Do While in_move(i) > 0
                            Application.DoEvents()
                            motionDone = B_8158_motion_done(intChoiceAxisNoa(i))
                            ' Taken after a -rel leg finishes. It sends +rel, so each pair brings
                            ' the axis back to where the pair began.
                            If motionDone = 0 And move_index = 2 Then
                                If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                        System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                        Dim curMove As Integer = in_move(i)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                    End If
                                ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                End If
                                If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                    move_index = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    ' Example: rel = 5 in this loop gives -5, then +5, then -5 and
                                    ' so on, with the delay before each leg.
                                    B_8158_start_tr_move(intChoiceAxisNoa(i), Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                    move_index = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    B_8158_start_sr_move(intChoiceAxisNoa(i), Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                End If
                            ElseIf motionDone = 0 And move_index = 1 Then
                                ' This is the first branch taken on entry, since move_index starts
                                ' at 1.
                                If in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(i)) <> 0 Then
                                        System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(i))))
                                        Dim curMove As Integer = in_move(i)
                                        If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(i), 3, curMove)
                                    End If
                                ElseIf in_move(i) = 1 And Single_axis_move_delay(intChoiceAxisNoa(i)) = 0 Then
                                    System.Threading.Interlocked.CompareExchange(in_move(i), 3, 1)
                                End If
                                If in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 0 Then
                                    move_index = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    ' The -rel leg comes first in this loop, so a stop after a
                                    ' single leg leaves the axis offset by -rel from its starting
                                    ' point.
                                    B_8158_start_tr_move(intChoiceAxisNoa(i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)))
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    End If
                                ElseIf in_move(i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(i)) = 1 Then
                                    move_index = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(i), 1, 3) <> 3 Then Exit Do
                                    ' S-curve -rel leg, taking the same vsacc and vsdec values as
                                    ' the +rel leg.
                                    B_8158_start_sr_move(intChoiceAxisNoa(i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(i)), Single_axis_move_speed_min(intChoiceAxisNoa(i)), Single_axis_move_speed_max(intChoiceAxisNoa(i)), Single_axis_move_time_acc(intChoiceAxisNoa(i)), Single_axis_move_time_dec(intChoiceAxisNoa(i)), Single_axis_move_s_vsacc(intChoiceAxisNoa(i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(i)))
                                    ' The sign rule is inverted because the travel is -rel: rel =
                                    ' 0 records 1, and rel = 2 records -1.
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    End If
                                End If
                            End If
                        Loop
                    End If
                End If
            End If
            ' This is the idle polling interval, used while no test is running and after the axis
            ' stops. The inner loops have no such pause between polls.
            System.Threading.Thread.Sleep(100)
        End While
    End Sub


End Class
