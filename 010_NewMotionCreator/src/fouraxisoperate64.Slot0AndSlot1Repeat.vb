Partial Friend Class fouraxisoperate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Same as Thread_repeat_mode_1, for slot 0 (in_move(0), Thread0_go, Thread0_plus).
    ''' </summary>
    Public Sub Thread_repeat_mode_0()
        ' As a Static local of an instance method, nextLeg lives as long as the form instance and
        ' is shared by every call of this method on it, so only one thread may run this method per
        ' instance. Thread_repeat_mode_1 has its own nextLeg, which is why the two slots can be on
        ' different legs at the same time. Once a run has started it only ever holds 1 or 2.
        Static nextLeg As Integer
        ' Also Static, but B_8164_motion_done overwrites it on every poll before it is read, so
        ' the value it keeps between passes is never used.
        Static motionDone As Integer
        Dim plusDirection As Integer
        ' targetPos and currentPos are only compared in the absolute branches. The relative
        ' branches record the direction from the sign of the distance and leave them untouched.
        ' Because the method never returns, both keep the readings of the last absolute leg
        ' between passes.
        Dim targetPos As Double
        ' ScanDevice indexes the per-slot arrays in_move, intSelectedIndexa and intChoiceAxisNoa.
        ' Every axis parameter array and move_direction are indexed by the axis number read from
        ' intChoiceAxisNoa(ScanDevice).
        Dim ScanDevice As Integer
        Dim currentPos As Double

' Head1 is the only loop target, and each pass runs from here down to the GoTo at the end. There
' is no Return, no Exit Sub and no error handler, so the method ends only when a call inside
' throws, for example CInt on a delay too large for Integer.
Head1:
        ' DoEvents runs once here per pass and again on every poll inside a run. Any handler it
        ' dispatches on this thread may change Thread0_go, Thread0_plus, in_move or the parameter
        ' arrays before they are read below.
        Application.DoEvents()
        ' Save_Config_Click sets bolInRWData to True for the whole save and clears it in its
        ' Finally block. This is the only place it is tested, so it holds back the start of a run,
        ' but a run already inside the Do While below keeps polling and starting legs while the
        ' save goes on.
        If bolInRWData = False Then



            ' Thread0_plus must already hold the wanted value when the pass that first sees
            ' Thread0_go = 1 begins, because it is sampled here and the Select below picks the
            ' first leg from this copy.
            plusDirection = Thread0_plus

            ' A single pass with ScanDevice = 0. Slot 0's entries belong to this method and slot
            ' 1's to Thread_repeat_mode_1. If intChoiceAxisNoa(0) and intChoiceAxisNoa(1) hold the
            ' same axis number, both methods issue moves to that one axis and both write its
            ' move_direction entry.
            For ScanDevice = 0 To 0


                ' Only the exact value 1 enables the scan. Thread0_go is not changed here, so
                ' after a run ends with in_move(0) at 0, each later pass still reaches the Do
                ' While, finds its test false at once and falls through to the 50 ms sleep. A new
                ' run begins on the first pass after in_move(0) is set above 0 again.
                If Thread0_go = 1 Then 'When thread0 is ready
                    ' Both Cases contain the same branch code and differ only in the nextLeg seed.
                    ' Worked example with abs1 = 0 and abs2 = 1000: Thread0_plus = 1 gives legs 0,
                    ' 1000, 0 and so on, while Thread0_plus = 0 gives 1000, 0, 1000. In relative
                    ' mode with rel = 500, the first gives +500, -500 and the second gives -500,
                    ' +500.
                    Select Case plusDirection
                        Case 1

                            ' intSelectedIndexa(0) is tested once, before the loop, so switching
                            ' between absolute (0) and relative (1) during a run does not change
                            ' the running loop. The new mode is used by the next run.
                            If (intSelectedIndexa(ScanDevice) = 0) Then
                                ' nextLeg names the branch that handles the next finished move,
                                ' not a position. In this absolute loop, 2 means the next leg goes
                                ' to abs1 and 1 means it goes to abs2.
                                nextLeg = 2

                                ' The loop leaves only through this test or through the Exit Do
                                ' after a failed claim, so lowering in_move(0) to 0 is how a run
                                ' is ended. No stop command is issued here, so this code does not
                                ' cut short the leg already under way. It only withholds further
                                ' legs.
                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    ' The axis number is looked up through intChoiceAxisNoa(0) on
                                    ' every poll and in every call below, so changing that entry
                                    ' during a run sends the next polls and legs to the new axis.
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    ' VB's And evaluates both sides, and nextLeg is always 1 or 2
                                    ' inside a run, so a poll with motionDone = 0 enters exactly
                                    ' one of the two branches.
                                    If motionDone = 0 And nextLeg = 2 Then
                                        ' The delay is held in milliseconds, as
                                        ' Move_Delay_1_TextChanged writes it. Typing 0.5 stores
                                        ' 500, so after each finished leg this thread sleeps 500
                                        ' ms before the next leg is claimed.
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                ' During this sleep nothing in this method polls or
                                                ' pumps messages. A change made to in_move(0)
                                                ' meanwhile is seen only when the sleep returns, by
                                                ' the test on the next line.
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                ' Only 0 blocks the change. A negative value, or any
                                                ' other nonzero value set during the sleep, is
                                                ' replaced by 3, and the claim below then starts the
                                                ' next leg.
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' CompareExchange turns 1 into 3 in one atomic step
                                            ' and leaves any other value as it is, so a 0 written
                                            ' by another thread between the test above and this
                                            ' call survives. Its return value is not needed
                                            ' because the next test reads in_move(0) afresh.
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        ' A positive in_move(0) other than 1 and 3, such as 2,
                                        ' matches neither the delay step nor either start, so the
                                        ' loop keeps polling without moving the axis until
                                        ' in_move(0) changes. The profile is read from this axis's
                                        ' entry at every leg. If Vel_T_Curve_1 (0) or
                                        ' Vel_S_Curve_1 (1) writes that entry during a run, the
                                        ' next leg uses the other call.
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' nextLeg is flipped before the claim. If the claim
                                            ' fails, the loop exits and the flipped value is never
                                            ' read in this run.
                                            nextLeg = 1 'zta
                                            ' CompareExchange returns the value it found. Anything
                                            ' but 3 means in_move(0) changed after the test above,
                                            ' for example to 0, and the loop is left without
                                            ' sending the move. On success, in_move(0) is already
                                            ' 1 before the command is issued.
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The target abs1, both speeds and both ramp times are
                                            ' read from this axis's arrays at the moment of the
                                            ' call. Values edited in the form during a run
                                            ' therefore take effect from the next leg on.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            ' The direction test compares what these two calls
                                            ' leave in targetPos and currentPos. Worked example:
                                            ' starting from -50 toward abs1 = 300 records 1, and
                                            ' starting from 300 toward -50 records -1.
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            ' move_direction is indexed by axis number, so it
                                            ' holds the direction of the latest leg started on
                                            ' that axis by whichever slot issued it.
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The S-curve form of the abs1 leg takes the same six
                                            ' arguments as the trapezoid call plus s_vsacc and
                                            ' s_vsdec, in that order, all from this axis's
                                            ' entries.
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        ' This second branch is reached when the last leg went to
                                        ' abs1. Its delay and claim steps match the first branch,
                                        ' so the same pause comes before the leg back to abs2 as
                                        ' before the leg to abs1.
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' Setting 2 closes the cycle. After this leg finishes,
                                            ' the first branch runs again and the axis heads back
                                            ' to abs1, so a run alternates abs1 and abs2 for as
                                            ' long as in_move(0) stays positive.
                                            nextLeg = 2 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' Leg to abs2. With abs1 = 0, abs2 = 1000 and the axis
                                            ' resting at 0, the target 1000 is above the position
                                            ' read just after, so move_direction records 1.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    End If

                                Loop
                            ElseIf intSelectedIndexa(ScanDevice) = 1 Then
                                ' In relative mode the same in_move states and delay steps drive a
                                ' pair of legs of +rel and -rel instead of two absolute targets.
                                nextLeg = 2

                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The distance itself is passed, so the sign of rel
                                            ' decides the recorded direction without any target or
                                            ' position read. rel is read at each leg, so when
                                            ' Distance1_TextChanged writes this axis's entry
                                            ' during a run, the next leg uses the new size.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            ' Worked example: rel = -300 moves by -300 on this leg
                                            ' and records -1, and the return leg moves +300 and
                                            ' records 1.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' (-1) * rel gives the return distance, so rel = -300
                                            ' becomes +300 for this leg.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            ' The recorded direction is the opposite of the first
                                            ' leg's: a positive rel records -1 here and a negative
                                            ' rel records 1.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        End If
                                    End If

                                Loop
                            End If

                        ' Any Thread0_plus other than exactly 1, including 0 and negative values,
                        ' lands here.
                        Case Else

                            If (intSelectedIndexa(ScanDevice) = 0) Then
                                ' Seed 1 sends the first leg to abs2 instead of abs1. Every leg
                                ' after the first follows the same alternation as in Case 1.
                                nextLeg = 1

                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' This is the same abs1 trapezoid leg as in Case 1. In
                                            ' this Case it is the second leg of the run, after the
                                            ' axis has first gone to abs2.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' In this Case the abs2 trapezoid leg is the first leg
                                            ' of every run.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    End If

                                Loop
                            ElseIf intSelectedIndexa(ScanDevice) = 1 Then
                                ' Seed 1 makes the first relative leg -rel. With rel = 500 the run
                                ' moves -500, +500, -500 and so on.
                                nextLeg = 1

                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' This -rel leg comes first in this Case. With rel =
                                            ' 500 it moves -500 and records -1.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        End If
                                    End If

                                Loop
                            End If

                    End Select
                End If
            Next ScanDevice
        End If

        ' The sleep also runs once after a run ends or a claim fails, so at least 50 ms pass
        ' before the loop can enter a new run. Nothing in this method waits on a signal, so
        ' starting and stopping are seen only by polling.
        System.Threading.Thread.Sleep(50)

        ' Jumping back instead of returning keeps the Dim locals alive across passes and keeps
        ' this method on its thread for good.
        GoTo Head1

    End Sub
    ''' <summary>
    ''' Runs forever: each pass ends with a 50 ms sleep and a jump back to Head1, so it needs a
    ''' thread of its own. nextLeg is set again before every polling loop, so no leg order
    ''' carries over from an earlier run.
    ''' </summary>
    Public Sub Thread_repeat_mode_1()
        ' nextLeg has Static storage separate from the nextLeg in Thread_repeat_mode_0, so slot 1
        ' keeps its own alternation. It lives as long as this form instance and would be shared by
        ' a second thread running this method on it.
        Static nextLeg As Integer
        Static motionDone As Integer
        Dim plusDirection As Integer
        Dim targetPos As Double
        Dim ScanDevice As Integer
        Dim currentPos As Double

' Every GoTo at the end lands here, so Thread1_go, Thread1_plus and bolInRWData are read afresh on
' each pass. When idle, that happens about every 50 ms, and after a run ends it happens once the
' sleep is over.
Head1:
        ' Messages are pumped before each pass and on every poll, so the form keeps handling input
        ' while this loop runs.
        Application.DoEvents()
        ' While bolInRWData is True the pass issues no commands and only sleeps before checking
        ' again.
        If bolInRWData = False Then

            ''''''Cotroler 1

            ''''''The plusDirection'value compares to Thread1_plus

            plusDirection = Thread1_plus

            ' Only device 1 is scanned. The per-device arrays need index 1, and the axis parameter
            ' arrays are indexed by the axis number held in intChoiceAxisNoa(1).
            For ScanDevice = 1 To 1

                'Go command

                If Thread1_go = 1 Then 'When thread1 is ready
                    ' The Case only picks the first leg. With 1, nextLeg starts at 2, so the
                    ' axis first goes to abs1 or by +rel. With any other value it starts at 1, so
                    ' it first goes to abs2 or by -rel. Because the value is copied once per pass,
                    ' changing Thread1_plus during a run takes effect only on the next run.
                    Select Case plusDirection
                        ' This Case matches only when plusDirection is exactly 1. Case 1 and Case
                        ' Else hold identical branch code, and Thread_repeat_mode_0 repeats it for
                        ' slot 0, so a change to a move call has to be made in each copy to keep
                        ' all legs alike.
                        Case 1

                            ' 0 moves between the two absolute positions and 1 moves back and
                            ' forth by the relative distance. Any other value does nothing in this
                            ' pass.
                            If (intSelectedIndexa(ScanDevice) = 0) Then
                                ' In this absolute loop, 2 means the next leg heads to abs1. With
                                ' abs1 = 200 and abs2 = -200 the run goes 200, -200, 200 and so
                                ' on.
                                nextLeg = 2

                                ' in_move works as a small state: 1 means a move was issued and
                                ' the loop is waiting for it to finish, and 3 means the next leg
                                ' may start. Any value of 0 or less ends the loop. If in_move is
                                ' already 3 on entry, the first leg starts without waiting for the
                                ' delay.
                                Do While in_move(ScanDevice) > 0

                                    ' DoEvents runs before motion_done on each poll. Whatever a
                                    ' dispatched handler writes to in_move(1) or the axis arrays
                                    ' is seen by the tests just below in the same poll.
                                    Application.DoEvents()
                                    ' The branches below act only when this returns 0. Any other
                                    ' value leaves the state as it is, and the loop polls again at
                                    ' once.
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    ' nextLeg flips only when a leg is claimed. Polls that find
                                    ' the axis done but claim nothing keep entering this same
                                    ' branch until a leg starts or in_move(1) drops to 0.
                                    If motionDone = 0 And nextLeg = 2 Then
                                        ' With a negative delay neither branch matches, so in_move
                                        ' stays 1 and no further leg is ever started. The loop
                                        ' then keeps polling until in_move is cleared.
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                ' The delay is in milliseconds. CInt rounds half to
                                                ' even, so 2.5 sleeps 2 ms and 2.6 sleeps 3 ms. A
                                                ' value above Int32.MaxValue throws
                                                ' OverflowException.
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                ' A stop that clears in_move during the sleep must
                                                ' not be overwritten with 3. Otherwise one more leg
                                                ' would start after the stop.
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' With no delay, one finished poll moves in_move(1)
                                            ' from 1 to 3 here and claims the next leg a few lines
                                            ' below. Legs therefore follow one another with no gap
                                            ' beyond one poll.
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        ' Profile 0 uses the trapezoid call and 1 uses the S-curve
                                        ' call. With any other profile, in_move stays at 3 and
                                        ' nothing moves until in_move is cleared.
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' nextLeg is flipped before the start, so the
                                            ' next finished move takes the other branch and heads
                                            ' for the other end.
                                            nextLeg = 1 'zta
                                            ' Setting 1 again makes the next finish wait for the
                                            ' delay before the following leg.
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' If abs1 equals where the axis already is, the leg
                                            ' still counts as a leg. The next finished poll goes
                                            ' on to abs2 as usual, after the delay.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            ' Both positions are read right after the start, while
                                            ' the axis is still near where it began. Read after
                                            ' the move, the target and position would be equal and
                                            ' always give -1. Example: at 0 heading to 1000 gives
                                            ' 1, and at 1000 heading to 0 gives -1. A target equal
                                            ' to the current position also gives -1.
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            ' The S-curve branch uses the same nextLeg flip and
                                            ' claim as the trapezoid branch above. Only the start
                                            ' call and its two extra arguments differ.
                                            nextLeg = 1 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' This call is reached for axes whose profile entry is
                                            ' 1, which Vel_S_Curve_1_CheckedChanged writes for the
                                            ' axis chosen on panel 1. s_vsacc and s_vsdec are read
                                            ' at this leg like the other arguments.
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        ' This second branch is entered once the leg to abs1 has
                                        ' finished. Its delay step is the same as the first
                                        ' branch's, so the pause comes before every leg in both
                                        ' directions.
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            ' Flipping back to 2 makes the run alternate for as
                                            ' long as in_move(1) stays positive. Nothing counts
                                            ' the legs, so there is no limit on their number.
                                            nextLeg = 2 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' With abs1 = 200 and abs2 = -200, this leg starts
                                            ' near 200 and heads to -200, so the direction check
                                            ' below records -1.
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    End If

                                Loop
                            ElseIf intSelectedIndexa(ScanDevice) = 1 Then
                                ' Relative mode: a seed of 2 makes the first leg +rel.
                                nextLeg = 2

                                ' This loop uses the same in_move states as the absolute loop
                                ' above. Only the start calls and the way the direction is
                                ' recorded differ.
                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The signed distance rel is passed rather than a
                                            ' target, so no get_target_pos or get_position call is
                                            ' made, and targetPos and currentPos keep their old
                                            ' values.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            ' The direction comes from the sign of rel alone. A
                                            ' rel of 0 records -1 here and 1 on the return leg.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The S-curve relative leg is chosen when this axis's
                                            ' profile is 1. It passes rel plus the same speeds,
                                            ' ramp times and two S-curve values as the absolute
                                            ' S-curve call.
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        ' In this return-leg branch, after the +rel leg finishes,
                                        ' the code waits the same delay and then issues -rel.
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' The return leg is the same distance negated, so the
                                            ' axis ends each pair where it started. Example: rel =
                                            ' 500 moves +500 and then -500, recording 1 and then
                                            ' -1.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' S-curve return leg. With rel = -120, the distance
                                            ' passed is +120 and the direction recorded below is
                                            ' 1.
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        End If
                                    End If

                                Loop
                            End If

                        ' Same as Case 1 except for the starting value of nextLeg, which puts
                        ' the abs2 or -rel leg first.
                        Case Else

                            ' Case Else is reached for any Thread1_plus other than 1, including 0
                            ' and negative values. The absolute and relative loops below match
                            ' Case 1 line for line apart from their seeds.
                            If (intSelectedIndexa(ScanDevice) = 0) Then
                                ' A seed of 1 makes the first leg go to abs2.
                                nextLeg = 1

                                ' With abs1 = 200, abs2 = -200 and seed 1, this loop goes -200,
                                ' 200, -200 and so on.
                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1 'zsa
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs1(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2 'zta
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_ta_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_abs2(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            'add it to judge move direction
                                            B_8164_get_target_pos(intChoiceAxisNoa(ScanDevice), targetPos)
                                            B_8164_get_position(intChoiceAxisNoa(ScanDevice), currentPos)
                                            If targetPos > currentPos Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    End If

                                Loop
                            ElseIf intSelectedIndexa(ScanDevice) = 1 Then
                                ' A seed of 1 makes the first leg -rel.
                                nextLeg = 1

                                ' With rel = 500 and seed 1, the legs go -500, +500, -500, and the
                                ' recorded directions follow as -1, 1, -1.
                                Do While in_move(ScanDevice) > 0

                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa(ScanDevice))

                                    If motionDone = 0 And nextLeg = 2 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then
                                        If in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) > 0 Then
                                            If Not Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                                System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(ScanDevice))))
                                                If Not in_move(ScanDevice) = 0 Then in_move(ScanDevice) = 3
                                            End If
                                        ElseIf in_move(ScanDevice) = 1 And Single_axis_move_delay(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 3, 1)
                                        End If
                                        If in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            ' First leg of this Case's relative run. With rel =
                                            ' -80 the distance passed is +80, so the direction
                                            ' below records 1.
                                            B_8164_start_tr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        ElseIf in_move(ScanDevice) = 3 And Single_axis_move_profile(intChoiceAxisNoa(ScanDevice)) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(ScanDevice), 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa(ScanDevice), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_min(intChoiceAxisNoa(ScanDevice)), Single_axis_move_speed_max(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_acc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_time_dec(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsacc(intChoiceAxisNoa(ScanDevice)), Single_axis_move_s_vsdec(intChoiceAxisNoa(ScanDevice)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(ScanDevice)) > 0 Then 'positive direction
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(ScanDevice)) = 1
                                            End If
                                        End If
                                    End If

                                Loop
                            End If

                    End Select
                End If
            Next ScanDevice
        End If

        ' Paces the outer loop when idle or stopped, so it checks for a new run every 50 ms.
        System.Threading.Thread.Sleep(50)

        ' The jump keeps this method running on its thread for good. Because the method never
        ' returns, Dim locals such as targetPos keep their values across passes.
        GoTo Head1

    End Sub

End Class
