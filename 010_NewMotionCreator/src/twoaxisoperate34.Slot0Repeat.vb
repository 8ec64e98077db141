' Runs an endless polling loop that drives one chosen axis back and forth between two targets
' while repeat motion is armed. On each pass it checks bolInRWData and in_move(0). If motion is
' allowed, intSelectedIndexa(0) chooses between absolute targets (OM_Position1 and OM_Position2)
' and a signed relative step (OM_Distance). Curve_Mode and the acceleration settings then pick one
' Pci_8134 move call, the travel sign is stored in move_direction, and switch1 or switch2 is
' flipped so the next pass heads the other way. The method pauses MP_Delay after each command and
' 50 ms on every pass, and never returns, so the thread that calls it is held for good.
Imports System.Threading

Partial Friend Class twoaxisoperate34
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The label and the GoTo at the end form a loop with no exit. Whether moves happen depends
    ''' only on in_move(0) and bolInRWData, which this method reads but never writes. Slot index k
    ''' stays 0, so only entry 0 of in_move, intSelectedIndexa and intChoiceAxisNoa is used.
    ''' intChoiceAxisNoa(0) then indexes every per-axis array: positions, distance, velocities,
    ''' rates, curve mode, repeat mode, delay and move_direction.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        ' get_position fills this with the axis's measured position. It is used only to decide
        ' direction in absolute repeat mode 1.
        Dim posnow As Double
        ' get_command fills this with the axis's commanded position. Absolute repeat mode 2
        ' compares targets against it instead of posnow.
        Dim commandpos As Double
    ' Each polling pass starts again here after the 50 ms pause at the bottom of the method.
    rptmode0:

        ' While bolInRWData is True the whole motion block is skipped and the pass only sleeps, so
        ' no new move is issued while that flag is raised.
        If Not bolInRWData Then
            Dim k As Int32 = 0
            ' Only the value 1 arms repetition. Any other value in in_move(0) makes the pass idle,
            ' and the loop keeps polling until it becomes 1 again.
            If in_move(k) = 1 Then
                ' Selection 0 means absolute targets. The axis alternates between OM_Position1 and
                ' OM_Position2, and the current position only decides the sign stored in
                ' move_direction.
                If intSelectedIndexa(k) = 0 Then
                    ' Only the repeat mode values 1 and 2 are handled. With any other value this
                    ' selection commands nothing and the pass just sleeps.
                    If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(k)) = 1 Then
                        ' switch1 is a class field that is not reset here, so its value when the
                        ' loop starts decides the first target. False sends the axis to
                        ' OM_Position1.
                        If switch1 = False Then
                            ' Curve_Mode 0 uses the calls without S-acceleration arguments (a_move
                            ' or ta_move). Any nonzero value takes the s_move or tas_move branches
                            ' below.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                ' When acceleration equals deceleration, a_move is called with the
                                ' single rate. Otherwise ta_move gets both rates. The comparison
                                ' is exact, so 500 against 500.0001 goes to ta_move.
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    ' The position is read right before choosing direction, so the
                                    ' sign reflects where the axis is now rather than where the
                                    ' previous leg was aimed.
                                    Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                    ' The result is +1 only when the target is strictly above the
                                    ' reading. Equal values give -1. Example: posnow 0 and
                                    ' OM_Position1 1000 give +1.
                                    If OM_Position1(intChoiceAxisNoa(k)) > posnow Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    ' The target is absolute, so this same call issued again at
                                    ' 1000 would cover no distance. Flipping switch1 below is what
                                    ' sends the next pass somewhere else.
                                    Call Pci_8134.a_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)))
                                Else
                                    Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                    If OM_Position1(intChoiceAxisNoa(k)) > posnow Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    ' ta_move gets the absolute values of both rates, so a stored
                                    ' -2000 reaches the call as 2000.
                                    Call Pci_8134.ta_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))))
                                End If
                            ElseIf MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) And MP_S_Deceleration(intChoiceAxisNoa(k)) = MP_S_Acceleration(intChoiceAxisNoa(k)) Then
                                ' This branch runs when Curve_Mode is nonzero and both pairs
                                ' match: acceleration with deceleration, and S-acceleration with
                                ' S-deceleration. A mismatch in either pair falls through to
                                ' tas_move. VB's And evaluates both comparisons even when the
                                ' first is False.
                                Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                If OM_Position1(intChoiceAxisNoa(k)) > posnow Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                ' s_move gets one rate and one S-rate. The deceleration values are
                                ' not passed, but the branch test guarantees they equal the ones
                                ' that are.
                                Call Pci_8134.s_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))

                            Else
                                Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                If OM_Position1(intChoiceAxisNoa(k)) > posnow Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                ' tas_move gets all four magnitudes in this order: acceleration,
                                ' S-acceleration, deceleration, S-deceleration.
                                Call Pci_8134.tas_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(k))))

                            End If
                            ' switch1 is set only after the move has been commanded, so the next
                            ' armed pass chooses OM_Position2.
                            switch1 = True
                            ' in_move(0) is read again here. If it was cleared while the move was
                            ' being issued, the MP_Delay dwell is skipped. Thread.Sleep treats the
                            ' value as milliseconds.
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        Else
                            ' This is the return leg of mode 1. It uses the same profile rules as
                            ' the first leg but targets OM_Position2.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                    ' Continuing the earlier trace: after the axis reaches 1000,
                                    ' OM_Position2 of 0 is not above posnow 1000, so
                                    ' move_direction becomes -1.
                                    If OM_Position2(intChoiceAxisNoa(k)) > posnow Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.a_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)))
                                Else
                                    Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                    If OM_Position2(intChoiceAxisNoa(k)) > posnow Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.ta_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))))
                                End If
                            ElseIf MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) And MP_S_Deceleration(intChoiceAxisNoa(k)) = MP_S_Acceleration(intChoiceAxisNoa(k)) Then
                                Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                If OM_Position2(intChoiceAxisNoa(k)) > posnow Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.s_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))

                            Else
                                Call Pci_8134.get_position(intChoiceAxisNoa(k), posnow)
                                If OM_Position2(intChoiceAxisNoa(k)) > posnow Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.tas_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(k))))

                            End If
                            ' Clearing switch1 closes the cycle. Armed passes alternate
                            ' OM_Position1, OM_Position2, OM_Position1, and so on, for as long as
                            ' in_move(0) stays 1.
                            switch1 = False
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        End If
                    ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(k)) = 2 Then
                        ' Mode 2 keeps its own toggle, switch2, which is separate from switch1.
                        ' Its first leg (switch2 False) heads to OM_Position2 rather than
                        ' OM_Position1.
                        If switch2 = False Then
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    ' Mode 2 reads the commanded position rather than the measured
                                    ' one. Direction is therefore judged against where the
                                    ' controller was last told to go.
                                    Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                    ' Example: commandpos 1000 and OM_Position2 0 give -1. A
                                    ' target equal to commandpos also gives -1.
                                    If OM_Position2(intChoiceAxisNoa(k)) > commandpos Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.a_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)))
                                Else
                                    Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                    If OM_Position2(intChoiceAxisNoa(k)) > commandpos Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.ta_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))))
                                End If
                            ElseIf MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) And MP_S_Deceleration(intChoiceAxisNoa(k)) = MP_S_Acceleration(intChoiceAxisNoa(k)) Then
                                Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                If OM_Position2(intChoiceAxisNoa(k)) > commandpos Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.s_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))

                            Else
                                Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                If OM_Position2(intChoiceAxisNoa(k)) > commandpos Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.tas_move(intChoiceAxisNoa(k),OM_Position2(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(k))))

                            End If
                            ' switch2 True makes the next armed pass take the OM_Position1 leg
                            ' below.
                            switch2 = True
                            ' The dwell runs only if in_move(0) is still 1. Otherwise control goes
                            ' straight to the 50 ms pause.
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))

                        Else
                            ' This is the return leg of mode 2. It heads to OM_Position1 with the
                            ' same Curve_Mode and rate-matching rules as the other legs.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                    ' Example: commandpos 0 and OM_Position1 1000 give +1.
                                    If OM_Position1(intChoiceAxisNoa(k)) > commandpos Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.a_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)))
                                Else
                                    Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                    If OM_Position1(intChoiceAxisNoa(k)) > commandpos Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.ta_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))))
                                End If
                            ElseIf MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) And MP_S_Deceleration(intChoiceAxisNoa(k)) = MP_S_Acceleration(intChoiceAxisNoa(k)) Then
                                Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                If OM_Position1(intChoiceAxisNoa(k)) > commandpos Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.s_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))

                            Else
                                Call Pci_8134.get_command(intChoiceAxisNoa(k), commandpos)
                                If OM_Position1(intChoiceAxisNoa(k)) > commandpos Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.tas_move(intChoiceAxisNoa(k),OM_Position1(intChoiceAxisNoa(k)), MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(k))))

                            End If
                            ' Clearing switch2 returns mode 2 to its OM_Position2 leg on the next
                            ' armed pass.
                            switch2 = False
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))

                        End If
                    End If
                ElseIf intSelectedIndexa(k) = 1 Then
                    ' Selection 1 means relative moves of OM_Distance. No position is read, so
                    ' direction comes only from the sign of the distance and the leg's multiplier.
                    If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(k)) = 1 Then
                        ' Mode 1 with switch1 False moves by +OM_Distance. The other leg moves by
                        ' -OM_Distance.
                        If switch1 = False Then
                            ' With Curve_Mode nonzero, relative legs always use rs_move, whatever
                            ' the deceleration values are. There is no separate mismatched-rate
                            ' S-branch as in the absolute moves.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    ' Example: OM_Distance 500 gives move_direction +1 and a step
                                    ' of +500. A distance of 0 gives -1 in this leg.
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    ' Multiplying by 1 keeps the stored sign. The opposite leg
                                    ' multiplies by -1, so each pair of legs nets zero
                                    ' displacement, apart from anything that shifts the axis
                                    ' between them.
                                    Call Pci_8134.r_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))))
                                Else
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    ' t_move gets the acceleration and deceleration as stored. The
                                    ' r_move and rs_move calls wrap their rates in Math.Abs.
                                    Call Pci_8134.t_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)), MP_Deceleration(intChoiceAxisNoa(k)))
                                End If
                            Else
                                If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                ' rs_move gets the acceleration and S-acceleration magnitudes. The
                                ' deceleration fields are not passed in this leg.
                                Call Pci_8134.rs_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))
                            End If
                            ' After this the next armed pass runs the negated leg.
                            switch1 = True
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        Else
                            ' This is the return leg of mode 1. The distance is negated:
                            ' OM_Distance 500 becomes a -500 step with move_direction -1, and a
                            ' zero distance gives +1 here.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    End If
                                    ' OM_Distance * -1 reverses the step without changing the
                                    ' stored distance.
                                    Call Pci_8134.r_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))))
                                Else
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    End If
                                    Call Pci_8134.t_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)), MP_Deceleration(intChoiceAxisNoa(k)))
                                End If
                            Else
                                If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                End If
                                Call Pci_8134.rs_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))
                            End If
                            ' Clearing switch1 brings mode 1 back to the +OM_Distance leg on the
                            ' next armed pass.
                            switch1 = False
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        End If
                    ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(k)) = 2 Then
                        ' Mode 2 mirrors mode 1 with the legs swapped. Its first leg moves
                        ' -OM_Distance and its second +OM_Distance. Example: OM_Distance 500 gives
                        ' -500 and then +500.
                        If switch2 = False Then
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    ' The step here is negated, so a positive distance means
                                    ' negative travel (-1), and zero or negative distances give
                                    ' +1.
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    End If
                                    Call Pci_8134.r_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))))
                                Else
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    End If
                                    Call Pci_8134.t_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)), MP_Deceleration(intChoiceAxisNoa(k)))
                                End If
                            Else
                                If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                End If
                                Call Pci_8134.rs_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * -1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))
                            End If
                            ' switch2 True selects the positive-step leg on the next armed pass.
                            switch2 = True
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        Else
                            ' This is the second leg of mode 2. It steps by +OM_Distance and sets
                            ' direction from the distance's own sign.
                            If Curve_Mode(intChoiceAxisNoa(k)) = 0 Then
                                If MP_Deceleration(intChoiceAxisNoa(k)) = MP_Acceleration(intChoiceAxisNoa(k)) Then
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.r_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))))
                                Else
                                    If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                        move_direction(intChoiceAxisNoa(k)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(k)) = -1
                                    End If
                                    Call Pci_8134.t_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), MP_Acceleration(intChoiceAxisNoa(k)), MP_Deceleration(intChoiceAxisNoa(k)))
                                End If
                            Else
                                If OM_Distance(intChoiceAxisNoa(k)) > 0 Then
                                    move_direction(intChoiceAxisNoa(k)) = 1
                                Else
                                    move_direction(intChoiceAxisNoa(k)) = -1
                                End If
                                Call Pci_8134.rs_move(intChoiceAxisNoa(k),OM_Distance(intChoiceAxisNoa(k)) * 1, MP_Start_vel(intChoiceAxisNoa(k)), MP_Max_vel(intChoiceAxisNoa(k)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(k))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(k))))
                            End If
                            ' Clearing switch2 makes the following armed pass step by -OM_Distance
                            ' again.
                            switch2 = False
                            If in_move(k) = 1 Then Thread.Sleep(MP_Delay(intChoiceAxisNoa(k)))
                        End If
                    End If
                End If

            End If

        End If
        ' This pause runs on every pass, idle or not, so polling happens at most about 20 times
        ' per second. Any MP_Delay and the time spent inside the move calls come on top of that.
        Thread.Sleep(50)
        ' The jump is unconditional. The method only ends if its thread is ended from outside.
        GoTo rptmode0

    End Sub
End Class
