' Drives one chosen motion axis back and forth in an endless polling loop, and handles the
' interrupt events raised by the cards, using B_8164_* calls and form-wide fields.
' Thread_repeat_mode_0 reads in_move, Thread0_go, Thread0_plus and intSelectedIndexa. It waits for
' each move to finish, pauses if a delay is set, then starts the next leg, either between two
' absolute positions or forward and back by a relative distance, and records move_direction for
' the axis. Create_Thread64 registers one event handle slot per card and sets each axis's
' interrupt factor. Thread_Int_mode_0 waits on those hEvent64 handles, counts each interrupt and
' reads its status, and Close_Thread64 turns interrupts off again. The remaining handlers show or
' hide the speed-profile window, switch error-counter checking on or off, and open help text.
Option Strict Off
Option Explicit On
Imports System.Threading
Partial Friend Class Operate64
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    '用來表示使用者要讀取資料,以免影響Read_status() function中Read Data的狀態


    Sub Thread_repeat_mode_0()

        ' Filled only on the absolute-move paths, right after a move starts, to compare where the
        ' axis is headed with where it is now.
        Dim targetPos As Double
        Dim currentPos As Double

        ' Static values persist between calls. nextLeg is still set again before each move
        ' loop, so only motionDone carries over.
        Static motionDone, nextLeg As Integer
        ' With Option Strict Off the constant 1 converts to True, so this loop never ends on its
        ' own. It keeps polling for as long as the thread runs.
        Do While 1

            ' Handles pending window messages for the calling thread before each pass, including
            ' between passes when nothing is running.
            Application.DoEvents()
            '邊讀狀態邊做事情
            If bolInRWData = False Then
                ' Both branches run the same back-and-forth logic. The only difference is the
                ' starting value of nextLeg, which decides which leg runs first.
                Select Case Thread0_plus
                    Case 1 'run
                        ' Nothing moves unless Thread0_go is exactly 1. Otherwise this pass only
                        ' reaches the 50 ms sleep at the bottom.
                        If (Thread0_go = 1) Then
                            ' A value of 0 selects absolute legs between abs1 and abs2, and 1
                            ' selects relative legs of +rel then -rel. Any other value starts no
                            ' motion.
                            If intSelectedIndexa = 0 Then 'Single Axis Move
                                ' nextLeg starts at 2 here, so the first leg of a Thread0_plus
                                ' = 1 run goes to abs1 and the next goes to abs2. The Case Else
                                ' path below starts at 1, so its first leg goes to abs2 instead.
                                nextLeg = 2
                                ' in_move acts as a small state machine shared with other code. A
                                ' value of 1 means a move is pending or running, 3 means ready to
                                ' start the next leg, and 0 or less ends this loop. The loop also
                                ' exits when a compare-exchange finds in_move no longer 3. Apart
                                ' from the configured delay, this loop has no pause of its own, so
                                ' it polls the axis continuously.
                                Do While in_move > 0
                                    Application.DoEvents()
                                    ' Every branch below requires a result of 0, which the code
                                    ' treats as the axis being idle. While a move is still
                                    ' running, each pass does nothing.
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa)
                                    ' Trace for the first leg: nextLeg is 2 and in_move is 1 with
                                    ' a 200 ms delay. The loop sleeps 200 ms, sets in_move to 3,
                                    ' flips nextLeg to 1, swaps in_move back to 1 and starts the
                                    ' move to abs1. Once that move is done, the nextLeg = 1 branch
                                    ' runs the same steps toward abs2.
                                    If motionDone = 0 And nextLeg = 2 Then          'check the axis is not running and check first time
                                        ' The pause between legs applies only when in_move is 1. A
                                        ' negative delay matches neither branch, so in_move stays
                                        ' 1 and no further leg starts.
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then            '4/2002
                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                ' Blocks this thread for the delay in milliseconds.
                                                ' Other code may change in_move during the wait.
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                ' Leaves a 0 that was written during the sleep
                                                ' untouched, so a stop request made while waiting
                                                ' still ends the loop instead of being turned into a
                                                ' start.
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            ' Moves from 1 to 3 only if in_move is still 1. If
                                            ' another thread has just set 0, that value is not
                                            ' overwritten.
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        ' Profile 0 starts a T-curve move through start_ta_move
                                        ' and profile 1 an S-curve move through start_sa_move. Any
                                        ' other profile value starts nothing, and in_move stays at
                                        ' 3.
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            ' Flipping nextLeg makes the next finished move
                                            ' start the opposite leg. Setting in_move to 1 makes
                                            ' the next pass wait for this move to finish and then
                                            ' pause again.
                                            nextLeg = 1
                                            ' CompareExchange returns the value in_move held
                                            ' before the call. Anything other than 3 means another
                                            ' thread changed it, so the loop ends without starting
                                            ' a move. A result of 3 claims this leg by setting
                                            ' in_move back to 1.
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' Absolute move to abs1, using the axis's min and max
                                            ' speed and its acceleration and deceleration times,
                                            ' all taken from the per-axis arrays.
                                            B_8164_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            ' Target and position are read after the move starts,
                                            ' so the comparison uses the destination the card
                                            ' accepted.
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            ' For example, a target of 1000 with the axis at 0
                                            ' gives a direction of 1. An equal target and position
                                            ' gives -1.
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then 'S curve
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then 'Back to original position
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002
                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' Same as the first leg, except the destination is
                                            ' abs2.
                                            B_8164_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then 'S curve
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    End If
                                Loop

                            ElseIf intSelectedIndexa = 1 Then


                                ' Relative mode. Starting at 2 makes the first leg move by +rel.
                                ' For example, with rel = 500 from position 0, the axis goes to
                                ' 500 and then back to 0.
                                nextLeg = 2
                                Do While in_move > 0
                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa)
                                    If motionDone = 0 And nextLeg = 2 Then          'check the axis is not running and check first time
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002

                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' start_tr_move moves by the signed relative distance,
                                            ' so the direction comes from the sign of rel and not
                                            ' from a position read.
                                            B_8164_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            ' A positive rel gives 1. A rel of 0 gives -1 on this
                                            ' leg and 1 on the return leg.
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then 'Back to original position
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002

                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' Negating rel returns the axis by the same distance.
                                            ' For example, rel = 500 gives -500, and the direction
                                            ' is set to -1.
                                            B_8164_start_tr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa) = 1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' The S-curve return leg also negates rel, with the
                                            ' same direction rule as the T-curve branch above.
                                            B_8164_start_sr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa) = 1
                                            End If
                                        End If
                                    End If
                                Loop

                            End If
                        End If

                    ' Covers Thread0_plus = 0 and every other value except 1.
                    Case Else 'Originally(initialization), the status is Thread0_plus = 0, then neither running or initializing

                        ' Same gate and same mode selection as the Case 1 branch.
                        If (Thread0_go = 1) Then
                            If intSelectedIndexa = 0 Then
                                ' nextLeg starts at 1 here, so the first leg goes to abs2 and
                                ' the second to abs1, the reverse of the Thread0_plus = 1 path.
                                nextLeg = 1
                                Do While in_move > 0
                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa)
                                    If motionDone = 0 And nextLeg = 2 Then          'check the axis is not running and check first time
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002

                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then 'S curve
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then 'Back to original position
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002
                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then 'S curve
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            B_8164_get_target_pos(intChoiceAxisNoa, targetPos)
                                            B_8164_get_position(intChoiceAxisNoa, currentPos)
                                            If targetPos > currentPos Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    End If
                                Loop

                            ElseIf intSelectedIndexa = 1 Then


                                ' Starting at 1 makes the first relative leg -rel. For example,
                                ' with rel = 500 from position 0, the axis goes to -500 and then
                                ' back to 0.
                                nextLeg = 1
                                Do While in_move > 0
                                    Application.DoEvents()
                                    motionDone = B_8164_motion_done(intChoiceAxisNoa)

                                    If motionDone = 0 And nextLeg = 2 Then          'check the axis is not running and check first time
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002

                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' Reached only on the second leg of this branch,
                                            ' moving by +rel after the first -rel leg finished.
                                            B_8164_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                            nextLeg = 1
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa) = -1
                                            End If
                                        End If
                                    ElseIf motionDone = 0 And nextLeg = 1 Then 'Back to original position
                                        If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then  '4/2002

                                            If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                                System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                                If in_move <> 0 Then in_move = 3
                                            End If
                                        ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                            System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                        End If
                                        If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            ' First leg of this branch: moves by -rel, and the
                                            ' direction is the opposite of rel's sign.
                                            B_8164_start_tr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa) = 1
                                            End If
                                        ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                            nextLeg = 2
                                            If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                            B_8164_start_sr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                            If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                                move_direction(intChoiceAxisNoa) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa) = 1
                                            End If
                                        End If
                                    End If
                                Loop

                            End If
                        End If
                End Select 'End run or not case
            End If
            ' Throttles the outer loop to about 20 passes per second while idle or when
            ' bolInRWData is True.
            System.Threading.Thread.Sleep(50)
        Loop

    End Sub

    ''' <summary>
    ''' Prepares interrupts on every card in 0..MAX_CARDS_PCI_8164-1. It must run before
    ''' Thread_Int_mode_0 can receive any event, because that loop waits on the handles registered
    ''' here.
    ''' </summary>
    Sub Create_Thread64()

        Dim i, j As Integer

        For i = 0 To MAX_CARDS_PCI_8164 - 1
            '-----20030807
            'Use B_8164_int_enable() define event handle
            'then control B_8164_int_control for enable or disable interrupt
            B_8164_int_enable(i, hEvent64(4 * i))                ' Enable Function Call，可同時設定多個Int. Factor
            ' Marks the card's first axis slot as enabled. The other three slots of the card are
            ' not touched here.
            INT_enable(4 * i) = 1
            ' Turns interrupt control on after the event handle is registered. Close_Thread64
            ' reverses these two steps.
            B_8164_int_control(i, 1)

            ' Card i owns axes 4*i to 4*i+3. For example, card 1 covers axes 4 to 7.
            For j = 0 To 3

                B_8164_set_int_factor(j + 4 * i, int_factor(j + 4 * i)) 'Set individual axis interrupt factor

            Next j
        Next i

    End Sub


    ''' <summary>
    ''' The Win32 result that WaitForMultipleObjects returns when its timeout passes with no handle
    ''' signaled.
    ''' </summary>
    Private Const WAIT_TIMEOUT As Integer = &H102

    ''' <summary>
    ''' Endless interrupt service loop. Each pass waits up to one second for any card event, records
    ''' it, clears it and then sleeps 50 ms.
    ''' </summary>
    Sub Thread_Int_mode_0()

        Do While 1

            Application.DoEvents()
            ' Waits on 4*MAX_CARDS_PCI_8164 handles starting at hEvent64(0). A waitAll of 0
            ' returns as soon as any one is signaled, and the result is that handle's index. The
            ' Win32 call accepts at most 64 handles.
            INT_Axis64 = WaitForMultipleObjects(4 * MAX_CARDS_PCI_8164, hEvent64(0), 0, 1000)
            ' Handles only results from 0 to 48. A timeout, a failed wait (-1 as Integer) and
            ' larger codes such as abandoned results are all skipped.
            If INT_Axis64 <> WAIT_TIMEOUT And INT_Axis64 >= 0 And INT_Axis64 <= 48 Then
                ' INT_occur64 is True only between here and the reset below, so the inner test
                ' always passes on this path.
                INT_occur64 = True

                If INT_occur64 = True Then
                    ' The wait index is used directly as the axis number, both for counting and
                    ' for reading the error and event factors.
                    Int_count(INT_Axis64) = Int_count(INT_Axis64) + 1
                    B_8164_get_int_status(INT_Axis64, Error_int_factor(INT_Axis64), Event_int_factor(INT_Axis64))
                End If
                ' Clears the signaled handle so the next wait blocks until a new interrupt
                ' arrives. Without this, a manual-reset event would stay signaled and keep
                ' satisfying the wait.
                ResetEvent(hEvent64(INT_Axis64))
                INT_occur64 = False
            End If
            ' Adds a 50 ms gap after every wait, whether it timed out or handled an event.
            System.Threading.Thread.Sleep(50)
        Loop

    End Sub

    ''' <summary>
    ''' Undoes Create_Thread64 for every card, first switching interrupt control off and then
    ''' disabling the interrupt.
    ''' </summary>
    Sub Close_Thread64()
        Dim i As Integer
        For i = 0 To MAX_CARDS_PCI_8164 - 1
            B_8164_int_control(i, 0)
            B_8164_int_disable(i)
        Next i
    End Sub


    '單軸連續運動時使用

    '單軸連續運動速度參數

    Private Sub CMD_Speed_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_Speed_Profile.Click

        ' The button caption is the only record of whether the window is open, so changing either
        ' caption string here breaks the toggle.
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then

            ' Shows the shared SpeedProfile64b instance, and the caption switches so the next
            ' click closes it.
            SpeedProfile64b.DefInstance.Show()
            CMD_Speed_Profile.Text = "Close Speed_Profile"

        Else
            SpeedProfile64b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If

    End Sub


    Private Sub ErrorDetectSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorDetectSet.Click

        ' Enables error-counter checking on intChoiceAxisNo, which is separate from
        ' intChoiceAxisNoa used by the repeat loop. CInt throws on non-numeric text and rounds
        ' halves to even, so "2.5" becomes 2.
        B_8164_set_error_counter_check(intChoiceAxisNo, CInt(ErrorDetect.Text), 1)

    End Sub

    Private Sub ErrorDetectOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorDetectOff.Click

        ' Passes 0 to turn checking off. The text is still converted, so an empty or non-numeric
        ' box throws here as well.
        B_8164_set_error_counter_check(intChoiceAxisNo, CInt(ErrorDetect.Text), 0)

    End Sub

    ''' <summary>
    ''' Turns off error-counter checking on every axis of every card. For example, if
    ''' MAX_CARDS_PCI_8164 were 2, axes 0 to 7 would be covered.
    ''' </summary>
    Private Sub Close_Error_Detect()
        Dim i, j As Integer
        For i = 0 To MAX_CARDS_PCI_8164 - 1
            For j = 0 To 3
                B_8164_set_error_counter_check(i * 4 + j, CInt(ErrorDetect.Text), 0)
            Next j
        Next i
    End Sub

    Private Sub ErrorDetectSet_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ErrorDetectSet.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        ' A right click opens help text keyed by the control's name, and any other button is
        ' ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            '在遊標位置叫出說明視窗
            frmhelp_txt("ErrorDetectSet")
        End If
    End Sub

    Private Sub ErrorDetectOff_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ErrorDetectOff.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        ' Same as the handler above, but the help key is "ErrorDetectOff".
        If e.Button = Windows.Forms.MouseButtons.Right Then
            '在遊標位置叫出說明視窗
            frmhelp_txt("ErrorDetectOff")
        End If
    End Sub




    Private Sub Show_Vel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show_Vel.TextChanged

    End Sub

End Class
