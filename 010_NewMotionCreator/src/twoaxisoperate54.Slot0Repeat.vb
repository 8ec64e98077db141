Partial Class twoaxisoperate54
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs forever and never returns. Every 100 ms it checks whether a run is enabled, then moves
    ''' slot 0's axis back and forth: wait until the card reports the axis at rest, wait the delay,
    ''' start the opposite stroke, record its direction. This repeats until in_move(0) drops to 0.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        '單軸獨立運動

        Dim intLoop As Integer
        ' Copied from Thread0_plus once per outer pass, before any run starts, so a change to
        ' Thread0_plus during a run has no effect until the inner loop ends. A value of 1 picks
        ' the branch whose first stroke goes to abs1 or by +rel. Any other value picks the branch
        ' that starts at abs2 or by -rel.
        Dim plusDirection As Integer
        ' Holds which stroke comes next: 2 sends the axis to abs1 or by
        ' +rel, 1 to abs2 or by -rel. It is set before every run, so the value Static keeps
        ' between calls is never used.
        Static nextLeg As Integer
        ' Overwritten by the motion_done call at the top of every poll before it is read, so the
        ' value Static keeps from an earlier call never matters.
        Static motionDone As Integer
        ' Filled by the card's get_target_pos and get_position calls right after each absolute
        ' stroke starts. Only the absolute branches read them; the relative branches take
        ' direction from the sign of rel instead.
        Dim db_current_pos, db_target_pos As Double

        ' Has no exit, so the thread returns here after every run. Every flag is read afresh on
        ' each pass, so a run that other code arms by setting Thread0_go and in_move(0) is picked
        ' up within about one 100 ms sleep.
        Do
            ' Keeps the thread's window messages processed. The loop yields only here, in the poll
            ' loops and in the 100 ms sleep.
            Application.DoEvents()
            ' While bolInRWData is True the whole pass is skipped and only the 100 ms sleep runs,
            ' so no run can begin. A run already inside an inner loop carries on, because the flag
            ' is not checked there.
            If bolInRWData = False Then

                'thread 0 :組合motion 邏輯 CH 0~3
                plusDirection = Thread0_plus

                ' Only slot 0 is ever driven; intLoop stays 0 throughout.
                intLoop = 0

                ' Any value other than 1 leaves the thread idle. If Thread0_go stays 1 after
                ' in_move(0) has dropped to 0, each pass still enters here, resets nextLeg and
                ' reaches an inner loop whose condition fails at once, so the pass costs little
                ' more than the sleep.
                If Thread0_go = 1 Then

                    ' plusDirection only decides which endpoint or sign the first stroke of a run
                    ' uses. In both branches the strokes still alternate after that.
                    If plusDirection = 1 Then    'add 1
                        ' intSelectedIndexa(0) is read once per run. A value of 0 gives absolute
                        ' strokes between abs1 and abs2, 1 gives relative strokes of rel and -rel,
                        ' and any other value starts nothing. Switching it mid-run only applies to
                        ' the next run.
                        If intSelectedIndexa(intLoop) = 0 Then '絕對式
                            ' Starting at 2 makes the first stroke of this run go to abs1.
                            nextLeg = 2 'abs

                            ' in_move(0) must already be 1 or 3 when the run begins. With 1 the
                            ' delay is taken before the first stroke; with 3 the first stroke
                            ' starts as soon as the axis is at rest.
                            Do While in_move(intLoop) > 0
                                ' The poll loop has no sleep of its own. While the axis moves, it
                                ' calls motion_done back to back with only DoEvents between calls.
                                Application.DoEvents()

                                ' Only a return of 0 is treated as the axis at rest. Any other
                                ' value means the stroke is still running and the loop polls
                                ' again.
                                motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intLoop))

                                ' Example with in_move(0) = 1, a delay of 500 and profile 0. The
                                ' first poll finds the axis at rest, sleeps 500 ms and sets
                                ' in_move to 3. In the same pass it flips nextLeg to 1, puts
                                ' in_move back to 1 and starts the stroke to abs1. Polls during
                                ' the stroke see a non-zero motion_done and do nothing. Once it
                                ' returns 0, the nextLeg = 1 branch takes the delay again and
                                ' starts the stroke to abs2.
                                If motionDone = 0 And nextLeg = 2 Then
                                    ' in_move of 1 with the axis at rest means the stroke just
                                    ' finished. The pause therefore always falls between strokes,
                                    ' never during motion.
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        ' Reached only with a delay above 0. A negative delay
                                        ' matches neither this branch nor the zero-delay one
                                        ' below, so in_move stays 1 and no stroke starts. Polling
                                        ' then goes on until other code changes in_move(0).
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            ' If in_move was cleared while waiting, it is left at
                                            ' 0. Then neither start branch fires and the loop
                                            ' ends.
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                ' Setting 3 here lets the start check just below
                                                ' fire in this same pass, without another poll of
                                                ' the card. The axis was at rest when motion_done
                                                ' was read before the sleep.
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        ' With no delay, in_move moves from 1 to 3 only if it
                                        ' still holds 1. A 0 written by other code in the meantime
                                        ' is left alone, so no stroke starts and the loop ends.
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    ' Profile 0 starts a trapezoidal move with start_ta_move and
                                    ' profile 1 an S-curve move with start_sa_move. Any other
                                    ' profile value leaves in_move at 3 with nothing started.
                                    ' Every later poll that finds the axis at rest then tries
                                    ' again without moving it.
                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        ' Flipping nextLeg before starting makes the next
                                        ' completed stroke go to the other endpoint. in_move goes
                                        ' back to 1 so that completion triggers the delay again.
                                        nextLeg = 1
                                        ' Claims the start atomically: in_move goes from 3 to 1
                                        ' only if it still holds 3. If other code has already
                                        ' cleared it, the inner loop is left before any stroke is
                                        ' sent. nextLeg has already flipped by then, but that does
                                        ' not carry over, because every run sets nextLeg again.
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' All motion settings come from per-axis arrays indexed by
                                        ' the card axis number intChoiceAxisNoa(0), not by the
                                        ' slot. They are read again for each stroke, so edits to
                                        ' positions, speeds, times, profile or delay take effect
                                        ' at the next stroke of a running cycle.
                                        PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs1(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        ' Target and position are read right after the start call,
                                        ' while the axis is still near the stroke's start point.
                                        ' If it already sits at the target the values are equal
                                        ' and the direction comes out -1.
                                        If db_target_pos > db_current_pos Then
                                            ' Example: abs1 = 100 with the axis at 0 gives target
                                            ' 100 > 0 and direction 1. The following stroke to
                                            ' abs2 = 0 starts from 100 and gives -1.
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        ' Same order as the trapezoidal case: nextLeg flips and
                                        ' in_move is claimed before the start call, so a failed
                                        ' claim sends nothing to the card.
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' The S-curve start takes the same arguments as the
                                        ' trapezoidal one, plus the axis's values from
                                        ' Single_axis_move_s_vsacc and Single_axis_move_s_vsdec.
                                        PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs1(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        ' Direction for the S-curve stroke is worked out the same
                                        ' way, from the target and position read just after the
                                        ' start.
                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    ' Same steps with the roles swapped: this stroke ends at abs2
                                    ' and sets nextLeg back to 2.
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' Blocks this thread for the whole delay. A clear of
                                            ' in_move(0) during it is only noticed by the check
                                            ' that follows.
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))

                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                ' Lets the stroke to abs2 below start in this same
                                                ' pass.
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        ' Without a delay, the stroke back to abs2 starts in the
                                        ' same poll that first sees the axis at rest.
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Same parameters as the abs1 stroke except the target,
                                        ' which is the axis's abs2.
                                        PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs2(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))

                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        ' If abs1 and abs2 are equal, every stroke after the first
                                        ' finds the target equal to the position and records -1.
                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' S-curve stroke to abs2. After it nextLeg is 2 again, so
                                        ' the cycle goes abs1, abs2, abs1 and so on until
                                        ' in_move(0) reaches 0.
                                        PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs2(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If
                                End If
                            Loop
                        ElseIf intSelectedIndexa(intLoop) = 1 Then '相對式
                            ' Starting at 2 makes the first relative stroke go by +rel.
                            nextLeg = 2
                            ' Same polling and delay handling as the absolute loop; only the start
                            ' calls and the way direction is found differ.
                            Do While in_move(intLoop) > 0
                                Application.DoEvents()

                                ' Read once per poll. The delay and start decisions in this pass
                                ' both rely on this one reading.
                                motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intLoop))

                                If motionDone = 0 And nextLeg = 2 Then
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    ' Profile 0 uses start_tr_move and profile 1 start_sr_move.
                                    ' Both take rel as a distance rather than the abs1 and abs2
                                    ' endpoints used above.
                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Example: rel = 30 with profile 0 starts a move of +30
                                        ' and records direction 1. The next finished stroke then
                                        ' starts -30.
                                        PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            ' Direction follows the sign of rel, not positions
                                            ' read from the card. A rel of 0 gives -1 here and 1
                                            ' on the return stroke.
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' S-curve relative stroke with the same distance, speeds
                                        ' and times, plus the axis's two S-curve values.
                                        PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    ' Return leg of the relative cycle. After the delay, the
                                    ' distance sent is the negative of rel, so each pair of
                                    ' strokes sends +rel and then -rel.
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    ' Here too the claim and the nextLeg flip come before the
                                    ' start call, so a stroke whose claim fails is never sent.
                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' The return stroke negates the distance. For example, rel
                                        ' = -20 gives a first stroke of -20 with direction -1,
                                        ' then +20 with direction 1.
                                        PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intLoop), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            ' Reverse of the first stroke's direction: with rel >
                                            ' 0 this stroke goes by a negative distance, so it
                                            ' records -1.
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        ' After the S-curve return stroke nextLeg is 2 again, so
                                        ' the next finished stroke goes by +rel once more.
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intLoop), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                    Else ' the latter motion

                        ' Starting at 1 makes the first stroke go to abs2; otherwise this branch
                        ' repeats the absolute loop above.
                        If intSelectedIndexa(intLoop) = 0 Then '絕對式
                            ' Example with abs1 = 100, abs2 = 0 and the axis at 100: the first
                            ' stroke goes to 0 with direction -1, and the next goes to 100 with
                            ' direction 1.
                            nextLeg = 1

                            ' From here the loop body matches the absolute loop of the
                            ' plusDirection = 1 branch; only the starting value of nextLeg
                            ' differs.
                            Do While in_move(intLoop) > 0
                                Application.DoEvents()

                                motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intLoop))


                                ' Reached on the second stroke of this run and on every second one
                                ' after, since the run began with nextLeg at 1.
                                If motionDone = 0 And nextLeg = 2 Then
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            ' If in_move(0) was cleared during the delay it stays
                                            ' 0. Neither start branch fires, and the loop ends
                                            ' before the stroke to abs1.
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Stroke to abs1. Flipping nextLeg to 1 just before sends
                                        ' the following stroke back to abs2.
                                        PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs1(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        ' S-curve counterpart of the abs1 stroke just above, with
                                        ' the same claim-then-start order.
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs1(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    ' First branch taken in this run. If in_move(0) was armed as
                                    ' 1, the delay comes before the opening stroke to abs2. If it
                                    ' was armed as 3, the stroke starts on the first poll that
                                    ' finds the axis at rest.
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Opening stroke of this run, to the axis's abs2. The
                                        ' target and position read just after it decide the
                                        ' recorded direction.
                                        PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs2(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' S-curve stroke to abs2. The nextLeg of 2 set above makes
                                        ' the next finished stroke go to abs1.
                                        PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_abs2(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷
                                        PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intLoop), db_target_pos)
                                        PCI_8154.B_8154_get_position(intChoiceAxisNoa(intLoop), db_current_pos)

                                        If db_target_pos > db_current_pos Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If

                                End If
                            Loop
                        ElseIf intSelectedIndexa(intLoop) = 1 Then '相對式
                            ' Starting at 1 makes the first relative stroke go by -rel, then +rel.
                            nextLeg = 1
                            ' Same loop body as the relative loop of the plusDirection = 1 branch,
                            ' entered with nextLeg at 1, so the order of distances is reversed.
                            Do While in_move(intLoop) > 0
                                Application.DoEvents()

                                motionDone = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intLoop))

                                ' Second stroke of the run and every second one after; the
                                ' distance sent here is +rel.
                                If motionDone = 0 And nextLeg = 2 Then
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    ' In this run the +rel strokes come second, fourth and so on,
                                    ' after the opening -rel stroke.
                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Example: rel = 50 gives -50 with direction -1 as the
                                        ' opening stroke, then +50 here with direction 1.
                                        PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intLoop), Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    ' Opening branch of this run; its strokes send -rel.
                                    If in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(intLoop)) <> 0 Then
                                            ' 作延遲時間行程
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(intLoop)))
                                            If in_move(intLoop) = 0 Then
                                                '有error
                                            Else
                                                in_move(intLoop) = 3
                                            End If
                                        End If
                                    ElseIf in_move(intLoop) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intLoop)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(intLoop), 3, 1)
                                    End If

                                    If in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 0 Then  '梯形
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' Sends -rel. With rel < 0 the distance is positive, and
                                        ' the direction recorded below is 1.
                                        PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intLoop), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        End If
                                    ElseIf in_move(intLoop) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intLoop)) = 1 Then  'S行程
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(intLoop), 1, 3) <> 3 Then Exit Do
                                        ' S-curve version of the -rel stroke. The nextLeg of 2 set
                                        ' just before makes the next finished stroke send +rel.
                                        PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intLoop), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_min(intChoiceAxisNoa(intLoop)), Single_axis_move_speed_max(intChoiceAxisNoa(intLoop)), Single_axis_move_time_acc(intChoiceAxisNoa(intLoop)), Single_axis_move_time_dec(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intLoop)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intLoop)))
                                        'choice 方向判斷

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(intLoop)) > 0 Then
                                            move_direction(intChoiceAxisNoa(intLoop)) = -1
                                        Else
                                            ' Also taken when rel is 0, since only rel > 0 picks
                                            ' -1.
                                            move_direction(intChoiceAxisNoa(intLoop)) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                    End If
                End If
            End If
            ' Also runs after a run ends and while idle or paused, so the outer loop never spins
            ' at full speed.
            System.Threading.Thread.Sleep(100) '毫秒
        Loop

    End Sub

End Class
