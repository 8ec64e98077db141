' Repeatedly drives one axis between two absolute endpoints, or out and back by a relative
' distance, and also provides form handlers that zero axis counters, set servo-on logic, set the
' repeat flag and show right-click help. Thread_repeat_mode_1 is a While True loop with no exit
' statement. It reads Thread1_go, Thread1_plus, bolInRWData, intSelectedIndexa, intChoiceAxisNoa
' and the Single_axis_move_* arrays, and it shares in_move with other code. in_move(1) works as a
' state value: 3 marks a leg ready to start, 1 marks one just started, and 0 or below ends a
' repeat session. Each leg starts only after the board's motion_done poll returns 0, the
' configured delay has passed, and in_move(1) has been swapped atomically from 3 to 1. The servo,
' repeat and help handlers act on the axes in intChoiceAxisNo1 and intChoiceAxisNo2, and they do
' anything only while DefInstance.IsInitializing is True.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate58
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Which leg the repeat loop starts next: 2 selects the abs1 or +rel leg and 1 selects the abs2
    ''' or -rel leg. It is set again at the start of every repeat session, so a value left over from
    ''' a previous session is never used.
    ''' </summary>
    Dim nextLeg1 As Integer
    ''' <summary>
    ''' Last result of B_8158_motion_done for the repeated axis. Each poll overwrites it before it
    ''' is tested, and only a 0 lets a leg be prepared.
    ''' </summary>
    Dim motionDone1 As Integer
    '*******************************************************************
    Public Sub Thread_repeat_mode_1()

        ' Both are filled by the board's get_target_pos and get_position calls just after an
        ' absolute leg starts, and are used only to decide move_direction.
        Dim targetPos As Double
        Dim currentPos As Double
        ' Each pass pumps UI messages, then either runs a whole repeat session or does nothing,
        ' and always ends with the 100 ms sleep at nextEnd.
        While True
            ' Lets pending form events be processed between passes, since this loop otherwise
            ' holds the calling thread forever.
            Application.DoEvents()
            ' While bolInRWData is True no leg can start; the pass jumps straight to the sleep and
            ' the flag is checked again 100 ms later.
            If bolInRWData Then GoTo nextEnd
            ' Thread1_plus is read once per pass, so changing it during a session only takes
            ' effect after the inner loop ends and the outer loop comes round again.
            Dim plusDirection = Thread1_plus
            Dim Ch As Integer
            ' Channel index 1 picks this loop's entries in in_move, intSelectedIndexa and
            ' intChoiceAxisNoa. The axis number itself is intChoiceAxisNoa(1), and every per-axis
            ' array below is indexed by that axis number, not by Ch.
            Ch = 1

            ' Nothing runs unless Thread1_go is exactly 1; any other value leaves the pass idle
            ' until the next 100 ms tick.
            If Thread1_go = 1 Then

                ' Thread1_plus = 1 starts with nextLeg1 2, so the first leg goes to abs1 or
                ' +rel. Any other value starts with nextLeg1 1, so it goes to abs2 or -rel
                ' first.
                Select Case plusDirection
                    Case 1
                        ' intSelectedIndexa(Ch) 0 chooses the absolute endpoints abs1 and abs2,
                        ' and 1 chooses a relative distance moved out and back. Any other value
                        ' matches no case, so the pass starts no motion.
                        Select Case intSelectedIndexa(Ch)
                            Case 0 'ABS
                                ' nextLeg1 picks the next leg. When it is 2, the next finished
                                ' poll moves to abs1 and sets it to 1. When it is 1, the next move
                                ' goes to abs2 and sets it back to 2. The first leg here is
                                ' therefore toward abs1.
                                nextLeg1 = 2 'we need to start only one time which is case 2 and then case 1 will ve set base on value of motionDone1
                                ' The session lasts while in_move(Ch) is above 0. Setting it to 0
                                ' or below ends the loop at its next check, and a failed 3-to-1
                                ' swap below also leaves it through Exit Do.
                                Do While in_move(Ch) > 0 'for case "YES"
                                    ' This poll has no sleep of its own, so it repeats as fast as
                                    ' motion_done and DoEvents return; DoEvents keeps pending form
                                    ' events flowing meanwhile.
                                    Application.DoEvents()
                                    ' Polled on every iteration. Any nonzero result simply loops
                                    ' again without touching in_move or nextLeg1.
                                    motionDone1 = PCI_8158.B_8158_motion_done(intChoiceAxisNoa(Ch))

                                    ' Both conditions must hold: the poll must read 0 and nextLeg1
                                    ' must name this leg. A leg therefore never starts while the
                                    ' board still reports the previous one as unfinished.
                                    If motionDone1 = 0 And nextLeg1 = 2 Then

                                        ' Delay step. When in_move is 1, as it is right after this
                                        ' loop starts a leg, a positive delay makes the thread
                                        ' sleep first and then promotes in_move to 3. A negative
                                        ' delay matches neither branch, so in_move stays 1 and no
                                        ' further leg starts.
                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                ' Thread.Sleep blocks this thread for the whole
                                                ' delay with no message pumping. For example, a
                                                ' delay of 500 holds the thread for 500 ms before
                                                ' the next leg can be claimed.
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                ' in_move is reread after the sleep. If it became 0
                                                ' meanwhile, nothing is written. The
                                                ' compare-exchange writes 3 only if the value is
                                                ' still the one just read, so a change made between
                                                ' the read and the swap is kept.
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            ' With no delay, 1 is promoted to 3 at once; the
                                            ' compare-exchange leaves any other value untouched.
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If

                                        ' Profile 0 uses start_ta_move and profile 1 uses the
                                        ' S-curve start_sa_move. Any other profile starts nothing,
                                        ' leaves in_move at 3 and keeps the loop polling without
                                        ' moving.
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            ' nextLeg1 is flipped before the swap, so it has
                                            ' already changed even when the swap fails and the
                                            ' loop exits. The next session resets it, so that exit
                                            ' leaves no lasting effect.
                                            nextLeg1 = 1
                                            ' Swapping 3 back to 1 atomically claims this leg:
                                            ' only a caller that sees 3 goes on to start the move.
                                            ' If another writer changed in_move first, the session
                                            ' ends rather than issuing the move.
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            ' Absolute move to abs1, using the axis's minimum and
                                            ' maximum speed and its acceleration and deceleration
                                            ' times, all taken from the per-axis arrays.
                                            PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs1(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            ' The positions are read right after the start
                                            ' command, so currentPos is still close to where the
                                            ' leg began and the comparison below gives the leg's
                                            ' direction.
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            ' Example: target 1000 from current 200 gives
                                            ' move_direction 1, target 200 from 1000 gives -1, and
                                            ' equal positions also give -1.
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            ' S-curve branch of the same leg, which likewise flips
                                            ' nextLeg1 before claiming in_move.
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            ' Same abs1 move as the profile-0 branch, plus the
                                            ' Single_axis_move_s_vsacc and
                                            ' Single_axis_move_s_vsdec values the S-curve call
                                            ' takes.
                                            PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs1(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            ' The direction is read back the same way as in the
                                            ' profile-0 branch.
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If

                                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                                        ' The return leg goes through the same delay and promotion
                                        ' steps, so the delay separates every pair of legs, not
                                        ' only the first.
                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If
                                        ' This second leg goes to abs2 and returns nextLeg1 to
                                        ' 2, so the cycle alternates abs1, abs2, abs1 for as long
                                        ' as in_move(Ch) stays above 0.
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            ' Returning nextLeg1 to 2 makes the next finished poll
                                            ' start the abs1 leg again.
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' Same call as the outbound leg, but aimed at abs2.
                                            PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs2(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' S-curve return leg to abs2 with the same speed, time
                                            ' and S-curve arguments as the outbound leg.
                                            PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs2(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If

                                    End If
                                Loop

                            ' The first leg moves by +rel and the second by -rel. If every leg
                            ' completes, the axis ends each cycle where the session started.
                            Case 1 'REL              
                                nextLeg1 = 2 'we need to start only one time which is case 2 and then case 1 will ve set base on value of motionDone1
                                Do While in_move(Ch) > 0 'for case "YES"
                                    Application.DoEvents()
                                    motionDone1 = PCI_8158.B_8158_motion_done(intChoiceAxisNoa(Ch))
                                    If motionDone1 = 0 And nextLeg1 = 2 Then

                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If

                                        ' Same claim-then-start order as the ABS case: nextLeg1 is
                                        ' flipped, then in_move is swapped from 3 to 1, and only
                                        ' then is the move issued.
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            ' start_tr_move takes a distance rather than a
                                            ' position, so the same Single_axis_move_position_rel
                                            ' value is used for every outbound leg.
                                            PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Ch), Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))

                                            ' The direction comes from the sign of the distance,
                                            ' not from a position read. For example, rel 50 gives
                                            ' 1, rel -50 gives -1, and rel 0 gives -1.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            ' Relative S-curve move with the same arguments as the
                                            ' absolute S-curve call, but taking a distance.
                                            PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Ch), Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If
                                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                                        ' Delay and promotion for the return leg, identical to the
                                        ' outbound leg.
                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' Multiplying by -1.0 reverses the outbound leg. For
                                            ' example, rel 50 sends -50 and undoes the previous
                                            ' +50.
                                            PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Ch), -1.0 * Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            ' The directions are the opposite of the outbound leg:
                                            ' rel 50 gives -1, and rel 0 gives 1.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' S-curve return by the negated distance, so the
                                            ' S-curve path also comes back to where the outbound
                                            ' leg began.
                                            PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Ch), -1.0 * Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            End If

                                        End If
                                    End If
                                Loop
                        End Select
                    ' Any Thread1_plus other than 1, including 0 or a negative value, lands here.
                    ' The code matches the branch above except for the starting value of nextLeg1.
                    Case Else
                        Select Case intSelectedIndexa(Ch)
                            Case 0 'ABS
                                ' nextLeg1 begins at 1, so this branch moves to abs2 or -rel
                                ' first and to abs1 or +rel second.
                                nextLeg1 = 1
                                ' Same session condition as above: the loop ends once in_move(Ch)
                                ' is 0 or below, or when a swap fails.
                                Do While in_move(Ch) > 0 'for case "YES"
                                    Application.DoEvents()
                                    motionDone1 = PCI_8158.B_8158_motion_done(intChoiceAxisNoa(Ch))

                                    ' Because nextLeg1 starts at 1 here, this abs1 branch is first
                                    ' reached only after the abs2 leg has been started and
                                    ' reported done.
                                    If motionDone1 = 0 And nextLeg1 = 2 Then

                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If

                                        ' Profile 0 starts the abs1 leg with start_ta_move;
                                        ' profile 1 uses the S-curve call below, and other
                                        ' profiles wait with in_move left at 3.
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs1(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)

                                            ' Same direction rule: target above current gives 1,
                                            ' otherwise -1.
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 

                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs1(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If

                                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                                        ' First leg of this branch; any positive delay is also
                                        ' applied before it when in_move is 1 on entry.
                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' The opening leg here goes to abs2, so with abs1 0
                                            ' and abs2 100 the sequence is 100, 0, 100 and so on.
                                            PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs2(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Ch), Single_axis_move_position_abs2(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Ch), targetPos)
                                            PCI_8158.B_8158_get_position(intChoiceAxisNoa(Ch), currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If

                                    End If
                                Loop

                            Case 1 'REL
                                ' Starting at 1 makes the first leg -rel. For example, rel 50
                                ' moves -50 first and then +50.
                                nextLeg1 = 1
                                Do While in_move(Ch) > 0 'for case "YES"
                                    Application.DoEvents()
                                    motionDone1 = PCI_8158.B_8158_motion_done(intChoiceAxisNoa(Ch))
                                    If motionDone1 = 0 And nextLeg1 = 2 Then

                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If

                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            ' Outbound +rel leg, reached second in this branch,
                                            ' after the -rel leg has finished.
                                            PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Ch), Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))

                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do 'prevent this movement repeat
                                            PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Ch), Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            End If
                                        End If
                                    ElseIf motionDone1 = 0 And nextLeg1 = 1 Then
                                        If in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) > 0 Then ' delay previous movement
                                            If Single_axis_move_delay(intChoiceAxisNoa(Ch)) <> 0 Then
                                                Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(Ch)))
                                                Dim curMove As Integer = in_move(Ch)
                                                If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, curMove)
                                            End If
                                        ElseIf in_move(Ch) = 1 And Single_axis_move_delay(intChoiceAxisNoa(Ch)) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move(Ch), 3, 1)
                                        End If
                                        If in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 0 Then 'ta
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            ' Opening -rel leg. Its direction is the reverse of
                                            ' the sign of rel, as in the other branch.
                                            PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Ch), -1.0 * Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            End If
                                        ElseIf in_move(Ch) = 3 And Single_axis_move_profile(intChoiceAxisNoa(Ch)) = 1 Then 's curve 
                                            nextLeg1 = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move(Ch), 1, 3) <> 3 Then Exit Do
                                            PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Ch), -1.0 * Single_axis_move_position_rel(intChoiceAxisNoa(Ch)), Single_axis_move_speed_min(intChoiceAxisNoa(Ch)), Single_axis_move_speed_max(intChoiceAxisNoa(Ch)), Single_axis_move_time_acc(intChoiceAxisNoa(Ch)), Single_axis_move_time_dec(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Ch)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Ch)))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa(Ch)) > 0 Then
                                                move_direction(intChoiceAxisNoa(Ch)) = -1 'Reverse
                                            Else
                                                move_direction(intChoiceAxisNoa(Ch)) = 1 'Forward
                                            End If

                                        End If
                                    End If
                                Loop
                        End Select
                End Select
            End If
' Every pass reaches this label, whether it was idle, skipped for bolInRWData, or finished a
' session.
nextEnd:
            ' The 100 ms sleep limits how often an idle pass rechecks the flags; no messages are
            ' pumped during it.
            Threading.Thread.Sleep(100)
        End While

    End Sub

    ''' <summary>
    ''' Sets the position and command counters of axis intChoiceAxisNo1 to 0, clears its error
    ''' counter and resets its target position to 0. Unlike the other handlers, it has no
    ''' IsInitializing guard.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Call PCI_8158.B_8158_set_position(intChoiceAxisNo1, 0)
        Call PCI_8158.B_8158_set_command(intChoiceAxisNo1, 0)
        Call PCI_8158.B_8158_reset_error_counter(intChoiceAxisNo1)
        Call PCI_8158.B_8158_reset_target_pos(intChoiceAxisNo1, 0)


    End Sub

    ''' <summary>
    ''' The same four resets for axis intChoiceAxisNo2.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        Call PCI_8158.B_8158_set_position(intChoiceAxisNo2, 0)
        Call PCI_8158.B_8158_set_command(intChoiceAxisNo2, 0)
        Call PCI_8158.B_8158_reset_error_counter(intChoiceAxisNo2)
        Call PCI_8158.B_8158_reset_target_pos(intChoiceAxisNo2, 0)


    End Sub

    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        ' The handler continues only while DefInstance.IsInitializing is True; otherwise it
        ' returns at once, and the same guard opens each setting and help handler below.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' CheckedChanged fires when the control is turned off as well as on, and only turning it
        ' on writes the setting. With Option Strict Off, Checked is resolved on eventSender at run
        ' time.
        If eventSender.Checked Then

            ' SVON_logic keeps the chosen value per axis, and that same value is then sent to
            ' B_8158_set_servo.
            SVON_logic(intChoiceAxisNo1) = 0

            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If


    End Sub


    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then

            ' Same as the handler above, but writes 1 for axis intChoiceAxisNo1.
            SVON_logic(intChoiceAxisNo1) = 1

            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If


    End Sub


    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then

            ' Writes 0 for the second axis, intChoiceAxisNo2, and sends it to the board.
            SVON_logic(intChoiceAxisNo2) = 0

            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If

    End Sub

    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ' Writes 1 for intChoiceAxisNo2 and sends it to the board.
            SVON_logic(intChoiceAxisNo2) = 1

            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If


    End Sub

    Private Sub Repeat_Mode_OFF_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then

            ' Stores repeat mode 0 for axis intChoiceAxisNo1. Unlike the servo handlers, nothing
            ' is sent to the board.
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0

        End If

    End Sub

    Private Sub Repeat_Mode_ON_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then

            ' Stores repeat mode 1 for axis intChoiceAxisNo1, again without any board call.
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1

        End If

    End Sub

    Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Only a right click opens help, through frmhelp_txt with the control's name as the key;
        ' other mouse buttons do nothing.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_A_0")
        End If


    End Sub

    Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help keyed by this control's name, as above.
            Call frmhelp_txt("grp_SVON_logic_A_1")
        End If

    End Sub

    Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for grp_SVON_logic_B_0, under the same guard.
            Call frmhelp_txt("grp_SVON_logic_B_0")
        End If

    End Sub

    Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for grp_SVON_logic_B_1.
            Call frmhelp_txt("grp_SVON_logic_B_1")
        End If

    End Sub

    Private Sub Command_Position_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Command_Position_1; a left click does nothing here.
            Call frmhelp_txt("Command_Position_1")
        End If

    End Sub

    Private Sub Command_Position_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Command_Position_2.
            Call frmhelp_txt("Command_Position_2")
        End If

    End Sub

    Private Sub Show_Vel_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Show_Vel_1.
            Call frmhelp_txt("Show_Vel_1")
        End If

    End Sub

    Private Sub Show_Vel_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Show_Vel_2.
            Call frmhelp_txt("Show_Vel_2")
        End If

    End Sub

    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for cmd_STOP_1. Only the help is handled here, not the control's
            ' own action.
            Call frmhelp_txt("cmd_STOP_1")
        End If

    End Sub

    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for cmd_STOP_2.
            Call frmhelp_txt("cmd_STOP_2")
        End If

    End Sub

    Private Sub Button1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right click shows help, while a normal click still runs Button1_Click and its
            ' counter resets.
            Call frmhelp_txt("Button1")
        End If

    End Sub

    Private Sub Button2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Button2; the reset itself is done in Button2_Click.
            Call frmhelp_txt("Button2")
        End If

    End Sub

    Private Sub Repeat_Mode_OFF_1_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Repeat_Mode_OFF_1; the stored mode changes only through
            ' CheckedChanged.
            Call frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_1_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click help for Repeat_Mode_ON_1.
            Call frmhelp_txt("Repeat_Mode_ON_1")
        End If

    End Sub

    Private Sub Show_Vel_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Show_Vel_2.TextChanged
    End Sub
End Class
