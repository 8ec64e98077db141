Option Explicit On

Imports System.Threading

Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

#Region "四个轴循环运动"              '四个轴循环运动

    ''' <summary>
    ''' The Do loop has no exit, so this must run on its own thread and ends only when that thread
    ''' ends. Each pass issues at most one move, for slot 1, then sleeps MP_Delay and 100 ms. For
    ''' example, MP_Delay = 500 gives about 600 ms plus call time between commands. This loop does
    ''' not check that a move has finished, so if the called move function returns before the axis
    ''' stops, the delay alone must cover the move time.
    ''' </summary>
    Public Sub Thread_repeat_mode_1()
        ' Each pass rereads every setting it uses straight from the arrays indexed by
        ' intChoiceAxisNoa(1): in_move, the repeat mode, the targets, the rates and the delay. An
        ' edit made between passes therefore shapes the next leg. If intChoiceAxisNoa(1) changes
        ' mid-cycle, the next leg goes to the new axis with that axis's settings. switch3 and
        ' switch4 are single flags, not arrays per axis, so they keep whatever state the old axis
        ' left.
        Do
            ' While bolInRWData is True, no move is issued and neither switch3 nor switch4
            ' changes, so the sequence resumes at the same leg. The flag is checked once per pass.
            ' A pass already past this check still finishes its move and delay.
            If bolInRWData = False Then
                ' Only slot 1 is driven. in_move, intChoiceAxisNoa and intSelectedIndexa need at
                ' least two elements. The per-axis arrays need room for the axis number stored in
                ' intChoiceAxisNoa(1).
                For i = 1 To 1
                    ' The cycle runs only when in_move(1) = 1; any other value idles.
                    ' intSelectedIndexa(1) = 0 gives absolute moves and 1 gives relative moves.
                    ' Other values issue nothing.
                    If in_move(i) = 1 Then
                        '-----------------------------单轴运动------------------------------------
                        If intSelectedIndexa(i) = 0 Then  '单轴运动
                            ' Repeat mode 1 starts with Position1 and uses switch3. Values other
                            ' than 1 or 2 issue no move, but the loop keeps polling.
                            If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1 Then
                                ' switch3 = False selects the Position1 leg of repeat mode 1, and
                                ' True selects the Position2 leg. Each leg ends in exactly one of
                                ' four calls, chosen first by Curve_Mode and then by whether the
                                ' rates match. All four calls take the same axis number, target,
                                ' start velocity and maximum velocity, and differ only in the
                                ' rates that follow.
                                If switch3 = False Then
                                    ' Only Curve_Mode = 0 reaches a_move or ta_move. Every other
                                    ' value, including negatives and values above 1, falls through
                                    ' to the s_move or tas_move branch below.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        ' This is an exact Double comparison. When deceleration
                                        ' equals acceleration, the one-rate call is used. Any
                                        ' difference, even from rounding, selects ta_move with
                                        ' separate rates.
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            ' The reading is taken just before the move and feeds
                                            ' only move_direction. If the previous move is still
                                            ' running because the delay was shorter than the
                                            ' travel, the reading is a point along that travel,
                                            ' not its end.
                                            Dim position As Double
                                            ' The axis number read here also selects every array
                                            ' entry in this leg, so the reading and all the
                                            ' parameters belong to one axis.
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            ' move_direction is only recorded here and is not
                                            ' passed to the move call. A target equal to the
                                            ' current position counts as -1. With position 40 and
                                            ' target 100 it is 1; with position 100 and target 100
                                            ' it is -1.
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                ' A target below the reading also lands here: a
                                                ' position of 150 with a target of 100 records -1.
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' a_move receives MP_Acceleration as stored. ta_move,
                                            ' s_move and tas_move are each given Math.Abs of their
                                            ' rates, so only this call sees the sign of a negative
                                            ' acceleration. Only one rate is passed because this
                                            ' branch runs just when deceleration equals
                                            ' acceleration.
                                            Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            ' This branch also catches rates that differ only in
                                            ' sign. With acceleration 1000 and deceleration -1000,
                                            ' the equality test above fails, yet after Math.Abs
                                            ' ta_move receives 1000 for both.
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move takes the acceleration before the
                                            ' deceleration, the same order that tas_move uses for
                                            ' its two linear rates. Example: acceleration 800 and
                                            ' deceleration 400 pass 800 and then 400.
                                            Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                             MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                             Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        ' For S curves, both the linear and the S rates must match
                                        ' for s_move. Otherwise tas_move receives all four rates.
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i)) Then
                                            ' Example: acceleration 500, deceleration 500, S
                                            ' acceleration 50 and S deceleration 80 fail the
                                            ' combined test, so tas_move runs. With both S rates
                                            ' at 50, s_move runs instead. And evaluates both
                                            ' comparisons, which changes nothing here because
                                            ' neither has side effects.
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' The test above matched exactly, so the deceleration
                                            ' and S deceleration equal the two values passed here
                                            ' and are not sent separately.
                                            Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            ' Reached when either pair differs, including a pair
                                            ' that differs only in sign, such as S acceleration 50
                                            ' with S deceleration -50. Math.Abs then makes the two
                                            ' values equal again.
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' tas_move receives four rates in the order
                                            ' acceleration, S acceleration, deceleration, S
                                            ' deceleration, each through Math.Abs. The velocities
                                            ' are passed as stored.
                                            Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), _
                                              Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' switch3 flips only after a move has been commanded, so the
                                    ' next pass takes the other leg. It is not reset when in_move
                                    ' is cleared, so a restarted run continues from whichever leg
                                    ' is next, not from Position1. The relative branch uses the
                                    ' same flag, so changing between absolute and relative keeps
                                    ' the alternation.
                                    switch3 = True
                                    ' Only this delay depends on in_move. The 100 ms sleep at the
                                    ' bottom of the loop still follows even when this one is
                                    ' skipped.
                                    If (in_move(i) = 1) Then
                                        ' CType rounds the delay to the nearest whole millisecond
                                        ' with ties to even, so 2.5 becomes 2 and 3.5 becomes 4. A
                                        ' negative delay other than -1 makes Thread.Sleep throw,
                                        ' and -1 sleeps forever. A value beyond Integer range
                                        ' throws OverflowException. Nothing here catches these
                                        ' exceptions, so they end the loop. The delay is skipped
                                        ' if in_move was cleared during the move, so a stop does
                                        ' not wait it out.
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                Else
                                    ' The Position2 leg repeats the routing of the Position1 leg
                                    ' exactly and changes only the target. A change to how the
                                    ' call is chosen has to be made in this leg, in the leg above,
                                    ' and in all six other leg blocks.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            ' Both legs of absolute mode 1 read get_position, so
                                            ' their directions come from the same kind of reading.
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Example: with Position1 = 0, Position2 = 100 and the
                                            ' axis reading 0 after the first leg, this leg records
                                            ' 1 and commands 100.
                                            Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Same argument order as the Position1 leg's ta_move.
                                            ' Only OM_Position2 replaces OM_Position1.
                                            Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                            MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                            Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' As on the first leg, s_move gets only the
                                            ' acceleration and S acceleration, because the matched
                                            ' deceleration values are implied.
                                            Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Dim position As Double
                                            Pci_8134.get_position(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' The four rates again go in the order acceleration, S
                                            ' acceleration, deceleration, S deceleration.
                                            Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), _
                                              Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' Cleared after the second leg, so the next pass returns to
                                    ' Position1.
                                    switch3 = False
                                    ' A full cycle of mode 1 takes two passes. With MP_Delay =
                                    ' 500, about 1.2 s plus the time of the two move calls passes
                                    ' between one Position1 command and the next. MP_Delay = 0
                                    ' gives Sleep(0), which only yields the thread, so the gap
                                    ' shrinks to the 100 ms poll.
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                End If
                            ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2 Then
                                ' Repeat mode 2 starts with Position2 and then goes to Position1,
                                ' the reverse of mode 1. It keeps its own flag, switch4, so
                                ' changing mode does not disturb switch3. With Position1 = 0 and
                                ' Position2 = 100, mode 2 visits 100, 0, 100, ... and mode 1
                                ' visits 0, 100, 0, ...
                                If switch4 = False Then
                                    ' This leg runs when switch4 is False and targets Position2.
                                    ' Curve_Mode and the rate tests choose among a_move, ta_move,
                                    ' s_move and tas_move exactly as in mode 1.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            ' Mode 2 compares against the command position from
                                            ' get_command, while mode 1 compares against
                                            ' get_position, so the recorded direction is based on
                                            ' a different reading in each mode.
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            ' Example: a command reading of 0 with Position2 = 100
                                            ' records 1. A reading of 100 records -1, because
                                            ' equal values fall to the Else.
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Same argument list as the mode 1 a_move, aimed at
                                            ' Position2, with the acceleration again passed
                                            ' without Math.Abs.
                                            Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Dim position As Double
                                            ' All four call branches of both mode 2 legs read
                                            ' get_command rather than get_position.
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move gets Math.Abs of both linear rates, as in
                                            ' mode 1.
                                            Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                            MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                            Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            ' The reading again feeds only move_direction. s_move
                                            ' is given the absolute target OM_Position2.
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Dim position As Double
                                            ' Reached when the linear rates or the S rates differ,
                                            ' even if only in sign.
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position2(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), _
                                              Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' Set after the Position2 leg, so the next pass goes to
                                    ' Position1.
                                    switch4 = True
                                    ' After this leg switch4 is True, so the next pass in mode 2
                                    ' targets Position1. If the mode is changed to 1 instead,
                                    ' switch3 picks the next leg, and switch4 stays True until
                                    ' mode 2 runs again.
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                Else
                                    ' This is the Position1 leg of mode 2. With Position1 = 0 and
                                    ' a command reading of 100, it records -1 and commands 0.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            ' get_command again, so both legs of mode 2 read the
                                            ' same source.
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Dim position As Double
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move again gets acceleration and then
                                            ' deceleration, both through Math.Abs.
                                            Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                             MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                             Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i)) Then
                                            Dim position As Double
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' s_move is used only when both rate pairs matched
                                            ' exactly in the test above.
                                            Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Dim position As Double
                                            Pci_8134.get_command(intChoiceAxisNoa(i), position)
                                            If OM_Position1(intChoiceAxisNoa(i)) > position Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), _
                                              MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                              Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), _
                                              Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' Clearing switch4 sends mode 2 back to its Position2 leg on
                                    ' the next pass.
                                    switch4 = False
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                End If
                            End If
                            '-----------------------------------------------相对运动--------------------------------------------
                        ElseIf intSelectedIndexa(i) = 1 Then  '相对运动
                            ' In relative mode, repeat mode 1 moves by +OM_Distance first and then
                            ' by -OM_Distance. Mode 2 moves by -OM_Distance first. Starting at 200
                            ' with a distance of 50, mode 1 visits 250, 200, 250 and mode 2 visits
                            ' 150, 200, 150.
                            If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1 Then
                                ' switch3 = False selects the leg that moves by +OM_Distance.
                                ' Relative legs read no position at all. The recorded direction
                                ' comes only from the sign of OM_Distance and the leg's
                                ' multiplier.
                                If switch3 = False Then
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            ' Only a strictly positive distance counts as forward.
                                            ' A zero distance records -1 on this leg and 1 on the
                                            ' return leg.
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                ' Example: OM_Distance = 50 records 1 here and -1 on
                                                ' the return leg.
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Multiplying by 1 passes OM_Distance unchanged, and
                                            ' the return leg multiplies by -1. Example: starting
                                            ' at 200 with a distance of 50, a mode 1 leg reaches
                                            ' 250 and sets switch3. If the mode is then changed to
                                            ' 2 while switch4 is False, the next leg moves -50
                                            ' back to 200, and the one after moves +50 to 250.
                                            Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' t_move is passed MP_Acceleration and MP_Deceleration
                                            ' as stored, without Math.Abs. r_move and rs_move on
                                            ' the same legs are given Math.Abs of their rates.
                                            Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        ' Relative S moves have no equal-rate check. rs_move gets
                                        ' only acceleration and S acceleration, so MP_Deceleration
                                        ' and MP_S_Deceleration are not used on this path.
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            ' Example: OM_Distance = -30 records -1, and rs_move
                                            ' moves by -30.
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' rs_move gets Math.Abs of both rates, while the distance
                                        ' keeps its sign and selects the direction.
                                        Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                            MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                            Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' This is the same flag the absolute branch uses. Its state
                                    ' carries over when intSelectedIndexa changes.
                                    switch3 = True
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                Else
                                    ' This is the return leg of relative mode 1. It uses the same
                                    ' three calls with the distance negated, so the two commanded
                                    ' distances, +d and -d, sum to zero over a full cycle.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                ' The direction is inverted because the distance is
                                                ' negated below. A positive OM_Distance moves
                                                ' backward on this leg.
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' Negating the argument leaves OM_Distance itself
                                            ' unchanged, so the next leg again uses the stored
                                            ' sign.
                                            Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' Example: OM_Distance = 50 records -1, and t_move
                                            ' moves by -50 with the rates as stored.
                                            Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                             MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                             MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        ' As on the first leg, rs_move takes Math.Abs of the
                                        ' acceleration and the S acceleration. Only the sign of
                                        ' the distance differs.
                                        Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                          MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                          Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Cleared so the next pass moves by +OM_Distance again.
                                    switch3 = False
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                End If
                            ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2 Then
                                ' Relative mode 2 uses switch4, like absolute mode 2, so its
                                ' alternation is independent of switch3.
                                If switch4 = False Then
                                    ' The first leg of relative mode 2 negates the distance, the
                                    ' mirror image of mode 1. With OM_Distance = 50 it records -1
                                    ' and moves by -50.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' Same r_move call as the return leg of mode 1: the
                                            ' distance is negated and the acceleration goes
                                            ' through Math.Abs.
                                            Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' t_move again receives the linear rates without
                                            ' Math.Abs.
                                            Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                            MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                            MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        ' rs_move again ignores MP_Deceleration and
                                        ' MP_S_Deceleration.
                                        Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, _
                                          MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                          Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Set so the next pass in mode 2 takes the +OM_Distance leg.
                                    switch4 = True
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                Else
                                    ' The second leg of mode 2 uses the distance unchanged. It has
                                    ' the same calls and the same direction rule as the first leg
                                    ' of mode 1.
                                    If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                        If MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) Then
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                                MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                                Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Example: OM_Distance = 50 records 1, and t_move
                                            ' moves by +50.
                                            Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                             MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                             MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' With OM_Distance = -20 this records -1 and moves by -20,
                                        ' reversing the +20 of the first leg.
                                        Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, _
                                            MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), _
                                            Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Cleared so mode 2 returns to its negated leg on the next
                                    ' pass.
                                    switch4 = False
                                    ' Same delay rule as every other leg: skipped when in_move(i)
                                    ' was cleared during the move, and taken from MP_Delay for the
                                    ' axis in intChoiceAxisNoa(i).
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(CType(MP_Delay(intChoiceAxisNoa(i)), Integer))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' This runs on every pass, including paused and idle ones. The loop therefore polls
            ' every 100 ms and adds 100 ms to each gap between moves.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub


#End Region
End Class
