Partial Friend Class twoaxisoperate32
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Background loop for the X slot only. Each pass sends at most one stroke, then waits
    ''' MP_Delay if the axis is still running, then 100 ms. With MP_Delay = 500 a new command is
    ''' sent roughly every 600 ms plus the time the calls take. Odd and even strokes alternate
    ''' between two absolute targets or between +OM_Distance and -OM_Distance.
    ''' </summary>
    Public Sub Thread_repeat_mode_0()

        ' There is no exit condition, so the loop runs until the thread is ended from outside.
        While True
            ' This flag is read once at the top of each pass. A settings read or write that
            ' starts after this check does not hold back the stroke already being sent in the
            ' same pass.
            If bolInRWData = False Then
                ' stepx is fixed at 0 and indexes the per-slot arrays in_move, intSelectedIndexa
                ' and intChoiceAxisNoa. Every per-axis array and card call below goes through
                ' intChoiceAxisNoa(stepx), which is looked up again at each access. A change to
                ' that entry while a pass runs therefore takes effect from the next access onward.
                Dim stepx As Integer
                'No1 axis X
                stepx = 0 'X
                ' When the slot is not running, the pass does nothing except the 100 ms sleep
                ' below.
                If in_move(stepx) = 1 Then
                    ' Index 0 takes the absolute branch and 1 takes the relative branch. Any other
                    ' index sends no stroke, and so does a repeat mode other than 1 or 2, so the
                    ' pass only sleeps. cmd_STOP_1_Click writes 0 into ABSOLUTE_Move_Repeat_Mode
                    ' for the axis that panel 1 holds, which idles that axis the same way.
                    If intSelectedIndexa(stepx) = 0 Then

                        'ABSOLUTE MOVE
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(stepx)) = 1 Then
                            ' switch1 is the phase flag for repeat mode 1 in both the absolute and
                            ' the relative branch. False sends the first stroke and True sends the
                            ' second. Because both branches share it, switching intSelectedIndexa
                            ' between strokes continues the current phase. cmd_STOP_1_Click clears
                            ' it, and Load clears it only when no parameter file exists.
                            If switch1 = False Then
                                ' Curve_Mode 0 selects between a_move and ta_move. Any nonzero
                                ' value selects between s_move and tas_move.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    ' Equal acceleration and deceleration selects the call
                                    ' that takes one rate. Otherwise ta_move receives both
                                    ' rates as absolute values.
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' position is declared inside this If block, so each
                                        ' branch has its own variable of that name. It is filled
                                        ' by the call on the next line before it is compared.
                                        Dim position As Double
                                        ' The position is read once, just before the command is
                                        ' sent. Only this one reading decides move_direction for
                                        ' the stroke.
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        ' The comparison is strict, so a target equal to the
                                        ' current reading records direction -1 even though the
                                        ' axis does not need to move.
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            ' move_direction is indexed by the physical axis, not
                                            ' by the slot. This routine writes it on every stroke
                                            ' but never reads it.
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            ' This else branch also covers a target equal to the
                                            ' reading, which the strict comparison above sends
                                            ' here.
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' a_move is the only absolute call here that gets
                                        ' MP_Acceleration without Math.Abs. For example, a stored
                                        ' acceleration of -5000 reaches a_move as -5000 but
                                        ' reaches ta_move, s_move and tas_move as 5000.
                                        Call Pci_8132.B_8132_a_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), MP_Acceleration(intChoiceAxisNoa(stepx)))
                                    Else
                                        ' Redeclaring position is legal because this Else block is
                                        ' a separate scope from the If block above.
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' ta_move takes the target, the start and maximum
                                        ' velocity, and then the acceleration and deceleration
                                        ' magnitudes in that order. Swapping the last two would
                                        ' exchange the ramp rates.
                                        Call Pci_8132.B_8132_ta_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    ' The single-rate s_move is used only when both pairs
                                    ' match: acceleration equals deceleration and
                                    ' S-acceleration equals S-deceleration. For example, accel
                                    ' 5000/decel 5000 with S 100/200 still goes to tas_move.
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) And MP_S_Deceleration(intChoiceAxisNoa(stepx)) = MP_S_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' This is the S-curve counterpart of the equal-rate
                                        ' branch. The position reading and the direction rule are
                                        ' the same as for a_move.
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' s_move receives only the acceleration and S-acceleration
                                        ' magnitudes. The deceleration values are not passed
                                        ' because the test above found them equal.
                                        Call Pci_8132.B_8132_s_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' tas_move takes four magnitudes in a fixed order:
                                        ' acceleration, S-acceleration, deceleration and
                                        ' S-deceleration. The pairs are interleaved, not grouped
                                        ' as accel/decel.
                                        Call Pci_8132.B_8132_tas_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                End If
                                'Set flag >>>
                                switch1 = True
                                ' in_move is checked again here so that a stop requested while
                                ' the command was being sent skips the delay. The phase flag
                                ' has already been flipped by then, so after a stop and
                                ' restart the axis heads for the other end rather than
                                ' repeating the last stroke.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            Else
                                ' The second half of the mode 1 cycle goes to OM_Position2,
                                ' with the direction recomputed from a fresh position reading.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    ' The choice of call is made again for this stroke from the
                                    ' current arrays. A setting edited between the two strokes of
                                    ' one cycle therefore already applies to the return stroke.
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' With OM_Position1 = 0 and OM_Position2 = 1000, the first
                                        ' pass commands 0 and this pass commands 1000. Each
                                        ' further pair of passes repeats that cycle.
                                        Call Pci_8132.B_8132_a_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), MP_Acceleration(intChoiceAxisNoa(stepx)))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' This is the same ta_move argument order as the first
                                        ' stroke; only the target changes to OM_Position2.
                                        Call Pci_8132.B_8132_ta_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) And MP_S_Deceleration(intChoiceAxisNoa(stepx)) = MP_S_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' This is the S-curve equal-rate call for the return
                                        ' stroke, with the same two magnitudes as the first
                                        ' stroke.
                                        Call Pci_8132.B_8132_s_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' This is the tas_move call for the return stroke, with
                                        ' the same interleaved order of the four magnitudes.
                                        Call Pci_8132.B_8132_tas_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                End If

                                ' Clearing the flag sends the next pass back to OM_Position1,
                                ' which closes one full cycle.
                                switch1 = False
                                ' CInt rounds MP_Delay to whole milliseconds, with halves going to
                                ' the even neighbour, so 250.5 gives 250 and 251.5 gives 252. A
                                ' delay of 0 only yields the thread. Thread.Sleep throws for
                                ' negative values other than -1, and -1 waits without end.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(stepx)) = 2 Then
                            'command
                            If switch2 = False Then
                                ' Repeat mode 2 visits the same two targets as mode 1 in the
                                ' opposite order: OM_Position2 first, then OM_Position1.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' In repeat mode 2, position receives the commanded
                                        ' position instead of the feedback reading.
                                        Dim position As Double
                                        ' Repeat mode 2 compares against get_command, the
                                        ' commanded position, while repeat mode 1 reads
                                        ' get_position. The direction can therefore differ
                                        ' between the two modes for the same target if the two
                                        ' readings disagree.
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        ' For example, if the commanded position is 1000 and
                                        ' OM_Position2 is 1000, the strict test records -1 here as
                                        ' well.
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' As in repeat mode 1, a_move receives the acceleration
                                        ' with its sign unchanged, while the other three calls get
                                        ' magnitudes.
                                        Call Pci_8132.B_8132_a_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), MP_Acceleration(intChoiceAxisNoa(stepx)))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        Call Pci_8132.B_8132_ta_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    ' The S-curve single-rate call is chosen by the same two-pair
                                    ' equality test as in repeat mode 1.
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) And MP_S_Deceleration(intChoiceAxisNoa(stepx)) = MP_S_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        Call Pci_8132.B_8132_s_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position2(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        Call Pci_8132.B_8132_tas_move(intChoiceAxisNoa(stepx), OM_Position2(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                End If

                                'Set flag >>>
                                switch2 = True
                                ' As in mode 1, a stop during the command skips the delay, but
                                ' switch2 has already been flipped.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            Else
                                ' The second stroke of mode 2 heads for OM_Position1, so with
                                ' OM_Position1 = 0 and OM_Position2 = 1000 the cycle is 1000, then
                                ' 0.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        Dim position As Double
                                        ' Here too the direction is judged against the commanded
                                        ' position, which get_command writes into position.
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' Apart from the comparison source, the target and the
                                        ' call arguments match the first stroke of repeat mode 1.
                                        Call Pci_8132.B_8132_a_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), MP_Acceleration(intChoiceAxisNoa(stepx)))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        Call Pci_8132.B_8132_ta_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) And MP_S_Deceleration(intChoiceAxisNoa(stepx)) = MP_S_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        Call Pci_8132.B_8132_s_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        Dim position As Double
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(stepx), position)
                                        If OM_Position1(intChoiceAxisNoa(stepx)) > position Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' This tas_move call uses the same interleaved magnitudes:
                                        ' acceleration, S-acceleration, deceleration, then
                                        ' S-deceleration.
                                        Call Pci_8132.B_8132_tas_move(intChoiceAxisNoa(stepx), OM_Position1(intChoiceAxisNoa(stepx)), MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                End If

                                ' Clearing the flag sends the next pass back to OM_Position2,
                                ' the starting end of mode 2.
                                switch2 = False
                                ' One pass takes the time of the calls, then MP_Delay, then the
                                ' fixed 100 ms. With MP_Delay = 300 a full two-stroke cycle
                                ' therefore takes at least about 800 ms.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            End If
                        End If
                    ElseIf intSelectedIndexa(stepx) = 1 Then
                        'Relative move
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(stepx)) = 1 Then
                            ' Relative repeat mode 1 moves +OM_Distance and then -OM_Distance,
                            ' so each pair returns to its start. For example, a distance of
                            ' 1000 from 0 goes to 1000 and back to 0.
                            If switch1 = False Then
                                ' Relative strokes use the same Curve_Mode split, but the calls
                                ' are r_move and t_move instead of a_move and ta_move.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    ' When acceleration equals deceleration, r_move is used with
                                    ' one rate. Unlike a_move, it gets the rate as a magnitude.
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' In relative mode the direction comes from the sign
                                        ' of OM_Distance, not from a position reading. A
                                        ' distance of 0 records -1 on the forward stroke and
                                        ' +1 on the return stroke.
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            ' For example, OM_Distance = 500 records +1 and
                                            ' OM_Distance = -500 records -1 for this forward
                                            ' stroke.
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' Multiplying by 1 keeps the stored sign, so this
                                        ' stroke goes the way OM_Distance points.
                                        Call Pci_8132.B_8132_r_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        ' This branch applies when the two rates differ, with the
                                        ' same sign rule for the direction.
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' t_move gets the signed distance followed by the
                                        ' acceleration and deceleration magnitudes.
                                        Call Pci_8132.B_8132_t_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    ' S-curve relative strokes always use rs_move with no
                                    ' check on acceleration and deceleration, and only the
                                    ' acceleration and S-acceleration values are passed.
                                    If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                        move_direction(intChoiceAxisNoa(stepx)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(stepx)) = -1
                                    End If
                                    ' Only the acceleration and S-acceleration magnitudes reach
                                    ' rs_move, so a different deceleration or S-deceleration has
                                    ' no effect on relative S-curve strokes.
                                    Call Pci_8132.B_8132_rs_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                End If
                                'Set flag >>>
                                switch1 = True
                                ' The stop check and delay here follow the same rules as the
                                ' absolute strokes.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            Else
                                ' The return stroke of relative mode 1 sends the negated distance
                                ' with the same choice of call as the forward stroke.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' The direction test is inverted here to match the negated
                                        ' distance. For example, OM_Distance = 500 records -1 and
                                        ' moves -500.
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        End If
                                        ' Multiplying by -1 reverses the stored stroke. For
                                        ' example, OM_Distance = -200 becomes +200 here, and
                                        ' the direction flips with it.
                                        Call Pci_8132.B_8132_r_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        End If
                                        ' t_move receives the negated distance with the same rate
                                        ' magnitudes as the forward stroke.
                                        Call Pci_8132.B_8132_t_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                        move_direction(intChoiceAxisNoa(stepx)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(stepx)) = 1
                                    End If
                                    ' rs_move receives the negated distance with the same two
                                    ' magnitudes as the forward stroke.
                                    Call Pci_8132.B_8132_rs_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                End If

                                'Set flag >>>
                                switch1 = False
                                ' switch1 is False again after this stroke, so the next pass
                                ' starts a new +OM_Distance stroke. With a distance of 1000
                                ' starting from 0, the axis shows 1000 after this pair's first
                                ' pass and 0 after this one.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(stepx)) = 2 Then
                            ' Relative repeat mode 2 runs the same pair in the opposite order:
                            ' -OM_Distance first, then +OM_Distance.
                            If switch2 = False Then
                                ' Relative mode 2 starts with the negated distance, using the same
                                ' curve and rate tests as mode 1.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' For example, OM_Distance = 1000 records -1 and moves
                                        ' -1000 on this first stroke. A distance of 0 records +1.
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        End If
                                        Call Pci_8132.B_8132_r_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        End If
                                        Call Pci_8132.B_8132_t_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    ' In the S-curve case, rs_move is used without any rate
                                    ' comparison, as in relative mode 1.
                                    If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                        move_direction(intChoiceAxisNoa(stepx)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(stepx)) = 1
                                    End If
                                    ' The negated distance is passed, so with 1000 stored the axis
                                    ' moves from 0 to -1000.
                                    Call Pci_8132.B_8132_rs_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * -1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                End If

                                'Set flag >>>
                                switch2 = True
                                ' switch2 is now True, so the next pass sends the +OM_Distance
                                ' stroke that brings the axis back to where this stroke started.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            Else
                                ' The second stroke of relative mode 2 restores the stored sign of
                                ' the distance.
                                If Curve_Mode(intChoiceAxisNoa(stepx)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(stepx)) = MP_Acceleration(intChoiceAxisNoa(stepx)) Then
                                        ' Here the sign test matches the distance again, so
                                        ' OM_Distance = 1000 records +1, the reverse of the first
                                        ' stroke.
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' Continuing the example, this moves +1000 and returns the
                                        ' axis from -1000 to 0.
                                        Call Pci_8132.B_8132_r_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                            move_direction(intChoiceAxisNoa(stepx)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(stepx)) = -1
                                        End If
                                        ' t_move receives the stored distance with the same
                                        ' acceleration and deceleration magnitudes.
                                        Call Pci_8132.B_8132_t_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(stepx))))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(stepx)) > 0 Then
                                        move_direction(intChoiceAxisNoa(stepx)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(stepx)) = -1
                                    End If
                                    ' rs_move receives the stored distance with the acceleration
                                    ' and S-acceleration magnitudes.
                                    Call Pci_8132.B_8132_rs_move(intChoiceAxisNoa(stepx), OM_Distance(intChoiceAxisNoa(stepx)) * 1, MP_Start_vel(intChoiceAxisNoa(stepx)), MP_Max_vel(intChoiceAxisNoa(stepx)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(stepx))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(stepx))))
                                End If

                                ' Clearing the flag makes the next pass start a new
                                ' -OM_Distance stroke.
                                switch2 = False
                                ' After this delay the cycle begins again with the negated
                                ' distance on the next pass. The 100 ms poll below still follows.
                                If in_move(stepx) = 1 Then System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNoa(stepx))))
                            End If
                        End If
                    End If
                End If

            End If

            ' This is the polling period. It applies on every pass, including while settings
            ' are being read or written and while the axis is idle.
            System.Threading.Thread.Sleep(100)

        End While

    End Sub

End Class
