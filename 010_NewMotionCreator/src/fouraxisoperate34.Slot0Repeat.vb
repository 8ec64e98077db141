Imports System.Convert

Partial Friend Class fouraxisoperate34
    Inherits Form

#Region "Thread 所使用之 Function "  'Ex: repeat

    ''' <summary>
    ''' Repeat loop for one axis. Each pass issues at most one stroke, toward whichever end is next,
    ''' then pauses for MP_Delay. The settings arrays are read fresh on every stroke, so edits take
    ''' effect on the next stroke.
    ''' </summary>
    Public Sub Thread_repeat_mode_0()
        ' Each absolute repeat-mode-1 comparison reads the axis position into this variable just
        ' before it compares. It is declared outside the loop, so it keeps its value between
        ' passes, but every branch that compares against it first calls get_position again.
        Dim feedbackPos As Double
        ' Absolute repeat mode 2 uses this in place of feedbackPos, filled by get_command before
        ' each of its comparisons. Relative strokes use neither variable, because their direction
        ' comes from the sign of OM_Distance.
        Dim commandPos As Double

        ' The loop has no exit condition. It runs until its thread is ended from outside.
        While (True)
            ' Save_Config_Click holds bolInRWData True while it writes the parameter file, so no
            ' stroke is issued during a save and the loop only waits in its 100 ms sleep. The flag
            ' is checked once per pass, before the stroke is chosen, so a save that starts after
            ' this check does not hold back that pass's stroke.
            If (bolInRWData = False) Then
                ' Only slot 0 is served. in_move, intSelectedIndexa and intChoiceAxisNoa are
                ' indexed by this slot. Every setting array is indexed by the axis number
                ' intChoiceAxisNoa(i), so those arrays need at least axis number + 1 elements.
                For i As Integer = 0 To 0
                    ' Only the value 1 issues strokes; 0 or any other value leaves the pass idle.
                    ' Close_Renamed_Click writes 0 to in_move(0), so after the form's Close button
                    ' the loop sends no further strokes while it keeps polling every 100 ms.
                    If (in_move(i) = 1) Then
                        ' Index 0 moves between the absolute targets OM_Position1 and
                        ' OM_Position2. Index 1 moves by OM_Distance from where the axis is. Any
                        ' other index issues nothing.
                        If (intSelectedIndexa(i) = 0) Then
                            ' Mode 1 goes to OM_Position1 first and then alternates. Mode 2 goes
                            ' to OM_Position2 first. Any other value issues no stroke.
                            If (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1) Then
                                ' switch1 is a single flag shared by every axis. It is flipped
                                ' only after a stroke is issued, so each pass sends the axis to
                                ' the other end from the previous pass.
                                If (switch1 = False) Then
                                    ' The Vel_T_Curve handlers write 0 here, which selects the
                                    ' trapezoid calls below. Any non-zero value, such as the 1
                                    ' written by the Vel_S_Curve handlers, falls through to the
                                    ' S-curve branch.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        ' The comparison uses the signed settings. So 100 and -100
                                        ' take the ta_move branch even though Math.Abs hands it
                                        ' 100 for both.
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            ' The axis is read fresh on each stroke, so the
                                            ' recorded direction follows where the axis is at that
                                            ' moment. For example, OM_Position1 = 1000 with a
                                            ' reading of 250 records 1, and a reading of 1200
                                            ' records -1.
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            ' A target equal to the current reading records -1,
                                            ' although no travel is needed.
                                            If (OM_Position1(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                ' move_direction is set before the move call, so it
                                                ' already shows the new heading while the call runs.
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                ' move_direction is only recorded here and is not
                                                ' passed to any move call, so the target position
                                                ' alone decides which way the axis travels.
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' a_move takes a single ramp value and receives
                                            ' MP_Acceleration as stored, without Math.Abs. The
                                            ' equality test above means the deceleration setting
                                            ' holds the same number, so passing one value drops
                                            ' nothing.
                                            Call Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            ' Each of the four curve and ramp branches repeats its
                                            ' own position read and direction test, so a change to
                                            ' one branch has to be copied to the other three and
                                            ' to the mirrored OM_Position2 half.
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' Unequal ramps go to ta_move with acceleration and
                                            ' deceleration as separate magnitudes. For example,
                                            ' MP_Acceleration = 200 and MP_Deceleration = -50
                                            ' reach the card as 200 and 50, so the signs entered
                                            ' in the form have no effect on this call.
                                            Call Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        ' s_move is used only when the linear and the S parts of
                                        ' acceleration and deceleration both match. Otherwise
                                        ' tas_move receives all four values.
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                            ' For the S-curve with matching ramp pairs, the axis
                                            ' position is read just before the direction test, as
                                            ' in the trapezoid branches.
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' s_move receives only the acceleration and the S
                                            ' acceleration, because the test above makes the
                                            ' deceleration pair equal to them. For example,
                                            ' 100/100 with S values 20/20 calls s_move with 100
                                            ' and 20, while S values 20/30 send the stroke to
                                            ' tas_move instead.
                                            Call Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' tas_move takes the four ramp values in the order
                                            ' acceleration, S acceleration, deceleration, S
                                            ' deceleration, all as magnitudes. Reordering these
                                            ' arguments would swap the ramp shapes without raising
                                            ' any error.
                                            Call Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' Flipped after the call, so the next pass heads for
                                    ' OM_Position2.
                                    switch1 = True
                                    ' in_move is read again after the stroke is issued. If another
                                    ' thread clears it during the call, the pause is skipped and
                                    ' the loop goes straight back to the 100 ms poll.
                                    If (in_move(i) = 1) Then
                                        ' MP_Delay is a Double and is converted to whole
                                        ' milliseconds with round-half-to-even, so 2.5 pauses 2 ms
                                        ' and 3.5 pauses 4 ms. It must lie between 0 and
                                        ' Int32.MaxValue: -1 blocks this thread forever, and other
                                        ' negatives or larger values throw.
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    ' switch1 True means the previous mode-1 stroke went to
                                    ' OM_Position1. This half repeats the same four-way curve and
                                    ' ramp choice with OM_Position2 as the target.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            ' Here the direction is taken against OM_Position2.
                                            ' For example, OM_Position2 = -200 with a reading of 0
                                            ' records -1.
                                            If (OM_Position2(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' As in the OM_Position1 half, a_move gets
                                            ' MP_Acceleration without Math.Abs, while the other
                                            ' absolute calls pass magnitudes.
                                            Call Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move toward OM_Position2, with acceleration and
                                            ' deceleration passed as separate magnitudes.
                                            Call Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' s_move toward OM_Position2 runs only when both the
                                            ' linear and the S ramp pairs match.
                                            Call Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Call Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > feedbackPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' tas_move toward OM_Position2 uses the same argument
                                            ' order as the OM_Position1 call above.
                                            Call Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' Flipped back, so the next pass heads for OM_Position1 again.
                                    switch1 = False
                                    If (in_move(i) = 1) Then
                                        ' MP_Delay is read when this line runs, so a delay edited
                                        ' in the form before this point already applies to this
                                        ' pause.
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                End If
                            ElseIf (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2) Then
                                ' Mode 2 mirrors mode 1: OM_Position2 while switch2 is False, then
                                ' OM_Position1.
                                If (switch2 = False) Then
                                    ' Mode 2 starts at OM_Position2. On the first pass, with both
                                    ' flags False, mode 1 heads for OM_Position1 and mode 2 for
                                    ' OM_Position2.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            ' Mode 2 decides direction from get_command into
                                            ' commandPos, where mode 1 uses get_position into
                                            ' feedbackPos. Swapping one call for the other changes
                                            ' which reading decides move_direction.
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            ' The direction is taken against the commanded
                                            ' position. For example, OM_Position2 = 500 with
                                            ' commandPos = 500 records -1, because only a strictly
                                            ' greater target records 1.
                                            If (OM_Position2(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' a_move toward OM_Position2, again with
                                            ' MP_Acceleration passed signed.
                                            Call Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move takes acceleration and deceleration
                                            ' magnitudes, as in mode 1.
                                            Call Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        ' The combined test is the same as in mode 1. Both the
                                        ' linear pair and the S pair must match for s_move, and a
                                        ' mismatch in either sends the stroke to tas_move.
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            Call Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position2(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' tas_move takes the four magnitudes in the same order
                                            ' as every other tas_move call in this loop.
                                            Call Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' switch2 is separate from switch1. Changing the repeat mode
                                    ' mid-run resumes the new mode from wherever its own flag was
                                    ' last left.
                                    switch2 = True
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    ' switch2 True means the last mode-2 stroke went to
                                    ' OM_Position2. This half returns to OM_Position1 and still
                                    ' uses the commanded position for the direction test.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            ' For example, OM_Position1 = 0 with commandPos = 300
                                            ' records -1.
                                            If (OM_Position1(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' a_move toward OM_Position1 with the signed
                                            ' acceleration.
                                            Call Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                        Else
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' ta_move toward OM_Position1 with acceleration and
                                            ' deceleration magnitudes.
                                            Call Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    Else
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i)) And MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' s_move toward OM_Position1 when both ramp pairs
                                            ' match.
                                            Call Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            Call Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                            If (OM_Position1(intChoiceAxisNoa(i)) > commandPos) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' tas_move toward OM_Position1 with all four ramp
                                            ' magnitudes.
                                            Call Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                        End If
                                    End If
                                    ' The reset makes the next mode-2 pass head for OM_Position2
                                    ' again, so the targets run OM_Position2, OM_Position1,
                                    ' OM_Position2 and so on.
                                    switch2 = False
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                End If
                            End If
                        ElseIf (intSelectedIndexa(i) = 1) Then
                            ' Relative mode 1 starts with +OM_Distance and then alternates. With
                            ' OM_Distance = 5 the strokes are +5, -5, +5 with directions 1, -1, 1,
                            ' so each pair returns to the start.
                            If (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1) Then
                                ' switch1 is also the alternation flag for absolute mode 1. If the
                                ' index changes from 0 to 1 mid-run after an absolute stroke left
                                ' switch1 True, the first relative stroke sends -OM_Distance
                                ' rather than +OM_Distance.
                                If (switch1 = False) Then
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        ' Equal signed ramps select r_move, which takes one ramp
                                        ' value. Unequal ramps select t_move, which takes both.
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            ' Direction comes from the sign of OM_Distance, not
                                            ' from a position reading. A distance of 0 records -1
                                            ' on this stroke and 1 on the reversed one.
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' The *1 leaves the distance unchanged and pairs with
                                            ' the *-1 of the reverse stroke. r_move receives the
                                            ' acceleration as a magnitude.
                                            Call Pci_8134.r_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' t_move receives MP_Acceleration and MP_Deceleration
                                            ' as stored, without Math.Abs, unlike the r_move and
                                            ' rs_move calls on the relative path.
                                            Call Pci_8134.t_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        ' The S-curve relative stroke records its direction with
                                        ' the same sign rule as the trapezoid strokes.
                                        If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' The relative S-curve stroke takes no deceleration values
                                        ' and makes no equal-ramp check. MP_Deceleration and
                                        ' MP_S_Deceleration have no effect on this path.
                                        Call Pci_8134.rs_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Setting the flag after the forward stroke makes the next
                                    ' pass send -OM_Distance.
                                    switch1 = True
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    ' switch1 True selects the reverse relative stroke, and every
                                    ' call in this half negates OM_Distance.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                ' The signs are mirrored here because the distance
                                                ' is sent multiplied by -1.
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' For example, OM_Distance = 5 sends -5 and records
                                            ' -1, and OM_Distance = -3 sends +3 and records 1.
                                            Call Pci_8134.r_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' t_move gets the negated distance and the ramp values
                                            ' as stored.
                                            Call Pci_8134.t_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        ' The reverse S-curve stroke also ignores both
                                        ' deceleration settings.
                                        Call Pci_8134.rs_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Clearing the flag makes the next pass send +OM_Distance,
                                    ' which returns the axis to where the forward stroke started.
                                    switch1 = False
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                End If
                            ElseIf (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2) Then
                                ' Relative mode 2 starts with -OM_Distance. With OM_Distance = 5
                                ' the strokes are -5, +5, -5 and the directions -1, 1, -1.
                                If (switch2 = False) Then
                                    ' Curve_Mode and the ramp test choose among r_move, t_move and
                                    ' rs_move exactly as in relative mode 1, but this first stroke
                                    ' negates the distance.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' For example, OM_Distance = 5 sends -5 and records
                                            ' -1.
                                            Call Pci_8134.r_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            End If
                                            ' t_move with the negated distance and the signed ramp
                                            ' values.
                                            Call Pci_8134.t_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        ' rs_move with the negated distance; the deceleration
                                        ' settings are not passed.
                                        Call Pci_8134.rs_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' switch2 is shared with absolute mode 2. Switching between
                                    ' the absolute and relative index mid-run picks up from
                                    ' wherever this flag was last left.
                                    switch2 = True
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    ' This reverse stroke sends +OM_Distance, which undoes the
                                    ' previous -OM_Distance stroke.
                                    If (Curve_Mode(intChoiceAxisNoa(i)) = 0) Then
                                        ' This reverse stroke of mode 2 makes the same call choice
                                        ' as the forward stroke of mode 1 and sends the distance
                                        ' unchanged.
                                        If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' For example, OM_Distance = 5 sends +5 and records 1.
                                            Call Pci_8134.r_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                        Else
                                            If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                                move_direction(intChoiceAxisNoa(i)) = 1
                                            Else
                                                move_direction(intChoiceAxisNoa(i)) = -1
                                            End If
                                            ' t_move with the unchanged distance and the ramp
                                            ' values as stored.
                                            Call Pci_8134.t_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                        End If
                                    Else
                                        If (OM_Distance(intChoiceAxisNoa(i)) > 0) Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' rs_move with the unchanged distance and the acceleration
                                        ' magnitudes.
                                        Call Pci_8134.rs_move(intChoiceAxisNoa(i), (OM_Distance(intChoiceAxisNoa(i))) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                    End If
                                    ' Clearing the flag makes the next mode-2 pass send
                                    ' -OM_Distance again.
                                    switch2 = False
                                    If (in_move(i) = 1) Then
                                        System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' This sleep runs on every pass, including while bolInRWData is True. The gap between
            ' strokes is therefore MP_Delay plus this 100 ms plus the time of the move call. For
            ' example, MP_Delay = 500 issues strokes a little over 600 ms apart.
            System.Threading.Thread.Sleep(100) 'unit ms
        End While
    End Sub

#End Region

End Class
