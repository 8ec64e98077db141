' Runs a repeat cycle for slot 3 of the form and handles a set of axis controls: zeroing buttons,
' servo-on logic radios, repeat-mode radios and start-velocity text boxes. Thread_repeat_mode_3
' loops forever. Once Thread3_go is 1, it moves the axis intChoiceAxisNoa(3) back and forth,
' either between two absolute targets or by one relative distance each way, until in_move(3) drops
' to 0. It shares state with code elsewhere through the in_move, Single_axis_move_*,
' move_direction and intSelectedIndexa arrays and the bolInRWData, Thread3_go and Thread3_plus
' flags, and changes in_move only through Interlocked.CompareExchange. The event handlers act only
' while DefInstance.IsInitializing is True and write their values into per-axis arrays; the servo
' handlers also send the value straight to the card. Option Strict Off lets the handlers read
' eventSender.Checked late-bound and assign Double values to Text.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports NewMotionCreator.PCI_8154
Imports NewMotionCreator.Main

Partial Friend Class fouraxisoperate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The outer While True has no exit, so this method returns only when its thread is ended from
    ''' outside. Calling it on the UI thread would never return, even though Application.DoEvents
    ''' keeps pumping messages on each turn.
    ''' </summary>
    Sub Thread_repeat_mode_3()
        ' i takes Thread3_plus for the current pass. j is fixed at 3 and indexes every per-slot
        ' array used here: in_move, intSelectedIndexa and intChoiceAxisNoa.
        Dim i, j As Integer
        ' Static, so k and motionDone3 keep their values between calls. k is set again before each inner
        ' loop, so a leftover value never picks the first leg.
        Static motionDone3, k As Integer
        ' Filled by B_8154_get_target_pos and B_8154_get_position right after an absolute leg
        ' starts, and used only to choose move_direction.
        Dim current_position As Double
        Dim target_position As Double

        ' Each pass pumps messages, runs at most one repeat cycle to its end, then sleeps 100 ms
        ' before checking the flags again.
        While True
            Application.DoEvents()

            ' While bolInRWData is True the pass does nothing but sleep, so no new cycle starts
            ' while that flag is held.
            If bolInRWData = True Then

            Else
                i = Thread3_plus
                j = 3
                ' Thread3_go = 1 arms the cycle; any other value just sleeps and rechecks on the
                ' next pass.
                If Thread3_go = 1 Then
                    ' Thread3_plus picks the first leg. A value of 1 starts with k = 2, which
                    ' sends the axis to abs1 (or +rel) first. Any other value starts with k = 1,
                    ' which goes to abs2 (or -rel) first.
                    If i = 1 Then
                        ' intSelectedIndexa(3) = 0 runs absolute legs between
                        ' Single_axis_move_position_abs1 and abs2; 1 runs relative legs of +rel
                        ' then -rel. Any other value starts nothing on this pass.
                        If intSelectedIndexa(j) = 0 Then
                            k = 2
                            ' Runs while in_move(3) is above 0. The code moves in_move from 1 to 3
                            ' once the dwell has passed and claims each leg by moving it from 3
                            ' back to 1. Another thread writing 0 ends the loop at the next check.
                            While in_move(j) > 0
                                Application.DoEvents()
                                ' Polled on every turn of the inner loop. Only a result of 0 lets
                                ' the dwell and the next leg proceed; any other value simply loops
                                ' again after DoEvents.
                                motionDone3 = B_8154_motion_done(intChoiceAxisNoa(j))
                                ' k records which leg comes next: 2 means the abs1 leg and 1 means
                                ' the abs2 leg. Each branch sets k to the other value before
                                ' starting its move, so legs alternate for as long as the loop
                                ' runs.
                                If motionDone3 = 0 And k = 2 Then
                                    ' Dwell between legs: with in_move at 1 and a positive delay
                                    ' for the axis, the thread sleeps that many milliseconds
                                    ' before arming the next leg. For example, a delay of 500
                                    ' holds the axis about 500 ms at each end of its travel.
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            ' in_move is read again after the sleep because
                                            ' another thread may have changed it in the meantime.
                                            ' If it reads 0, it stays 0, the start checks below
                                            ' fail and the While condition ends the loop.
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        ' With no delay, 1 goes straight to 3. CompareExchange
                                        ' leaves any other value untouched, so a 0 written by
                                        ' another thread is not overwritten.
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    ' Profile 0 starts the leg with B_8154_start_ta_move; profile
                                    ' 1 below uses B_8154_start_sa_move, which also takes the
                                    ' s_vsacc and s_vsdec values. Any other profile starts no move
                                    ' and leaves in_move at 3, so the loop keeps polling without
                                    ' moving.
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 1
                                        ' Claims the leg by swapping 3 back to 1. If another
                                        ' thread has changed in_move since the check above, the
                                        ' inner loop is left without starting a move, and the
                                        ' outer loop goes back to sleeping and checking
                                        ' Thread3_go.
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' Speed, acceleration and deceleration values are read
                                        ' from the arrays at the start of each leg, so edits made
                                        ' while the cycle runs take effect on the next leg.
                                        B_8154_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))

                                        ' Direction comes from the card's target compared with its
                                        ' current position. A target of 100 and a position of 40
                                        ' give 1; a target of 40 with a position of 100 gives -1,
                                        ' and equal values also give -1.
                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)
                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' The S-curve call takes the same endpoints and speeds
                                        ' plus Single_axis_move_s_vsacc and
                                        ' Single_axis_move_s_vsdec.
                                        B_8154_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))

                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)
                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    End If
                                ElseIf motionDone3 = 0 And k = 1 Then


                                    ' Same dwell and arming as the first leg, here ahead of the
                                    ' leg to abs2.
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    ' k goes back to 2 before this leg starts, so the leg after it
                                    ' returns to abs1.
                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' Same call as the first leg, but with
                                        ' Single_axis_move_position_abs2 as the target.
                                        B_8154_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))

                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)


                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)


                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    End If

                                End If
                            End While
                        ElseIf intSelectedIndexa(j) = 1 Then
                            ' Relative layout: k = 2 makes the first leg the positive distance.
                            k = 2
                            While in_move(j) > 0
                                Application.DoEvents()
                                motionDone3 = B_8154_motion_done(intChoiceAxisNoa(j))
                                If motionDone3 = 0 And k = 2 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' B_8154_start_tr_move takes a distance rather than a
                                        ' target, so no position readback is needed. Direction
                                        ' follows the sign of Single_axis_move_position_rel
                                        ' instead, and a rel of 0 gives -1.
                                        B_8154_start_tr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' The S-curve relative call takes the same distance and
                                        ' speeds plus the s_vsacc and s_vsdec values.
                                        B_8154_start_sr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                ElseIf motionDone3 = 0 And k = 1 Then

                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' The return leg negates the same distance, so a rel of
                                        ' 250 moves +250 on one leg and -250 on the next, back
                                        ' toward where the cycle began.
                                        B_8154_start_tr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        ' Direction is inverted to match the negated distance: rel
                                        ' = 250 gives -1, while rel = -250 and rel = 0 both give
                                        ' 1.
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    End If
                                End If
                            End While

                        End If
                    Else
                        ' Same absolute layout as above, but k starts at 1, so the first leg goes
                        ' to abs2 and the second to abs1.
                        If intSelectedIndexa(j) = 0 Then
                            k = 1
                            While in_move(j) > 0
                                Application.DoEvents()
                                motionDone3 = B_8154_motion_done(intChoiceAxisNoa(j))
                                ' With k at 2 this branch handles the abs1 leg; it runs only after
                                ' the abs2 leg has finished.
                                If motionDone3 = 0 And k = 2 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))

                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)


                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs1(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)


                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                ElseIf motionDone3 = 0 And k = 1 Then

                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_ta_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)

                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sa_move(intChoiceAxisNoa(j), Single_axis_move_position_abs2(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        B_8154_get_target_pos(intChoiceAxisNoa(j), target_position)
                                        B_8154_get_position(intChoiceAxisNoa(j), current_position)


                                        If (target_position > current_position) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                End If
                            End While

                        ElseIf intSelectedIndexa(j) = 1 Then
                            ' Same relative layout, but k = 1 makes the first leg the negated
                            ' distance.
                            k = 1
                            While in_move(j) > 0
                                Application.DoEvents()
                                motionDone3 = B_8154_motion_done(intChoiceAxisNoa(j))
                                If motionDone3 = 0 And k = 2 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' Positive leg of the relative cycle; it runs second here,
                                        ' once the negated leg has finished.
                                        B_8154_start_tr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If

                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sr_move(intChoiceAxisNoa(j), Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        End If
                                    End If
                                ElseIf motionDone3 = 0 And k = 1 Then
                                    If in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(j)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(j)))
                                            Dim curMove As Integer = in_move(j)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(j), 3, curMove)
                                        End If
                                    ElseIf in_move(j) = 1 And Single_axis_move_delay(intChoiceAxisNoa(j)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(j), 3, 1)
                                    End If

                                    If in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 0 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        ' Negated leg; with k starting at 1 it is the first move
                                        ' of the cycle.
                                        B_8154_start_tr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    ElseIf in_move(j) = 3 And Single_axis_move_profile(intChoiceAxisNoa(j)) = 1 Then
                                        k = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(j), 1, 3) <> 3 Then Exit While
                                        B_8154_start_sr_move(intChoiceAxisNoa(j), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(j)), Single_axis_move_speed_min(intChoiceAxisNoa(j)), Single_axis_move_speed_max(intChoiceAxisNoa(j)), Single_axis_move_time_acc(intChoiceAxisNoa(j)), Single_axis_move_time_dec(intChoiceAxisNoa(j)), Single_axis_move_s_vsacc(intChoiceAxisNoa(j)), Single_axis_move_s_vsdec(intChoiceAxisNoa(j)))
                                        If (Single_axis_move_position_rel(intChoiceAxisNoa(j)) > 0) Then
                                            move_direction(intChoiceAxisNoa(j)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(j)) = 1
                                        End If
                                    End If
                                End If
                            End While
                        End If
                    End If


                End If

            End If
            ' The pause between passes keeps the idle loop from spinning. A newly set Thread3_go
            ' is picked up on the next pass, about 100 ms later.
            System.Threading.Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>
    ''' Zeroes the card's position, command, error counter and target position for axis
    ''' intChoiceAxisNo1 without moving it, so the axis's current spot reads as 0 afterward.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        B_8154_set_position(intChoiceAxisNo1, 0)
        B_8154_set_command(intChoiceAxisNo1, 0)
        B_8154_reset_error_counter(intChoiceAxisNo1)
        B_8154_reset_target_pos(intChoiceAxisNo1, 0)
    End Sub

    ''' <summary>
    ''' Same zeroing sequence for axis intChoiceAxisNo2.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        B_8154_set_position(intChoiceAxisNo2, 0)
        B_8154_set_command(intChoiceAxisNo2, 0)
        B_8154_reset_error_counter(intChoiceAxisNo2)
        B_8154_reset_target_pos(intChoiceAxisNo2, 0)
    End Sub

    ''' <summary>
    ''' Sets the servo-on logic of axis intChoiceAxisNo1 to 0, stores it in SVON_logic and sends it
    ''' to the card with B_8154_set_servo.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged

        ' Returns at once unless DefInstance.IsInitializing is True; each handler below applies
        ' the same guard.
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        ' CheckedChanged fires for the radio being cleared as well as the one being set, and only
        ' the newly checked one writes, so each click makes one call to the card. Checked is read
        ' late-bound on the Object sender.
        If (eventSender.Checked) Then
            SVON_logic(intChoiceAxisNo1) = 0
            B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If

    End Sub

    ''' <summary>
    ''' Counterpart that applies logic 1 to the same axis.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged

        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If (eventSender.Checked) Then
            SVON_logic(intChoiceAxisNo1) = 1
            B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
        End If

    End Sub

    ''' <summary>
    ''' Logic 0 for axis intChoiceAxisNo2, stored and sent the same way.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged

        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If (eventSender.Checked) Then
            SVON_logic(intChoiceAxisNo2) = 0
            B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If

    End Sub

    ''' <summary>
    ''' Logic 1 for axis intChoiceAxisNo2.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged

        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If (eventSender.Checked) Then
            SVON_logic(intChoiceAxisNo2) = 1
            B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
        End If

    End Sub

    ''' <summary>
    ''' Stores repeat mode 0 for axis intChoiceAxisNo1 in Single_axis_move_repeat_mode; nothing is
    ''' sent to the card here.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged


        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If (eventSender.Checked) Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Stores repeat mode 1 for the same axis, under the same guards.
    ''' </summary>
    Private Sub Repeat_Mode_ON_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged


        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If (eventSender.Checked) Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1
        End If

    End Sub


    ''' <summary>
    ''' Keeps Single_axis_move_speed_min for axis intChoiceAxisNo3 in step with the Start_Velocity_3
    ''' box on each edit, so the next move started for that axis uses the new start speed.
    ''' </summary>
    Private Sub Start_Velocity_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_3.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' Any runtime error after this point, such as a failed conversion, jumps to UpdateError.
        On Error GoTo UpdateError
        ' Edits made while para_flag is 1 leave the stored speed unchanged.
        If para_flag = 1 Then Return
        ' Text that passes IsNumeric is converted with CDbl, for example "1500" or "12.5".
        If IsNumeric(Start_Velocity_3.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo3) = CDbl(Start_Velocity_3.Text)
        Else
            ' Non-numeric text is replaced by the stored value converted to text. That assignment
            ' raises TextChanged again, which now passes IsNumeric and stores the same value back.
            ' For example, typing "abc" over 1500 puts 1500 back in the box.
            Start_Velocity_3.Text = Single_axis_move_speed_min(intChoiceAxisNo3)
        End If
        Exit Sub
' Only the message is shown; the stored speed keeps its previous value because the failed
' assignment never completed.
UpdateError:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Same handling for the Start_Velocity_4 box and Single_axis_move_speed_min of axis
    ''' intChoiceAxisNo4.
    ''' </summary>
    Private Sub Start_Velocity_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_4.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo UpdateError
        If para_flag = 1 Then Return
        If IsNumeric(Start_Velocity_4.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo4) = CDbl(Start_Velocity_4.Text)
        Else
            Start_Velocity_4.Text = Single_axis_move_speed_min(intChoiceAxisNo4)
        End If
        Exit Sub
UpdateError:
        MsgBox("Float Number required ")
    End Sub

End Class
