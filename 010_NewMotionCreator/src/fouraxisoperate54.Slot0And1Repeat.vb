Partial Class fouraxisoperate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the next leg. A value of 2 means the next leg goes to abs1 or +rel, and 1 means abs2
    ''' or -rel. It is flipped before each start call, so the following completion picks the other
    ''' end.
    ''' </summary>
    Dim nextLeg1 As Integer
    ''' <summary>
    ''' Holds the last B_8154_motion_done result. Only 0 is treated as finished.
    ''' </summary>
    Dim motionDone1 As Integer


    ''' <summary>
    ''' Never returns. It polls every 100 ms and, when enabled, keeps axis slot 1 moving back and
    ''' forth until in_move is set to 0 or less.
    ''' </summary>
    Sub Thread_repeat_mode_1()
        ' Snapshot of Thread1_plus, taken once per outer pass. Changing Thread1_plus while an
        ' inner loop is running has no effect on the leg order until that loop ends and a later
        ' pass reads the flag again.
        Dim plusDirection As Integer
        ' Slot index, always 1 in this method. It indexes the slot arrays in_move and
        ' intSelectedIndexa directly. intChoiceAxisNoa(intAxisNo) maps it to the axis number that
        ' is passed to every PCI_8154 call and that indexes the Single_axis_move_* arrays and
        ' move_direction.
        Dim intAxisNo As Integer
        ' Only the absolute legs fill this, where direction comes from comparing the new target
        ' with the current position. The relative legs take direction from the sign of the
        ' distance and leave it untouched.
        Dim dblCurrentTarget1 As Double
        ' Overwritten on every absolute start, so it only ever holds the reading taken right after
        ' the most recent start call.
        Dim dblCurrentPosition1 As Double

        ' A non-zero constant makes this an endless loop. It can only be left by ending the
        ' thread.
        While (1)
            ' Lets pending window messages run, so handlers can change the flags and arrays read
            ' below.
            Application.DoEvents()
            ' While bolInRWData is True, every pass skips to the 100 ms sleep, so no new cycle
            ' begins on this slot until the flag is cleared.
            If bolInRWData = True Then
                GoTo loop_end
            End If


            ' Only 1 versus any other value matters here. It decides which end the cycle starts
            ' from.
            plusDirection = Thread1_plus
            ' Only axis slot 1 is driven by this loop.
            intAxisNo = 1

            ' Only the exact value 1 enables the cycle. A value of 0, 2 or anything else sends the
            ' pass to the sleep, and nextLeg1 keeps whatever the last cycle left in it until an
            ' enabled pass sets it again.
            If Thread1_go <> 1 Then GoTo loop_end

            ' Both branches below are identical except for the initial value of nextLeg1.
            If plusDirection = 1 Then
                ' intSelectedIndexa picks the kind of cycle for the slot: 0 runs the absolute
                ' two-point cycle between abs1 and abs2, and 1 runs the relative cycle of +rel and
                ' -rel. Any other value enters no inner loop, so the pass falls through to the
                ' sleep and the slot stays idle.
                If intSelectedIndexa(intAxisNo) = 0 Then
                    ' Starting at 2 makes the first leg go to abs1.
                    nextLeg1 = 2
                    ' This inner loop rechecks neither Thread1_go nor bolInRWData. Only in_move
                    ' dropping to 0 or less ends it. It has no Sleep, so it polls the card
                    ' continuously.
                    Do While in_move(intAxisNo) > 0
                        ' Called on every poll of this tight loop, not just once per outer pass,
                        ' so pending messages keep being handled for as long as the legs run and a
                        ' handler that writes in_move is seen on the next test.
                        Application.DoEvents()

                        ' Polled on every pass. Any non-zero result just loops again.
                        motionDone1 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                        ' nextLeg1 decides whether this completion starts the abs1 leg or the abs2 leg.
                        ' Both halves follow the same dwell-then-start sequence.
                        If motionDone1 = 0 And nextLeg1 = 2 Then
                            ' The dwell applies only in state 1. If in_move enters as 3, the first
                            ' leg starts without a dwell.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then

                                ' Inside the enclosing test the delay is already above 0, so this
                                ' check always passes and the dwell always runs on this path. For
                                ' example, a delay of 250 holds the axis at its end point for 250
                                ' ms before the next leg starts.
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    ' DoEvents is not called during the sleep, so window messages
                                    ' wait until the dwell ends.
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    ' in_move is read again after the sleep because another writer
                                    ' may have changed it during the dwell. If it now reads 0,
                                    ' nothing is written, the = 3 tests below fail, and the loop
                                    ' condition ends the cycle without starting another leg.
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    ' The exchange to 3 succeeds only if in_move still holds the
                                    ' value just read. A value written between that read and the
                                    ' exchange is kept and not overwritten.
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' With no dwell, the next leg starts in this same pass.
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            ' nextLeg1 and in_move are updated before the start call. The next time
                            ' motion_done returns 0, it then triggers a dwell and the opposite
                            ' leg.
                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' Worked trace with abs1 = 100, abs2 = 0, delay 200 and in_move
                                ' entering as 3: the first poll skips the dwell, lands here, and
                                ' starts the leg to 100. When it completes, the nextLeg1 = 1 half
                                ' sleeps 200 ms, promotes 1 to 3, and starts the leg to 0, which
                                ' sets nextLeg1 back to 2.
                                nextLeg1 = 1
                                ' Claims the start by moving in_move from 3 back to 1. If
                                ' something changed in_move after the = 3 test, for example a stop
                                ' writing 0, the exchange returns that other value and Exit Do
                                ' leaves the inner loop without starting a move. After a
                                ' successful claim, in_move is 1 again, so the next completion
                                ' takes the dwell path.
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Trapezoidal absolute move to abs1.
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                ' The target is read after the start call, so it is the new
                                ' target. The position is read at once, while the axis is still
                                ' near its start point.
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                ' Worked example: abs1 = 100 with the axis sitting at 0 gives
                                ' target 100, which is greater than position 0, so move_direction
                                ' becomes 1. The later leg to abs2 = 0 starting from 100 gives
                                ' target 0, below 100, and records -1.
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                ' If the target equals the current position, the direction is
                                ' recorded as -1.
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    ' Written per axis number, not per slot, so any code reading
                                    ' move_direction must index it through intChoiceAxisNoa as
                                    ' well.
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                ' Profile 1 makes the same state changes as profile 0, and only
                                ' the start call differs. A profile other than 0 or 1 matches
                                ' neither branch, so in_move stays 3 and no leg starts. Each later
                                ' poll that sees motion_done at 0 finds the same state again.
                                nextLeg1 = 1
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' This start call takes two more arguments than the trapezoidal
                                ' one, the s_vsacc and s_vsdec values of the same axis. They
                                ' follow the same minimum and maximum speed and acceleration and
                                ' deceleration times.
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                ' The same reading of target and position taken right after the
                                ' start sets move_direction, so both profiles report direction in
                                ' the same way.
                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                            ' Reached after the abs1 leg completes, because that leg's start set
                            ' nextLeg1 to 1. The dwell and the promotion to 3 follow the same
                            ' rules as in the first half.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    ' Example: with a delay of 1000, the axis rests at abs1 for
                                    ' one second before the return leg to abs2 is started.
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' With a zero delay, in_move goes straight from 1 to 3, so the
                                ' abs2 leg starts in the same poll that saw the abs1 leg finish.
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' Setting 2 here closes the cycle. The completion of the abs2 leg
                                ' is then handled by the first half, which starts abs1 again.
                                nextLeg1 = 2
                                ' Same claim as in the first half. A failed exchange leaves the
                                ' loop with nextLeg1 already at 2, the value this branch assigns
                                ' anyway before its inner loop.
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Goes to abs2 with the same speed and time parameters as the abs1
                                ' leg. Only the target differs.
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                ' Example: returning from 100 to abs2 = 0 reads target 0 against
                                ' position 100, so -1 is recorded for this leg.
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                ' Profile 1 counterpart of the abs2 leg, with the same flip of
                                ' nextLeg1 and the same claim of in_move.
                                nextLeg1 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Same S-curve start as the abs1 leg, with the target switched to
                                ' abs2.
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        End If
                    Loop
                ElseIf intSelectedIndexa(intAxisNo) = 1 Then
                    ' Starting at 2 makes the first leg +rel.
                    nextLeg1 = 2
                    ' The relative cycle keeps the polling, dwell and in_move handling of the
                    ' absolute cycle above. Only the start calls and the way move_direction is
                    ' chosen differ.
                    Do While in_move(intAxisNo) > 0
                        Application.DoEvents()

                        motionDone1 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))


                        ' With nextLeg1 at 2, the forward leg of +rel is due. In this branch that
                        ' is both the very first leg and each leg that follows a completed -rel
                        ' leg.
                        If motionDone1 = 0 And nextLeg1 = 2 Then
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            ' The profile again picks between the trapezoidal and S-curve relative
                            ' start calls. No target is read back from the card in either case.
                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg1 = 1
                                ' A failed claim leaves the loop before any relative move is
                                ' issued, so the axis stays where the last leg ended.
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' A relative move by rel from wherever the axis stopped. For
                                ' example, rel = 50 starting at 0 ends at 50, and the following
                                ' -rel leg ends back at 0. The end points follow from the start
                                ' position, not from stored positions as abs1 and abs2 do.
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                ' When rel is 0 this leg records -1, and the return leg records 1.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    ' Direction comes from the sign of rel and not from a card
                                    ' reading: rel = 50 records 1 and rel = -20 records -1.
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                ' Same flip as the trapezoidal branch, so the next completion
                                ' starts the return leg.
                                nextLeg1 = 1
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' The relative start call for profile 1, with the same two extra
                                ' s_vsacc and s_vsdec arguments as the absolute S-curve call.
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                ' Same sign rule as the trapezoidal relative branch, so both
                                ' profiles agree on the recorded direction.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                            ' Reached after the +rel leg completes. The dwell before the return
                            ' leg follows the same rules as in the absolute cycle.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' Zero delay: the return leg starts in the same poll that saw the
                                ' forward leg finish.
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg1 = 2
                                ' The claim is made before the negated distance is sent, so a stop
                                ' that lands first prevents the return leg entirely.
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' The negated distance brings the axis back to the start of the
                                ' forward leg.
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                ' The direction is the opposite of the forward leg's.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    ' With rel = 50, this return leg moves -50 and records -1.
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                Else
                                    ' With rel = -20, the return leg moves +20 and records 1.
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                nextLeg1 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' The same negated distance is passed to the profile 1 call, so
                                ' both profiles return the axis to where the forward leg began.
                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                ' Same inverted sign rule as the trapezoidal return leg.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                End If
                            End If
                        End If
                    Loop
                End If
            ElseIf intSelectedIndexa(intAxisNo) = 0 Then
                ' Starting at 1 makes the first leg go to abs2.
                nextLeg1 = 1
                ' From here the legs alternate abs2, abs1, abs2 and so on, because each start sets
                ' nextLeg1 to the opposite half. Every Thread1_plus value other than 1 reaches
                ' this branch or the relative one below.
                Do While in_move(intAxisNo) > 0
                    Application.DoEvents()

                    motionDone1 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                    ' In this ordering, this half runs second, after the abs2 leg completes, and
                    ' starts the leg to abs1.
                    If motionDone1 = 0 And nextLeg1 = 2 Then
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                ' Same dwell as in the plus-direction branch. Messages are not
                                ' handled while the thread sleeps.
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            ' A zero delay promotes 1 to 3 immediately, so the abs1 leg follows
                            ' the abs2 leg in the same poll.
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg1 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' The same abs1 start as in the plus-direction branch. The leg order
                            ' differs, but each target still belongs to its own half.
                            PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            ' Example: starting abs1 = 100 from 0 after the abs2 leg gives target
                            ' 100 above position 0, so 1 is recorded.
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg1 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                        ' Example: entering with in_move = 1 and a delay of 300 holds the axis 300
                        ' ms before even the first abs2 leg starts.
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg1 = 2
                            ' Sets in_move back to 1 before the start call. The completion of this
                            ' abs2 leg then passes through the dwell before abs1.
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' First leg of this ordering. Its target is abs2 and its parameters
                            ' match the abs1 leg's.
                            PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            ' Example: moving from 100 to abs2 = 0 reads a target below the
                            ' position, so -1 is recorded.
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg1 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' Profile 1 version of the abs2 leg, with the same S-curve arguments
                            ' as the other absolute S-curve starts.
                            PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    End If
                Loop
            ElseIf intSelectedIndexa(intAxisNo) = 1 Then
                ' Starting at 1 makes the first leg -rel.
                nextLeg1 = 1
                ' Relative cycle starting in the negative direction: legs alternate -rel and +rel.
                ' Example: rel = 50 from 0, the first leg goes to -50 and records -1, then the
                ' second returns to 0 and records 1.
                Do While in_move(intAxisNo) > 0
                    Application.DoEvents()

                    motionDone1 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                    ' In this ordering, this half runs after the -rel leg completes and starts the
                    ' +rel leg.
                    If motionDone1 = 0 And nextLeg1 = 2 Then
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg1 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' The same +rel start as in the plus-direction branch, which this
                            ' cycle reaches second.
                            PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            ' The sign of rel alone decides the direction, as in the other
                            ' relative branches.
                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg1 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg1 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' The negative leg comes first here. With rel = -20 it actually moves
                            ' +20, and the check below records 1.
                            PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg1 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' S-curve form of the same negated move.
                            PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            End If
                        End If
                    End If
                Loop
            End If
' Also reached whenever the cycle is disabled, paused by bolInRWData, or finished.
loop_end:
            ' Limits idle polling to about ten passes per second. After a cycle ends, the next
            ' pass resets nextLeg1, so a restarted cycle begins from its starting end again.
            System.Threading.Thread.Sleep(100)
        End While


    End Sub



    ''' <summary>
    ''' Same as Thread_repeat_mode_1, for axis slot 0 (Thread0_go, Thread0_plus). nextLeg0 and motionDone0 are its own.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        ' Declared inside the method, unlike nextLeg1 and motionDone1, which are class fields, so
        ' this slot's leg state is not visible to the form's other methods. It starts at 0 and is
        ' set to 1 or 2 before any inner loop reads it.
        Dim nextLeg0 As Integer
        ' Holds the latest motion_done result for slot 0's axis. As for slot 1, only 0 counts as
        ' finished.
        Dim motionDone0 As Integer
        ' Taken from Thread0_plus once per outer pass. Only the value 1 selects the abs1 or +rel
        ' start.
        Dim plusDirection As Integer
        Dim intAxisNo As Integer
        ' Local to this method even though the names end in 1, so the two repeat threads never
        ' share these readings.
        Dim dblCurrentTarget1 As Double
        Dim dblCurrentPosition1 As Double

        ' The condition 1 converts to True, so the loop runs until the thread itself is ended.
        While (1)
            ' Lets pending messages run before the flags are read, so a change made by a handler
            ' is seen on this same pass.
            Application.DoEvents()
            ' Both repeat methods read bolInRWData, so setting it holds back new cycles on slot 0
            ' and slot 1 together.
            If bolInRWData = True Then
                GoTo loop_end
            End If


            plusDirection = Thread0_plus
            ' Fixed at slot 0. intChoiceAxisNoa(0) supplies the axis number used for every card
            ' call and every Single_axis_move_* lookup below.
            intAxisNo = 0

            ' Slot 0 has its own enable flag, so it can run or idle independently of slot 1.
            If Thread0_go <> 1 Then GoTo loop_end

            ' Thread0_plus = 1 starts the cycle from abs1 or +rel, and any other value starts it
            ' from abs2 or -rel.
            If plusDirection = 1 Then
                ' Absolute two-point mode for slot 0. A selection other than 0 or 1 runs nothing
                ' and falls to the sleep.
                If intSelectedIndexa(intAxisNo) = 0 Then
                    ' Routes the first completed poll to the half that starts the abs1 leg.
                    nextLeg0 = 2
                    ' Stays here while in_move(0) is above 0. A write of 0 or less ends the cycle
                    ' at the next test of this condition.
                    Do While in_move(intAxisNo) > 0
                        Application.DoEvents()

                        ' A non-zero result means the axis is still busy, and the poll repeats at
                        ' once with no sleep.
                        motionDone0 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                        If motionDone0 = 0 And nextLeg0 = 2 Then
                            ' Example: entering with in_move(0) = 1 and a delay of 200 sleeps 200
                            ' ms, then promotes to 3 so the abs1 leg starts in the same poll.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then

                                ' Always true inside the enclosing test, so the sleep runs on
                                ' every pass through this path.
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    ' Re-reads in_move(0) after the dwell. A 0 written during the
                                    ' sleep is left alone, and the cycle ends without another leg.
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                ' Zero delay: 1 becomes 3 at once, so there is no pause at the end
                                ' point.
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            ' in_move(0) = 3 means a leg may start. The profile value then picks
                            ' the trapezoidal or S-curve start call.
                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg0 = 1
                                ' Claims the start. If in_move(0) no longer holds 3, the loop is
                                ' left and no move is issued on this pass.
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Trapezoidal absolute leg to abs1 for slot 0's axis.
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                ' Read right after the start, so the position is still near the
                                ' start point. Example: abs1 = 40 from position 10 records 1.
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                nextLeg0 = 1
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' S-curve absolute leg to abs1, with the extra s_vsacc and s_vsdec
                                ' arguments.
                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        ElseIf motionDone0 = 0 And nextLeg0 = 1 Then
                            ' Runs after the abs1 leg of slot 0 completes, with the same dwell
                            ' rules before the abs2 leg.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            ' Sets nextLeg0 back to 2 on success, so the abs2 completion returns
                            ' control to the abs1 half.
                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg0 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Leg to abs2 with the same speed and time settings as the abs1
                                ' leg.
                                PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                ' Example: from 40 back to abs2 = 10 reads a target below the
                                ' position, so -1 is recorded.
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                nextLeg0 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                                PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                                If dblCurrentTarget1 > dblCurrentPosition1 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        End If
                    Loop
                ElseIf intSelectedIndexa(intAxisNo) = 1 Then
                    ' Relative mode for slot 0, beginning with the +rel leg.
                    nextLeg0 = 2
                    Do While in_move(intAxisNo) > 0
                        Application.DoEvents()

                        motionDone0 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))


                        If motionDone0 = 0 And nextLeg0 = 2 Then
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg0 = 1
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' Forward relative leg. Example: rel = 30 from 5 ends at 35.
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                ' A positive rel records 1 here, and zero or negative rel records
                                ' -1.
                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                nextLeg0 = 1
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                End If
                            End If
                        ElseIf motionDone0 = 0 And nextLeg0 = 1 Then
                            ' Dwell before the return leg after the +rel leg of slot 0 finishes.
                            If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                    Dim curMove As Integer = in_move(intAxisNo)
                                    If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                                End If
                            ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                            End If

                            If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                                nextLeg0 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                ' The negated distance undoes the forward leg. With rel = 30 the
                                ' axis goes from 35 back to 5.
                                PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    ' The return leg records the opposite sign: -1 for rel = 30.
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                End If
                            ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                                nextLeg0 = 2
                                If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                                PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                                If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                                Else
                                    move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                                End If
                            End If
                        End If
                    Loop
                End If
            ElseIf intSelectedIndexa(intAxisNo) = 0 Then
                ' Slot 0 absolute cycle starting at abs2. The completion of each leg starts the
                ' other end.
                nextLeg0 = 1
                ' Same loop condition as the other branches. Only in_move(0) at 0 or less ends it.
                Do While in_move(intAxisNo) > 0
                    Application.DoEvents()

                    motionDone0 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                    If motionDone0 = 0 And nextLeg0 = 2 Then
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            ' In this ordering, the abs1 half runs second.
                            nextLeg0 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' abs1 leg, reached after each completed abs2 leg.
                            PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg0 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    ElseIf motionDone0 = 0 And nextLeg0 = 1 Then
                        ' First half in this ordering. It handles the initial poll and each
                        ' completion of the abs1 leg.
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg0 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' abs2 leg, the first leg of this ordering.
                            PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg0 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), dblCurrentTarget1)
                            PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), dblCurrentPosition1)
                            If dblCurrentTarget1 > dblCurrentPosition1 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    End If
                Loop
            ElseIf intSelectedIndexa(intAxisNo) = 1 Then
                ' Slot 0 relative cycle starting with -rel. Example: rel = 30 from 5 goes to -25
                ' first, then back to 5.
                nextLeg0 = 1
                Do While in_move(intAxisNo) > 0
                    Application.DoEvents()

                    motionDone0 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))

                    If motionDone0 = 0 And nextLeg0 = 2 Then
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg0 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' +rel leg, reached after each completed -rel leg.
                            PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg0 = 1
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            End If
                        End If
                    ElseIf motionDone0 = 0 And nextLeg0 = 1 Then
                        ' Handles the first poll and each completion of the +rel leg, then starts
                        ' the -rel leg.
                        If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
                            If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)))
                                Dim curMove As Integer = in_move(intAxisNo)
                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
                            End If
                        ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
                        End If

                        If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
                            nextLeg0 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' First leg here. With rel = 30 it moves -30 from wherever the axis
                            ' stands.
                            PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                ' Records -1 for a positive rel, since this leg moves the opposite
                                ' way.
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            End If
                        ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then
                            nextLeg0 = 2
                            If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do

                            ' S-curve form of the negated relative leg.
                            PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))

                            If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
                                move_direction(intChoiceAxisNoa(intAxisNo)) = (-1)
                            Else
                                move_direction(intChoiceAxisNoa(intAxisNo)) = 1
                            End If
                        End If
                    End If
                Loop
            End If
' Reached when slot 0 is disabled or paused, when its selection matches no mode, and after an
' inner loop ends.
loop_end:
            ' Idle wait between passes. The next enabled pass resets nextLeg0, so a restarted
            ' cycle again begins from the end chosen by Thread0_plus.
            System.Threading.Thread.Sleep(100)
        End While


    End Sub

End Class
