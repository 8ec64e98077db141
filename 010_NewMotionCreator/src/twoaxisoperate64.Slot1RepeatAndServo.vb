' Runs a background repeat-stroke loop for one axis slot, and holds the form's handlers for
' zeroing axes, choosing servo-on logic and right-click help. The loop polls without end. Each
' pass checks bolInRWData and Thread1_go. Then, for as long as in_move(1) stays above zero, it
' waits for B_8164_motion_done to return 0, applies the dwell, and starts the next absolute or
' relative leg with a T-curve or S-curve profile. in_move(1) is the handshake shared with code
' outside this method: it is 1 after a leg is issued, 3 when the next leg may be issued, and zero
' or below ends the inner loop. Each started leg records a sign in move_direction for the driven
' axis.
Partial Friend Class twoaxisoperate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nextLeg1 = 1 means the last leg went to abs1 or +rel, so the next goes to abs2 or -rel.
    ''' nextLeg1 = 2 means the opposite.
    ''' </summary>
    Private nextLeg1 As Integer
    ''' <summary>
    ''' Holds the latest B_8164_motion_done result for the slot-1 axis. It is overwritten at the top
    ''' of every inner-loop poll, so it only describes the poll in progress.
    ''' </summary>
    Private motionDone1 As Integer

    ' Thread1 , 執行緒一副程式
    Public Sub Thread_repeat_mode_1()

        ' Repeat-stroke loop for the axis in intChoiceAxisNoa(1). It drives that axis back and
        ' forth between abs1 and abs2, or by +rel and -rel, with an optional pause after each leg.
        ' plusDirection is a copy of Thread1_plus taken once per pass.
        Dim j, plusDirection As Integer

        ' Read back from the card just after an absolute leg starts. Comparing it with
        ' desired_position gives the sign stored in move_direction.
        Dim current_position As Double

        ' Target position reported by B_8164_get_target_pos once an absolute leg has been issued.
        ' The relative branches never touch it and take the sign from the distance instead.
        Dim desired_position As Double
        ' No statement leaves this outer loop, because every Exit Do sits inside an inner Do
        ' While, so the method keeps running until its thread is stopped from elsewhere. Every
        ' pass, including one cut short by GoTo, ends at the label with a 50 ms sleep.
        Do
            ' Lets pending Windows messages run once per outer pass, before any flag is read.
            Application.DoEvents()

            ' bolInRWData is checked only here, at the top of a pass. Once an inner loop has
            ' started, it keeps issuing legs even if the flag turns True, and the check takes
            ' effect only after in_move(1) drops to zero or below.
            If bolInRWData = True Then
                ' Jumps past all motion code to the shared sleep, so a pass with the flag set
                ' makes no call to the card.
                GoTo Thread_repeat_mode_1_exit
            End If


            ' Thread1_plus picks the first leg. 1 sets nextLeg1 to 2, so the first leg goes to abs1 or
            ' +rel. Any other value sets nextLeg1 to 1, so the first leg goes to abs2 or -rel. It is
            ' read once per outer pass, so changing it does not reorder a sequence already in its
            ' inner loop.
            plusDirection = Thread1_plus
            ' j is fixed at 1, so this loop only ever reads slot 1 of in_move, intSelectedIndexa
            ' and intChoiceAxisNoa. The axis driven is whatever intChoiceAxisNoa(1) holds at each
            ' call, so changing it mid-sequence redirects the following calls.
            j = 1

            ' Any value other than 1 skips the motion code for this pass, and the loop just sleeps
            ' 50 ms and checks again. Setting Thread1_go to 1 is therefore enough to start
            ' sequences without restarting the thread.
            If Thread1_go = 1 Then

                ''''' PTP
                If plusDirection = 1 Then

                    ' intSelectedIndexa(1) = 0 alternates between the absolute targets abs1 and
                    ' abs2. 1 alternates +rel and -rel from wherever the axis stands. Any other
                    ' value runs no inner loop this pass. This branch starts with nextLeg1 = 2, so the
                    ' first leg goes to abs1.
                    If intSelectedIndexa(j) = 0 Then
                        '''' ABS
                        '''' 絕對點對點

                        ''' 第一段,向前或向左或向上或向內或第一工作模式移動
                        ''' 等待一段時間後再往下執行
                        ''' 第二段,向後或向右或向下或向外或第二工作模式移動

                        nextLeg1 = 2
                        ' Runs until in_move(1) is zero or below. Nothing in this loop sets it to
                        ' zero, so the stop comes from outside. A stop is seen at the top of a
                        ' poll, after a dwell, or by the compare-exchange guard before each start.
                        Do While in_move(j) > 0
                            ' Keeps messages moving on every poll. This inner loop has no sleep of
                            ' its own apart from the dwell, so it polls the card continuously
                            ' while the axis moves.
                            Application.DoEvents()

                            ' The result is stored once and both branches below test that stored
                            ' copy. Because the second branch sits in the Else, a single poll
                            ' takes at most one of the two leg branches, even though the first one
                            ' flips nextLeg1.
                            motionDone1 = B_8164_motion_done(intChoiceAxisNoa(j))
                            ' A leg is issued only when motion_done returns 0, and nextLeg1 tells which
                            ' end was targeted last. nextLeg1 is flipped in the same step that starts
                            ' the move, so the next completion takes the other branch and heads
                            ' the other way.
                            If motionDone1 = 0 And nextLeg1 = 2 Then
                                ' Dwell step. When a leg has finished with in_move(1) = 1 and the
                                ' dwell is positive, this thread sleeps that many milliseconds
                                ' before raising the state to 3. Example: a delay of 500 with
                                ' in_move(1) = 1 on entry pauses 500 ms even before the very first
                                ' leg, while an entry value of 3 starts the first leg at once.
                                If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                        ' The sleep blocks this whole loop, including message
                                        ' handling and motion_done polling, for the full delay. A
                                        ' stop written during it is not acted on until the sleep
                                        ' ends.
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                        ' Re-reads in_move(1) after the sleep, so a stop that set
                                        ' it to 0 during the dwell is not overwritten with 3. The
                                        ' inner loop then ends at its next test.
                                        If in_move(j) <> 0 Then
                                            in_move(j) = 3
                                        End If
                                    End If
                                Else
                                    ' With zero dwell, the state moves from 1 to 3 only if it is
                                    ' still 1, by compare-exchange, so a concurrent stop is kept.
                                    ' A negative delay fails both tests and leaves in_move(1) at
                                    ' 1, so this loop keeps polling without issuing another leg.
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If
                                End If

                                ' Profile 0 starts a T-curve move and profile 1 an S-curve one.
                                ' Any other profile leaves in_move(1) at 3 and starts nothing, so
                                ' the loop polls until the value changes.
                                If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                    '' T_curve_mode_PTP
                                    nextLeg1 = 1
                                    ' Claims the start by atomically turning 3 into 1. If other
                                    ' code changed in_move(1) in between, the exchange returns
                                    ' something other than 3 and the inner loop ends without
                                    ' moving the axis. nextLeg1 has already been flipped by then,
                                    ' but it is seeded again before the next sequence.
                                    If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                    ' Absolute move to abs1. The speeds and acceleration and
                                    ' deceleration times are all indexed by the axis number, so
                                    ' each axis keeps its own parameters.
                                    Call B_8164_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                    ' Reads back the target the card now holds and the present
                                    ' position, so the direction reflects where the axis actually
                                    ' starts from.
                                    B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                    B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                    ' Example: abs1 = 1000 with the axis at 200 records +1. If the
                                    ' axis already sits at 1000, the two values are equal and the
                                    ' Else records -1.
                                    If desired_position > current_position Then
                                        move_direction(intChoiceAxisNoa(j)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(j)) = -1
                                    End If
                                Else
                                    ' The S-curve start adds the two S-section parameters.
                                    ' Otherwise it matches the T-curve block, including the
                                    ' direction read-back.
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        '' S_curve_mode_PTP
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        Call B_8164_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                        B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                        If desired_position > current_position Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                End If
                            Else
                                ' Second half of the alternation: the same dwell and claim steps,
                                ' then a move to abs2, after which nextLeg1 returns to 2 so the
                                ' next completion targets abs1.
                                If motionDone1 = 0 And nextLeg1 = 1 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            If in_move(j) <> 0 Then
                                                in_move(j) = 3
                                            End If
                                        End If
                                    Else
                                        If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                        End If
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        '' T_curve_mode_PTP
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        ' Trace with abs1 = 0, abs2 = 2000 and Thread1_plus = 1:
                                        ' the legs go to 0, 2000, 0, 2000, and so on. For each
                                        ' leg, move_direction is set from where the axis stands
                                        ' when that leg starts.
                                        Call B_8164_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                        B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                        If desired_position > current_position Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    Else
                                        If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                            '' S_curve_mode_PTP
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                            Call B_8164_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                            B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                            If desired_position > current_position Then
                                                move_direction(intChoiceAxisNoa(j)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(j)) = -1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Loop


                    ElseIf intSelectedIndexa(j) = 1 Then

                        '''' 相對點對點

                        ''' 等待一段時間後再往下執行
                        ''' 第二段,向後或向右或向下或向外或第二工作模式移動

                        nextLeg1 = 2
                        ' Same polling, dwell and claim handshake as the absolute loop above. Here
                        ' each leg is a move by a distance from wherever the axis stopped, so this
                        ' code fixes no end points.
                        Do While in_move(j) > 0
                            Application.DoEvents()

                            motionDone1 = B_8164_motion_done(intChoiceAxisNoa(j))
                            ' With nextLeg1 seeded to 2, the first completion lands here and the
                            ' sequence opens with the positive distance.
                            If motionDone1 = 0 And nextLeg1 = 2 Then
                                If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                        If in_move(j) <> 0 Then
                                            in_move(j) = 3
                                        End If
                                    End If
                                Else
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If
                                End If

                                If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                    '' T_curve_mode_PTP
                                    nextLeg1 = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                    ' Moves by +rel. No position read-back is needed because the
                                    ' direction comes from the sign of rel. Example: rel = 500
                                    ' records +1, while rel = -500 or rel = 0 records -1.
                                    Call B_8164_start_tr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                        move_direction(intChoiceAxisNoa(j)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(j)) = -1
                                    End If
                                Else
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        '' S_curve_mode_PTP
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        ' S-curve form of the +rel leg. It takes the same distance
                                        ' and derives the direction from the same sign test.
                                        Call B_8164_start_sr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                End If
                            Else
                                ' Return leg of the relative pair, taken when nextLeg1 = 1. It is
                                ' chosen only after the other leg has started and reported done.
                                If motionDone1 = 0 And nextLeg1 = 1 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            If in_move(j) <> 0 Then
                                                in_move(j) = 3
                                            End If
                                        End If
                                    Else
                                        If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                        End If
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        '' T_curve_mode_PTP
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        ' Moves by the negated distance, so the +rel and -rel legs
                                        ' of a pair sum to zero. The direction signs are inverted
                                        ' to match: rel = 500 records -1 here, and rel = 0 records
                                        ' +1.
                                        Call B_8164_start_tr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    Else
                                        If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                            '' S_curve_mode_PTP
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                            ' S-curve form of the negated leg, with the same
                                            ' inverted direction rule.
                                            Call B_8164_start_sr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                            If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                                move_direction(intChoiceAxisNoa(j)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(j)) = 1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Loop
                    End If

                Else
                    ' This branch mirrors the one above but begins with nextLeg1 = 1, so the first
                    ' absolute leg goes to abs2 and the second to abs1.
                    If intSelectedIndexa(j) = 0 Then
                        '''' ABS
                        '''' 絕對點對點

                        ''' 第一段,向前或向左或向上或向內或第一工作模式移動
                        ''' 等待一段時間後再往下執行
                        ''' 第二段,向後或向右或向下或向外或第二工作模式移動
                        nextLeg1 = 1
                        Do While in_move(j) > 0
                            Application.DoEvents()

                            ' Apart from the seeded nextLeg1, this loop runs the same steps as the
                            ' first absolute loop. Any change to the dwell, claim or direction
                            ' steps has to be repeated in all four inner loops to keep them
                            ' consistent.
                            motionDone1 = B_8164_motion_done(intChoiceAxisNoa(j))
                            If motionDone1 = 0 And nextLeg1 = 2 Then
                                If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                        If in_move(j) <> 0 Then
                                            in_move(j) = 3
                                        End If
                                    End If
                                Else
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If
                                End If

                                If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                    '' T_curve_mode_PTP
                                    nextLeg1 = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                    ' Reached on the second completion of this sequence, because
                                    ' the abs2 branch below runs first.
                                    Call B_8164_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                    B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                    B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                    If desired_position > current_position Then
                                        move_direction(intChoiceAxisNoa(j)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(j)) = -1
                                    End If
                                Else
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        '' S_curve_mode_PTP
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        Call B_8164_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                        B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                        If desired_position > current_position Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                End If
                            Else
                                ' Taken on the first completion, since nextLeg1 starts at 1. Trace
                                ' with abs1 = 0 and abs2 = 2000: the legs go to 2000, 0, 2000, and
                                ' so on.
                                If motionDone1 = 0 And nextLeg1 = 1 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            If in_move(j) <> 0 Then
                                                in_move(j) = 3
                                            End If
                                        End If
                                    Else
                                        If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                        End If
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        '' T_curve_mode_PTP
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        ' Move to abs2. It sets nextLeg1 to 2, so the following
                                        ' completion takes the abs1 branch above.
                                        Call B_8164_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                        B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                        If desired_position > current_position Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    Else
                                        If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                            '' S_curve_mode_PTP
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                            Call B_8164_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(j), desired_position)
                                            B_8164_get_position(intChoiceAxisNoa(j), current_position)
                                            If desired_position > current_position Then
                                                move_direction(intChoiceAxisNoa(j)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(j)) = -1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Loop

                    ElseIf intSelectedIndexa(j) = 1 Then

                        '''' 相對點對點

                        ''' 等待一段時間後再往下執行
                        ''' 第二段,向後或向右或向下或向外或第二工作模式移動

                        nextLeg1 = 1
                        ' Begins with nextLeg1 = 1, so the relative sequence opens with the negated
                        ' distance and only then moves by +rel.
                        Do While in_move(j) > 0
                            Application.DoEvents()

                            motionDone1 = B_8164_motion_done(intChoiceAxisNoa(j))
                            ' Reached on the second completion of this sequence, after the negated
                            ' leg. With rel = 500, the axis moves -500, then +500, and repeats.
                            If motionDone1 = 0 And nextLeg1 = 2 Then
                                If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                    If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                        System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                        If in_move(j) <> 0 Then
                                            in_move(j) = 3
                                        End If
                                    End If
                                Else
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If
                                End If

                                If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                    '' T_curve_mode_PTP
                                    nextLeg1 = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                    ' Positive-distance T-curve leg. Its direction follows the
                                    ' sign of rel, exactly as in the loop above.
                                    Call B_8164_start_tr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                        move_direction(intChoiceAxisNoa(j)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(j)) = -1
                                    End If
                                Else
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        '' S_curve_mode_PTP
                                        nextLeg1 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        Call B_8164_start_sr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                End If
                            Else
                                If motionDone1 = 0 And nextLeg1 = 1 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            If in_move(j) <> 0 Then
                                                in_move(j) = 3
                                            End If
                                        End If
                                    Else
                                        If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                        End If
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        '' T_curve_mode_PTP
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                        ' Opening leg of this sequence, a move by -rel. With rel =
                                        ' -300, this moves +300 and records +1.
                                        Call B_8164_start_tr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    Else
                                        If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                            '' S_curve_mode_PTP
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit Do
                                            ' S-curve form of the opening negated leg. Its
                                            ' direction signs are inverted in the same way as the
                                            ' T-curve one.
                                            Call B_8164_start_sr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                            If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                                move_direction(intChoiceAxisNoa(j)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(j)) = 1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Loop
                    End If
                End If
            End If

' Target of the GoTo taken when bolInRWData is True, and also reached by falling through after the
' motion code.
Thread_repeat_mode_1_exit:
            ' Paces the outer loop while idle or after an inner loop ends. Without it, the loop
            ' would re-check Thread1_go continuously and keep a processor core busy.
            Threading.Thread.Sleep(50)
        Loop

    End Sub
    ''' <summary>
    ''' Left empty, so a text change in this box triggers nothing here.
    ''' </summary>
    Private Sub Command_Position_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command_Position_2.TextChanged


    End Sub

    ''' <summary>
    ''' Left empty, so picking an entry in this list triggers nothing here.
    ''' </summary>
    Private Sub cbo_Operation_Mode_2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Operation_Mode_2.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Zeroes the first chosen axis: feedback position, command position, error counter and target
    ''' position, in that order. The target read back by B_8164_get_target_pos during absolute legs
    ''' then also counts from 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click


        Call B_8164_set_position(intChoiceAxisNo1, 0)
        Call B_8164_set_command(intChoiceAxisNo1, 0)
        ' Clears the error counter only after both positions have been set to 0.
        Call B_8164_reset_error_counter(intChoiceAxisNo1)
        Call B_8164_reset_target_pos(intChoiceAxisNo1, 0)

    End Sub

    ''' <summary>
    ''' Performs the same four zeroing calls, in the same order, for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        Call B_8164_set_position(intChoiceAxisNo2, 0)
        Call B_8164_set_command(intChoiceAxisNo2, 0)
        Call B_8164_reset_error_counter(intChoiceAxisNo2)
        Call B_8164_reset_target_pos(intChoiceAxisNo2, 0)
    End Sub


    ''' <summary>
    ''' Acts only when DefInstance.IsInitializing is True, and otherwise returns at once. Unchecking
    ''' also raises CheckedChanged, and the Checked test turns that call into a no-op, so only the
    ''' newly chosen option writes. eventSender.Checked is late-bound and resolves on the sending
    ''' control at run time.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' Stores the choice before sending it, so SVON_logic and the card hold the same value
            ' for this axis.
            SVON_logic(intChoiceAxisNo1) = 0
            Call B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the option-0 handler but stores and sends 1 for the first chosen axis.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo1) = 1
            Call B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If

    End Sub

    ''' <summary>
    ''' Servo-on logic 0 for intChoiceAxisNo2, under the same IsInitializing guard and Checked test.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo2) = 0
            Call B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If

    End Sub

    ''' <summary>
    ''' Servo-on logic 1 for intChoiceAxisNo2. The stored value and the card are updated together.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo2) = 1
            Call B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If

    End Sub

    ''' <summary>
    ''' On a right click, passes this control's name to frmhelp_txt, under the same IsInitializing
    ''' guard. Other mouse buttons do nothing.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("grp_SVON_logic_A_0")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click lookup, keyed by the first stop button's name.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("cmd_STOP_1")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click lookup, keyed by the second stop button's name.
    ''' </summary>
    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("cmd_STOP_2")
        End If
    End Sub

    ''' <summary>
    ''' Right-click lookup for the button that zeroes the first chosen axis.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("Button1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click lookup for the button that zeroes the second chosen axis.
    ''' </summary>
    Private Sub Button2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("Button2")
        End If
    End Sub

    ''' <summary>
    ''' Right-click lookup for the option that sets logic 1 on the first chosen axis.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("grp_SVON_logic_A_1")
        End If
    End Sub

    ''' <summary>
    ''' Right-click lookup for the option that sets logic 0 on the second chosen axis.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("grp_SVON_logic_B_0")
        End If
    End Sub

    ''' <summary>
    ''' Right-click lookup for the option that sets logic 1 on the second chosen axis.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            frmhelp_txt("grp_SVON_logic_B_1")
        End If
    End Sub

End Class
