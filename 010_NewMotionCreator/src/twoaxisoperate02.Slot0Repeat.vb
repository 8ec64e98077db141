Imports Microsoft.Win32
Imports MotionCreatorPro
Partial Friend Class twoaxisoperate02
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Cycles slot 0 only. The outer Do has no exit, so this call never returns. It pumps messages
    ''' with DoEvents and sleeps 50 ms on every outer pass.
    ''' </summary>
    Public Sub Thread_repeat_mode_0()

        ' Passed to B_8102_get_position just after an absolute leg starts and then compared with
        ' targetPos. Relative legs neither read nor set it, and its value does not leave this
        ' method.
        Dim currentPos As Double
        ' Passed to B_8102_get_target_pos in the same step. Only its comparison with currentPos is
        ' used, and that decides the sign written to move_direction for absolute legs.
        Dim targetPos As Double

        ' Only the value 1 selects the blocks that begin toward abs1 or +rel. A value of 0, -1 or
        ' anything else selects the Else blocks, which begin toward abs2 or -rel.
        Dim plusDirection As Integer

        ' It is always 0 here. It indexes the per-slot arrays directly, while the axis arrays are
        ' reached through intChoiceAxisNoa(thread_axis_no), so the slot and the axis number can
        ' differ.
        Dim thread_axis_no As Integer

        ' Static keeps these between calls on the same form instance. nextLeg = 2 sends the
        ' next leg to abs1 or +rel, and 1 sends it to abs2 or -rel.
        Static motionDone As Integer    'new dim 20091009
        ' Each of the four cycle blocks assigns nextLeg just before its While. The first leg of a
        ' cycle is therefore fixed by Thread0_plus and the mode, not by where the previous cycle
        ' stopped.
        Static nextLeg As Integer      'new dim 20091009

        ' One pass runs at most one cycle. A pass that enters a While stays inside it for as long
        ' as in_move(0) is positive, so the 50 ms pacing applies only between cycles and not
        ' between polls.
        Do


            ' Processes pending window messages on this thread before any flag is read. Handlers
            ' run from here can change bolInRWData, Thread0_go, Thread0_plus or in_move before
            ' this pass tests them.
            Application.DoEvents()

            ' This flag is checked only here, before a cycle begins. Once the inner While is
            ' running, setting it True does not pause the motion.
            If (bolInRWData = False) Then


                ' Copied once per outer pass, so a change to Thread0_plus mid-cycle takes effect
                ' only after in_move(0) drops to 0 and a new cycle starts.
                plusDirection = Thread0_plus
                ' in_move, intSelectedIndexa and intChoiceAxisNoa are indexed by this slot. Every
                ' Single_axis_move_* array and move_direction is indexed by the axis number
                ' intChoiceAxisNoa(0), so those arrays must be long enough to hold that index.
                thread_axis_no = 0

                ' Thread0_go is read only at this point. Once a cycle is running, clearing it has
                ' no effect, and the cycle ends only through in_move(0).
                If Thread0_go = 1 Then
                    ' Example: Thread0_plus = 1 with mode 0 gives abs1, abs2, abs1 and so on.
                    ' Thread0_plus = 0 with mode 0 gives abs2, abs1, abs2 and so on.
                    If plusDirection = 1 Then
                        ' 0 selects absolute cycling between abs1 and abs2, and 1 selects relative
                        ' cycling. Any other value starts nothing and the pass just sleeps.
                        If intSelectedIndexa(thread_axis_no) = 0 Then 'new 20091009
                            ' Example with in_move(0) = 3 on entry, profile 0 and delay 500. The
                            ' first poll returning 0 skips the dwell, claims 3 to 1, starts abs1
                            ' and sets nextLeg to 1. After that leg, the nextLeg = 1 branch sleeps
                            ' 500 ms, sets 3, claims it and starts abs2, and so on until
                            ' in_move(0) is cleared.
                            nextLeg = 2
                            ' This method only ever writes 1 or 3, so the loop ends only when
                            ' another writer sets in_move(0) to 0 or below. Entering with 3 starts
                            ' the first leg at once. Entering with 1 waits the dwell first.
                            While (in_move(thread_axis_no) > 0)
                                ' Between dwells the loop has no sleep of its own. Each poll pumps
                                ' messages and queries the axis again at once, which gives
                                ' handlers the chance to write 0 to in_move(0) while the axis is
                                ' cycling.
                                Application.DoEvents()
                                ' The next leg is prepared only when this returns 0. Any other
                                ' value leaves the state unchanged and the loop keeps polling.
                                motionDone = B_8102_motion_done(intChoiceAxisNoa(thread_axis_no))
                                ' Taken after a leg to abs2 has finished, or on the first poll of
                                ' this cycle that returns 0. A nonzero motionDone matches neither
                                ' branch, so the axis is simply polled again.
                                If (motionDone = 0) And (nextLeg = 2) Then
                                    ' The delay is converted to Integer milliseconds for Sleep, so
                                    ' 1500 gives a 1.5 s pause at this end. A negative delay
                                    ' matches neither branch, so in_move stays 1 and no further
                                    ' leg starts.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            ' Blocks the calling thread for the whole dwell. No
                                            ' messages are pumped until it returns.
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            ' Rechecked after the sleep so that a 0 written during
                                            ' the dwell stops the cycle rather than being
                                            ' overwritten with 3.
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            ' Replaces in_move(0) with 3 only if it still holds
                                            ' the value just read. If another writer changes it
                                            ' between the read and the exchange, that newer value
                                            ' is kept and the start test below sees it.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        ' Without a dwell, 1 becomes 3 in the same poll. The
                                        ' exchange compares against 1, so a 0 written meanwhile is
                                        ' left in place and no leg starts.
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    ' in_move and nextLeg are set before the start call, so
                                    ' the next poll waits on this new leg and then heads for the
                                    ' other end. If the profile is neither 0 nor 1, in_move stays
                                    ' 3 and nothing moves.
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 1
                                        ' Claims the start. If in_move(0) is no longer 3, for
                                        ' example because it was cleared after the test above, the
                                        ' While ends without a move command and the outer Do goes
                                        ' on to its 50 ms sleep. nextLeg has already changed, but
                                        ' the next cycle assigns it again.
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' Profile 0 leg to abs1 using the per-axis speed and ramp
                                        ' values. The end of the leg is detected by the following
                                        ' polls of B_8102_motion_done, not by this call.
                                        B_8102_start_ta_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs1(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        ' Target and current position are read right after the
                                        ' start command. Target 5000 with position 1000 records 1.
                                        ' Target below or equal to position records -1, so a
                                        ' zero-length leg records -1.
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        ' move_direction is indexed by the axis number, so it is
                                        ' rewritten at the start of every leg started here and
                                        ' holds the sign of the latest such leg on that axis.
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        ' nextLeg is set before the claim, as in the profile 0
                                        ' branch, so the state already points at abs2 when the
                                        ' S-curve leg to abs1 begins.
                                        nextLeg = 1
                                        ' This is the same claim as in the profile 0 branch. A
                                        ' lost exchange leaves the While before any S-curve
                                        ' command is sent.
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' The eight-argument call adds the s_vsacc and s_vsdec
                                        ' values for this axis. Its target, speeds and ramp times
                                        ' are the same ones the profile 0 branch uses.
                                        B_8102_start_sa_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs1(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg = 1) Then
                                    ' Runs after a leg to abs1 has finished. The dwell here uses
                                    ' the same per-axis delay as the other end, so both ends of
                                    ' the cycle pause for the same time.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    ' The leg to abs2 with the six-argument call. Its direction is
                                    ' worked out from positions, as on the leg to abs1.
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        B_8102_start_ta_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs2(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        ' Unlike the relative legs, absolute legs take their sign
                                        ' from the reported target and position. An abs2 below the
                                        ' current position therefore records -1 even in this plus
                                        ' cycle.
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve leg to abs2. After it finishes, the nextLeg = 2
                                        ' branch above sends the axis back to abs1.
                                        B_8102_start_sa_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs2(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                End If
                            End While
                        ElseIf intSelectedIndexa(thread_axis_no) = 1 Then 'new 20091009
                            ' Relative mode starts toward +rel because nextLeg begins at 2.
                            nextLeg = 2
                            ' Example with rel = 2000, delay 0 and in_move(0) = 1 on entry. The
                            ' first poll returning 0 turns 1 into 3 and starts +2000. After that
                            ' leg, the next poll returning 0 turns 1 into 3 again and starts
                            ' -2000, so each finished leg is followed in the same poll by the
                            ' opposite one.
                            While (in_move(thread_axis_no) > 0)
                                Application.DoEvents()
                                ' The polling is the same as in the absolute cycle. Only the start
                                ' calls below and the way move_direction is set differ.
                                motionDone = B_8102_motion_done(intChoiceAxisNoa(thread_axis_no))
                                If (motionDone = 0) And (nextLeg = 2) Then
                                    ' The dwell before each +rel leg, including the first one when
                                    ' the cycle is entered with in_move(0) = 1.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    ' If the profile was neither 0 nor 1 on an earlier poll,
                                    ' in_move(0) is still 3. Once the profile becomes 0 or 1, the
                                    ' waiting leg starts on the next poll that returns 0, with no
                                    ' further dwell.
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' Relative moves are measured from wherever the axis
                                        ' stopped. The two legs cancel only when both complete as
                                        ' commanded.
                                        B_8102_start_tr_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        ' For relative legs the sign comes from the distance, not
                                        ' from positions. rel = 2000 records 1, and rel = 0
                                        ' records -1 on this leg.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve relative leg by +rel, using the per-axis s_vsacc
                                        ' and s_vsdec values. The direction rule that follows is
                                        ' the same as for the profile 0 leg.
                                        B_8102_start_sr_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg = 1) Then
                                    ' Reached after a +rel leg has finished. The dwell and claim
                                    ' steps match the ones that come before the +rel leg.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' rel = 2000 commands -2000 and records -1. rel = 0
                                        ' records 1 here, the opposite of the forward leg.
                                        B_8102_start_tr_move(intChoiceAxisNoa(thread_axis_no), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve version of the negated leg. Its direction rule
                                        ' matches the trapezoid case above.
                                        B_8102_start_sr_move(intChoiceAxisNoa(thread_axis_no), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        End If
                                    End If
                                End If
                            End While
                        End If
                    Else
                        ' Mirror of the plus = 1 block. nextLeg starts at 1, so the first leg
                        ' goes to abs2 and later legs alternate as before.
                        If intSelectedIndexa(thread_axis_no) = 0 Then 'new 20091009
                            nextLeg = 1
                            ' The While condition is the only exit apart from a lost claim.
                            ' Thread0_plus, the mode and Thread0_go are not read again until the
                            ' While ends.
                            While (in_move(thread_axis_no) > 0)
                                Application.DoEvents()
                                motionDone = B_8102_motion_done(intChoiceAxisNoa(thread_axis_no))
                                ' Reached only after a leg to abs2 has finished, because this
                                ' block's first leg sets nextLeg to 2.
                                If (motionDone = 0) And (nextLeg = 2) Then
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        ' After the first leg to abs2 completes and its dwell
                                        ' ends, this sends the axis to abs1.
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        B_8102_start_ta_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs1(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve leg to abs1 in the minus cycle. It uses the same
                                        ' direction rule, based on target and current position.
                                        B_8102_start_sa_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs1(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg = 1) Then
                                    ' On the first poll of this block that returns 0, this branch
                                    ' runs. With in_move(0) = 1 and a delay of 500, the axis waits
                                    ' 500 ms before its first leg to abs2.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        ' The first leg of this block, since nextLeg starts at
                                        ' 1.
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' Example: abs2 = -3000 with the axis at 0 records -1, and
                                        ' abs2 = 3000 records 1.
                                        B_8102_start_ta_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs2(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve version of the first leg to abs2, using the same
                                        ' per-axis speeds, ramp times and s_vs values as every
                                        ' S-curve leg here.
                                        B_8102_start_sa_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_abs2(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        B_8102_get_target_pos(intChoiceAxisNoa(thread_axis_no), targetPos)
                                        B_8102_get_position(intChoiceAxisNoa(thread_axis_no), currentPos)
                                        If (targetPos > currentPos) Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                End If
                            End While
                        ElseIf intSelectedIndexa(thread_axis_no) = 1 Then 'new 20091009
                            ' Starting at 1 makes the first relative leg -rel, followed by +rel
                            ' and so on.
                            nextLeg = 1
                            ' Minus-direction relative cycle. The dwell, claim and polling steps
                            ' are the same as in the other three blocks. Only the order of the
                            ' +rel and -rel legs differs.
                            While (in_move(thread_axis_no) > 0)
                                Application.DoEvents()
                                motionDone = B_8102_motion_done(intChoiceAxisNoa(thread_axis_no))
                                ' Reached after each -rel leg has finished. The first leg of this
                                ' block always goes through the nextLeg = 1 branch below.
                                If (motionDone = 0) And (nextLeg = 2) Then
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' Reached after the first -rel leg and its dwell, so this
                                        ' leg returns the axis by +rel.
                                        B_8102_start_tr_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve +rel leg. For example, rel = -500 commands -500
                                        ' and records -1 here.
                                        B_8102_start_sr_move(intChoiceAxisNoa(thread_axis_no), Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        End If
                                    End If
                                ElseIf (motionDone = 0 And nextLeg = 1) Then
                                    ' Runs first in this block. With in_move(0) = 3 on entry, the
                                    ' dwell is skipped and the -rel leg starts on the first poll
                                    ' that returns 0.
                                    If in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)))
                                            Dim curMove As Integer = in_move(thread_axis_no)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, curMove)
                                        End If
                                    ElseIf in_move(thread_axis_no) = 1 And Single_axis_move_delay(intChoiceAxisNoa(thread_axis_no)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 3, 1)
                                    End If
                                    If (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 0) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' The first relative leg when Thread0_plus is not 1. rel =
                                        ' 2000 moves -2000 and records -1.
                                        B_8102_start_tr_move(intChoiceAxisNoa(thread_axis_no), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        End If
                                    ElseIf (in_move(thread_axis_no) = 3 And Single_axis_move_profile(intChoiceAxisNoa(thread_axis_no)) = 1) Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(thread_axis_no), 1, 3) <> 3 Then Exit While
                                        ' S-curve -rel leg. For example, rel = -500 commands +500
                                        ' and records 1, the mirror of the +rel leg.
                                        B_8102_start_sr_move(intChoiceAxisNoa(thread_axis_no), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_min(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_speed_max(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_acc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_time_dec(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsacc(intChoiceAxisNoa(thread_axis_no)), Single_axis_move_s_vsdec(intChoiceAxisNoa(thread_axis_no)))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(thread_axis_no)) > 0 Then
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(thread_axis_no)) = 1
                                        End If
                                    End If
                                End If
                            End While
                        End If
                    End If
                End If
            End If
            ' Paces each outer pass. It is the only wait when bolInRWData is True or Thread0_go is
            ' not 1, and it also runs after a cycle ends.
            System.Threading.Thread.Sleep(50)
        Loop

    End Sub


End Class
