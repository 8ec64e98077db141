' Runs a back-and-forth motion loop for slot 3 and handles the form's controls for the PCI_8164
' card: per-slot reset buttons, servo-logic radio buttons, card and axis selectors, and
' start-speed boxes. Thread_repeat_mode_3 polls forever. While Thread3_go is 1 it alternates legs
' between two absolute points, or by plus and minus a relative distance, and it hands off each leg
' start through the shared in_move(3) flag, moving it between 1 and 3 with Interlocked calls. A
' value of 0 or below in in_move(3) ends a session. Motion parameters are read from arrays indexed
' by axis number, so the slot's chosen axis decides which values a leg uses. Every handler except
' the four reset buttons returns at once unless DefInstance.IsInitializing is True, and the
' selector handlers raise para_flag so the Start_Velocity handlers skip storing while a switch is
' in progress.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on Start_Velocity_3_TextChanged can bind to its
    ''' TextChanged event. That handler parses this box into the start speed stored for
    ''' intChoiceAxisNo3.
    ''' </summary>
    Public WithEvents Start_Velocity_3 As System.Windows.Forms.TextBox

    '**************************************************************************
    ' Single axis global variables and constants
    '**************************************************************************
    
    Sub Thread_repeat_mode_3()
        '> function description:
        '> To handle constant speed repeat mode between point A and B(Use as timer)
        '> Forever running until exit the program
        Static nextLeg As Integer
        ' Static keeps both values between calls, but nextLeg is set again before every inner loop
        ' and motionDone is rewritten before every read, so neither carries meaning from one
        ' session to the next.
        Static motionDone As Integer
        Dim plusDirection As Integer
        Dim targetPos As Double
        Dim Actual_position As Double
        Dim n As Integer
        ' Never exits. Each pass pumps pending window messages with DoEvents, checks the run
        ' flags, runs at most one repeat session, then sleeps 50 ms, so an idle slot costs one
        ' flag check every 50 ms.
        Do While (True)
            Application.DoEvents()
            ' While bolInRWData is True no flags are read and no leg is started. The loop only
            ' sleeps 50 ms and tries again, so a session can begin only after that flag clears. A
            ' session already inside an inner loop does not look at this flag.
            If (bolInRWData = True) Then
                Call System.Threading.Thread.Sleep(50)
                Continue Do
            End If
            ' plusDirection is a local copy read once per pass. A change to Thread3_plus during a
            ' session has no effect until the next session. A value of 1 starts toward point A or
            ' +rel; any other value takes the else branch, which starts toward B or -rel.
            plusDirection = Thread3_plus
            ' n is the slot index. in_move and intSelectedIndexa are indexed by slot, while every
            ' Single_axis_move_* array and move_direction are indexed by the slot's axis number,
            ' intChoiceAxisNoa(n).
            n = 3
            ' Thread3_go is checked only before a session begins, so clearing it does not stop a
            ' running session; only in_move does. Any value other than 1 falls straight through to
            ' the 50 ms sleep.
            If (Thread3_go = 1) Then
                If (plusDirection = 1) Then
                    ' intSelectedIndexa(3) picks the mode. 0 gives absolute legs to abs1 and abs2,
                    ' 1 gives relative legs of +rel and -rel, and any other value starts nothing.
                    If (intSelectedIndexa(n) = 0) Then
                        ' nextLeg names the end the last leg went toward, so 2 here makes the first leg
                        ' go to abs1, point A. With in_move at 1 the first leg waits one pause
                        ' first; at 3 it starts at once.
                        nextLeg = 2
                        ' Runs while in_move(3) is positive. In this loop, 1 marks a leg under way
                        ' or a pause still owed, 3 means the next leg may start now, and 0 or
                        ' below ends the session.
                        Do While (in_move(n) > 0)
                            ' DoEvents on every poll keeps the form responsive during a session.
                            ' It also lets this file's handlers, such as the Start_Velocity boxes,
                            ' change array values that the next leg start will read.
                            Application.DoEvents()
                            ' Only a return of 0 is treated as finished. Any other value leaves
                            ' in_move and nextLeg unchanged, and the loop polls again with no sleep
                            ' between polls.
                            motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(n))
                            ' A leg has finished while nextLeg is 2, so the next leg goes to abs1.
                            ' The first block turns 1 into 3, after a pause when
                            ' Single_axis_move_delay is positive or at once when it is 0. A
                            ' negative delay matches neither branch, so in_move stays 1 and no leg
                            ' starts.
                            If (motionDone = 0 And nextLeg = 2) Then
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        ' The delay is passed to Sleep as milliseconds. CInt
                                        ' rounds halves to the even integer, so 2.5 becomes 2 and
                                        ' 3.5 becomes 4. The whole loop, including DoEvents, is
                                        ' blocked for the pause.
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        ' Rechecked after the pause so that a 0 written during the
                                        ' sleep is kept. in_move then stays 0, no leg starts, and
                                        ' the while test ends the session.
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    ' With no pause, 1 is swapped to 3 atomically, so the swap
                                    ' takes effect only if in_move is still 1 at that instant. A 0
                                    ' written in the meantime is left alone.
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    ' nextLeg is set to 1 so the next finished leg goes to abs2.
                                    nextLeg = 1
                                    ' Claims the start by swapping 3 back to 1. If another writer
                                    ' changed in_move after the test above, the swap fails and the
                                    ' inner loop exits without starting a leg. The already-flipped
                                    ' nextLeg is then discarded, because each session sets it
                                    ' again.
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    ' Profile 0 starts the leg with B_8164_start_ta_move, passing
                                    ' the axis's abs1 target, start and max speeds, and
                                    ' acceleration and deceleration times.
                                    Call PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(n), Single_axis_move_position_abs1(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    ' Target and current position are read right after the start,
                                    ' before the axis has covered the leg, so comparing them gives
                                    ' this leg's direction. For example, target 500 from 1000
                                    ' gives -1. Equal values, as when abs1 is already the
                                    ' position, also give -1.
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    ' Same steps as the profile 0 branch, but the leg uses
                                    ' B_8164_start_sa_move with the two extra s_vsacc and s_vsdec
                                    ' values. A profile other than 0 or 1 matches neither branch,
                                    ' so in_move stays 3 and the loop keeps polling without
                                    ' starting a leg.
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(n), Single_axis_move_position_abs1(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            ElseIf (motionDone = 0 And nextLeg = 1) Then
                                ' A leg has finished while nextLeg is 1. The same pause-then-claim
                                ' steps run, but the leg goes to abs2 and nextLeg becomes 2, so
                                ' legs alternate A, B, A, B for as long as in_move stays positive.
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(n), Single_axis_move_position_abs2(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(n), Single_axis_move_position_abs2(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            End If
                        Loop
                    ElseIf (intSelectedIndexa(n) = 1) Then
                        ' Relative mode starting with nextLeg 2 makes the first leg +rel, and
                        ' later legs alternate -rel and +rel. For example, start 1000 and rel 500
                        ' give 1000, 1500, 1000, 1500.
                        nextLeg = 2
                        ' Uses the same polling, pause and in_move handshake as the absolute loop.
                        ' Only the start calls and the direction rule differ.
                        Do While (in_move(n) > 0)
                            Application.DoEvents()
                            ' The finished test and its effect on in_move match the absolute loop
                            ' above.
                            motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(n))
                            If (motionDone = 0 And nextLeg = 2) Then
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    ' Profile 0 moves by rel with B_8164_start_tr_move; profile 1
                                    ' does so with B_8164_start_sr_move and the s_vsacc and
                                    ' s_vsdec values.
                                    Call PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(n), Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    ' Direction comes from the sign of rel alone, with no position
                                    ' reads. Rel 500 gives 1, and rel -500 or 0 gives -1.
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(n), Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            ElseIf (motionDone = 0 And nextLeg = 1) Then
                                ' Return leg, taken after each +rel leg in this loop.
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    ' Moves by the same distance negated, so rel 500 gives a move
                                    ' of -500. The direction set just after uses the opposite
                                    ' rule: rel 500 gives -1, and rel 0 gives 1.
                                    Call PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(n), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    '----------------------------------------------------------------------
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0 Then move_direction(intChoiceAxisNoa(n)) = -1 Else move_direction(intChoiceAxisNoa(n)) = 1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(n), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    '----------------------------------------------------------------------
                                    If Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0 Then move_direction(intChoiceAxisNoa(n)) = -1 Else move_direction(intChoiceAxisNoa(n)) = 1
                                End If
                            End If
                        Loop
                    End If
                Else 'go to B point
                    ' Else branch for any Thread3_plus other than 1. Its two loops repeat the ones
                    ' above and differ only in the starting value of nextLeg.
                    If (intSelectedIndexa(n) = 0) Then
                        ' nextLeg starts at 1 here, so the first leg goes to abs2, point B. After that
                        ' the legs alternate exactly as when starting at A.
                        nextLeg = 1
                        Do While (in_move(n) > 0)
                            Application.DoEvents()
                            motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(n))
                            ' In this loop the first finished-leg pass has nextLeg 1 and takes the
                            ' abs2 branch below. This nextLeg 2 branch handles every later return
                            ' to abs1.
                            If (motionDone = 0 And nextLeg = 2) Then
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(n), Single_axis_move_position_abs1(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(n), Single_axis_move_position_abs1(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            ElseIf (motionDone = 0 And nextLeg = 1) Then
                                ' This is the first branch taken in the session here, so the first
                                ' leg goes to abs2.
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(n), Single_axis_move_position_abs2(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(n), Single_axis_move_position_abs2(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(n), targetPos)
                                    Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(n), Actual_position)
                                    If (targetPos > Actual_position) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            End If
                        Loop
                    ElseIf (intSelectedIndexa(n) = 1) Then
                        ' Starting with nextLeg = 1 makes the first relative leg -rel. For example,
                        ' start 1000 and rel 500 give 1000, 500, 1000.
                        nextLeg = 1
                        Do While (in_move(n) > 0)
                            Application.DoEvents()
                            motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(n))
                            If (motionDone = 0 And nextLeg = 2) Then
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    ' In this loop every +rel leg is the return from a -rel leg.
                                    Call PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(n), Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 1
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(n), Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = 1 Else move_direction(intChoiceAxisNoa(n)) = -1
                                End If
                            ElseIf (motionDone = 0 And nextLeg = 1) Then
                                ' Taken on the first pass of this loop, so the session's first leg
                                ' is -rel.
                                If (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) > 0) Then
                                    If (Single_axis_move_delay(intChoiceAxisNoa(n)) <> 0) Then
                                        Call System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(n))))
                                        If (in_move(n) <> 0) Then in_move(n) = 3
                                    End If
                                ElseIf (in_move(n) = 1 And Single_axis_move_delay(intChoiceAxisNoa(n)) = 0) Then
                                    System.Threading.Interlocked.CompareExchange(in_move(n), 3, 1)
                                End If
                                '----------------------------------------------------------------------
                                If (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 0) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(n), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = -1 Else move_direction(intChoiceAxisNoa(n)) = 1
                                ElseIf (in_move(n) = 3 And Single_axis_move_profile(intChoiceAxisNoa(n)) = 1) Then
                                    nextLeg = 2
                                    If System.Threading.Interlocked.CompareExchange(in_move(n), 1, 3) <> 3 Then Exit Do
                                    Call PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(n), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(n)), Single_axis_move_speed_min(intChoiceAxisNoa(n)), Single_axis_move_speed_max(intChoiceAxisNoa(n)), Single_axis_move_time_acc(intChoiceAxisNoa(n)), Single_axis_move_time_dec(intChoiceAxisNoa(n)), Single_axis_move_s_vsacc(intChoiceAxisNoa(n)), Single_axis_move_s_vsdec(intChoiceAxisNoa(n)))
                                    If (Single_axis_move_position_rel(intChoiceAxisNoa(n)) > 0) Then move_direction(intChoiceAxisNoa(n)) = -1 Else move_direction(intChoiceAxisNoa(n)) = 1
                                End If
                            End If
                        Loop
                    End If
                End If
            End If
            ' Runs after each idle check and after each session ends, so a new session starts at
            ' least 50 ms after the previous one stops.
            Call System.Threading.Thread.Sleep(50)
        Loop
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Zeroes slot 1's axis on the card: position and command set to 0, error counter cleared,
        ' and target position reset to 0. Unlike the guarded handlers here, this runs on every
        ' click regardless of IsInitializing.
        Call PCI_8164.B_8164_set_position(intChoiceAxisNo1, 0)
        Call PCI_8164.B_8164_set_command(intChoiceAxisNo1, 0)
        Call PCI_8164.B_8164_reset_error_counter(intChoiceAxisNo1)
        Call PCI_8164.B_8164_reset_target_pos(intChoiceAxisNo1, 0)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same four resets as Button1, for the axis in slot 2.
        Call PCI_8164.B_8164_set_position(intChoiceAxisNo2, 0)
        Call PCI_8164.B_8164_set_command(intChoiceAxisNo2, 0)
        Call PCI_8164.B_8164_reset_error_counter(intChoiceAxisNo2)
        Call PCI_8164.B_8164_reset_target_pos(intChoiceAxisNo2, 0)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same reset as Button1, for the axis in slot 3.
        Call PCI_8164.B_8164_set_position(intChoiceAxisNo3, 0)
        Call PCI_8164.B_8164_set_command(intChoiceAxisNo3, 0)
        Call PCI_8164.B_8164_reset_error_counter(intChoiceAxisNo3)
        Call PCI_8164.B_8164_reset_target_pos(intChoiceAxisNo3, 0)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same reset as Button1, for the axis in slot 4.
        Call PCI_8164.B_8164_set_position(intChoiceAxisNo4, 0)
        Call PCI_8164.B_8164_set_command(intChoiceAxisNo4, 0)
        Call PCI_8164.B_8164_reset_error_counter(intChoiceAxisNo4)
        Call PCI_8164.B_8164_reset_target_pos(intChoiceAxisNo4, 0)
    End Sub
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        ' Acts only when DefInstance.IsInitializing is True and this radio button is now checked.
        ' The CheckedChanged raised for the button being cleared is ignored, so only the newly
        ' chosen value is sent. sender.Checked is resolved at run time, which Option Strict Off
        ' allows.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        ' Stores logic 0 for slot 1's axis, then sends that stored value with B_8164_set_servo, so
        ' the array and the card get the same value.
        SVON_logic(intChoiceAxisNo1) = 0
        PCI_8164.B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
    End Sub

    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        ' Same as the A_0 handler, but stores and sends 1.
        SVON_logic(intChoiceAxisNo1) = 1
        PCI_8164.B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))
    End Sub

    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        ' Same guard as the A_0 handler, for slot 2's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo2) = 0
        PCI_8164.B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
    End Sub

    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        ' Same guard as the A_0 handler, for slot 2's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo2) = 1
        PCI_8164.B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))
    End Sub

    Private Sub grp_SVON_logic_C_0_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_C_0.CheckedChanged
        ' Same guard as the A_0 handler, for slot 3's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo3) = 0
        PCI_8164.B_8164_set_servo(intChoiceAxisNo3, SVON_logic(intChoiceAxisNo3))
    End Sub

    Private Sub grp_SVON_logic_C_1_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_C_1.CheckedChanged
        ' Same guard as the A_0 handler, for slot 3's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo3) = 1
        PCI_8164.B_8164_set_servo(intChoiceAxisNo3, SVON_logic(intChoiceAxisNo3))
    End Sub

    Private Sub grp_SVON_logic_D_0_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_D_0.CheckedChanged
        ' Same guard as the A_0 handler, for slot 4's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo4) = 0
        PCI_8164.B_8164_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))
    End Sub

    Private Sub grp_SVON_logic_D_1_CheckedChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles grp_SVON_logic_D_1.CheckedChanged
        ' Same guard as the A_0 handler, for slot 4's axis.
        If DefInstance.IsInitializing = False OrElse sender.Checked = False Then Exit Sub
        SVON_logic(intChoiceAxisNo4) = 1
        PCI_8164.B_8164_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))
    End Sub
    Private Sub Next_Card_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_2.Click
        ' Runs only while DefInstance.IsInitializing is True; otherwise the click changes nothing.
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        ' While para_flag is 1, the Start_Velocity TextChanged handlers return without storing.
        ' Text changes raised before the flag returns to 0 at the end of this handler therefore do
        ' not write into Single_axis_move_speed_min.
        para_flag = 1
        ' Works on the shared scratch pair intChoiceCardNo and intChoiceAxisNo, which
        ' NextChoiceCardNo advances. Slot 2's own pair is overwritten only at the end.
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        Call NextChoiceCardNo(CARDS_PCI_8164_Status)
        ' Three passes, one per other slot. Each pass steps at most once: it steps again if the
        ' scratch pair equals slot 1's, 3's or 4's pair, checked in that order. For example, if
        ' the first step lands on slot 1's pair and the next on slot 4's, passes 0 and 1 each step
        ' once and pass 2 finds no match.
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            End If
        Next
        ' Slot 2 takes the result, then DisplayData runs while para_flag is still 1.
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Card_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_3.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        para_flag = 1
        ' Same steps as Next_Card_2_Click, for slot 3, comparing against slots 1, 2 and 4.
        intChoiceCardNo = intChoiceCardNo3
        intChoiceAxisNo = intChoiceAxisNo3
        Call NextChoiceCardNo(CARDS_PCI_8164_Status)
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo3 = intChoiceCardNo
        intChoiceAxisNo3 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Card_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_4.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        para_flag = 1
        ' Same steps as Next_Card_2_Click, for slot 4, comparing against slots 1, 2 and 3.
        intChoiceCardNo = intChoiceCardNo4
        intChoiceAxisNo = intChoiceAxisNo4
        Call NextChoiceCardNo(CARDS_PCI_8164_Status)
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextChoiceCardNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo4 = intChoiceCardNo
        intChoiceAxisNo4 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Axis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        ' para_flag holds back the Start_Velocity handlers until it is cleared after DisplayData.
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        ' Same selection as Next_Card_1_Click, stepping the axis instead of the card.
        For i = 0 To 2
            If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Axis_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_2.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        ' Same scratch-pair handling as the card selectors, with NextCoiceAxisNo as the step.
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        ' Same selection as Next_Card_2_Click, stepping the axis instead of the card.
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Axis_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_3.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo3
        intChoiceAxisNo = intChoiceAxisNo3
        Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        ' Same selection as Next_Card_3_Click, stepping the axis instead of the card.
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo3 = intChoiceCardNo
        intChoiceAxisNo3 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Next_Axis_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_4.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo4
        intChoiceAxisNo = intChoiceAxisNo4
        Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        ' Same selection as Next_Card_4_Click, stepping the axis instead of the card.
        For i = 0 To 2
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
            End If
        Next
        intChoiceCardNo4 = intChoiceCardNo
        intChoiceAxisNo4 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
    Private Sub Start_Velocity_2_TextChanged(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs) Handles Start_Velocity_2.TextChanged
        ' IsInitializing is checked first, then the error trap is armed, then para_flag. Any error
        ' in the conversion or the store below therefore reaches errhandler.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandler
        If para_flag = 1 Then Exit Sub
        ' CDbl uses the current culture, so "12.5" stores 12.5 where '.' is the decimal separator.
        ' Empty or non-numeric text fails and jumps to errhandler with the stored speed unchanged.
        ' TextChanged fires on every keystroke, so a partial entry such as "-" also shows the
        ' message.
        Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
        Exit Sub
errhandler:
        ' The stored speed keeps its previous value, and the text box is left as typed.
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    Private Sub Start_Velocity_3_TextChanged(ByVal eventSender As System.Object, _
ByVal eventArgs As System.EventArgs) Handles Start_Velocity_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandler
        If para_flag = 1 Then Exit Sub
        ' Same parse as the slot 2 handler, storing into the intChoiceAxisNo3 entry of
        ' Single_axis_move_speed_min. That array is what the repeat loop passes as the start speed
        ' of every leg.
        Single_axis_move_speed_min(intChoiceAxisNo3) = CDbl(Start_Velocity_3.Text)
        Exit Sub
errhandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    Private Sub Start_Velocity_4_TextChanged(ByVal eventSender As System.Object, _
ByVal eventArgs As System.EventArgs) Handles Start_Velocity_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandler
        If para_flag = 1 Then Exit Sub
        ' Same parse and store as the slot 2 handler, for the intChoiceAxisNo4 entry.
        Single_axis_move_speed_min(intChoiceAxisNo4) = CDbl(Start_Velocity_4.Text)
        Exit Sub
errhandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
End Class
