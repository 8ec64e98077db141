Partial Class twoaxisoperate34
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs forever as a polling loop, so it has to run on its own thread; calling it on the form's
    ''' thread would never return. Each pass checks bolInRWData and in_move(1). It then picks a
    ''' target and a motion call from intSelectedIndexa, ABSOLUTE_Move_Repeat_Mode, Curve_Mode and
    ''' the rate settings of axis intChoiceAxisNoa(1). Before every move it writes move_direction
    ''' for that axis. It toggles the form fields switch3 and switch4, which carry the repeat phase
    ''' from pass to pass. Every other input is only read, so a run is steered by changing those
    ''' fields from outside.
    ''' </summary>
    Sub Thread_repeat_mode_1()

        ' Holds the reading from get_position and is compared with the target only in absolute
        ' repeat mode 1. Each branch reads it again just before comparing, so no value from an
        ' earlier pass is used.
        Dim m_position_1 As Double
        ' Plays the same role for absolute repeat mode 2 and is filled from get_command; mode 1
        ' and the relative branches never touch it.
        Dim m_command_1 As Double
        Dim c As Integer
        ' The loop has no exit condition; it ends only when its thread is stopped. Each pass
        ' issues at most one move and one dwell.
        While (1)
            ' While bolInRWData is True, no motion is commanded and the pass only waits 50 ms.
            If (bolInRWData) Then
            Else
                ' c is always 1 here because the 0 * Thread1_plus term adds nothing. This loop
                ' only ever reads entry 1 of in_move, intSelectedIndexa and intChoiceAxisNoa, so
                ' those arrays need at least two elements.
                c = 1 * 1 + 0 * Thread1_plus
                ' This method only reads in_move and never writes it, so starting and stopping
                ' come from outside. Any value other than 1 skips the whole pass except the 50 ms
                ' sleep and leaves switch3 and switch4 as they are. Because the check is made once
                ' at the top, a stop set during a dwell takes effect only after that dwell and the
                ' 50 ms sleep finish.
                If (in_move(c) = 1) Then
                    ' Index 0 shuttles between two absolute positions, and index 1 moves back and
                    ' forth by OM_Distance.
                    If (intSelectedIndexa(c) = 0) Then  '單軸Single

                        ' Repeat mode 1 goes to OM_Position1 first and takes its direction from
                        ' get_position. Mode 2 goes to OM_Position2 first and compares against
                        ' get_command instead. Any other value issues no move, and the pass only
                        ' waits 50 ms.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(c)) = 1 Then
                            ' switch3 is a field, not a local, so the phase survives between
                            ' passes. Each pass issues one move and flips it, giving Position1,
                            ' Position2, Position1 and so on. A run that stops and starts again
                            ' resumes at whichever leg was next.
                            If switch3 = False Then
                                ' Curve_Mode 0 selects a_move or ta_move, and any other value, not
                                ' only 1, takes the S-curve branch with s_move or tas_move. Each
                                ' of the four leaves repeats the same read, compare and move
                                ' steps. A change to how direction is derived must therefore be
                                ' made in every leaf of every leg.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    ' When acceleration equals deceleration, the single-rate call
                                    ' is used; otherwise the call with separate acceleration and
                                    ' deceleration is used. The comparison is exact, so 1000
                                    ' against 1000.0001 takes the second path.
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        ' The position is read just before the move is commanded,
                                        ' so the direction reflects where the axis is now. With
                                        ' OM_Position1 = 200 and a reading of 150, move_direction
                                        ' becomes 1; with a reading of 250 it becomes -1.
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        ' A target equal to the current position falls to the else
                                        ' branch, so move_direction is -1 even when no travel is
                                        ' needed.
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_position_1 Then
                                            ' move_direction is stored per axis number and written
                                            ' before the move call, so it already holds the new
                                            ' direction when the axis is commanded.
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' a_move receives MP_Acceleration without Math.Abs, unlike
                                        ' ta_move, s_move and tas_move, so a stored negative rate
                                        ' reaches this call with its sign.
                                        Pci_8134.a_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)))
                                    Else
                                        ' Reads the position in the same way as the equal-rate
                                        ' leaf; only the move call and its rate arguments differ.
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' Reached when the two rates differ, for example
                                        ' acceleration 1000 and deceleration 500. Both rates pass
                                        ' through Math.Abs, so a pair of -1000 and 1000 also lands
                                        ' here because the values are unequal, and both arrive as
                                        ' 1000.
                                        Pci_8134.ta_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                Else
                                    ' In S-curve mode, both the linear rates and the S rates must
                                    ' match for s_move. A mismatch in either pair selects tas_move
                                    ' with all four rates.
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) And MP_S_Deceleration(intChoiceAxisNoa(c)) = MP_S_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' s_move takes only acceleration and S-acceleration. This
                                        ' branch requires them to equal their deceleration
                                        ' counterparts, so no setting is dropped. For example,
                                        ' acceleration 1000 with deceleration 1000 and S values
                                        ' 200 and 200 come here.
                                        Pci_8134.s_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' tas_move takes its rates in the order acceleration,
                                        ' S-acceleration, deceleration, S-deceleration; keep that
                                        ' order when editing. For example, acceleration 1000,
                                        ' deceleration 1000, S-acceleration 200 and S-deceleration
                                        ' 300 land here.
                                        Pci_8134.tas_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                End If
                                ' switch3 flips after every move issued, whether or not the dwell
                                ' below runs.
                                switch3 = True
                                ' in_move is read again so that a stop requested while the move
                                ' was being issued skips the dwell. MP_Delay is converted to whole
                                ' milliseconds, so 250.6 becomes 251. It must be zero or more: -1
                                ' blocks forever and other negatives make Sleep throw.
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If

                            Else            'if switch3=true 
                                ' Second leg of repeat mode 1, reached when switch3 is True. It
                                ' makes the same four call choices as the first leg, with
                                ' OM_Position2 as the target and the direction taken from a fresh
                                ' get_position reading.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)))
                                    Else
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                Else
                                    ' VB's And evaluates both comparisons even when the first is
                                    ' False. With plain array reads on each side, the result is
                                    ' the same as with AndAlso.
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) And MP_S_Deceleration(intChoiceAxisNoa(c)) = MP_S_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.s_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        Pci_8134.get_position(intChoiceAxisNoa(c), m_position_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_position_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.tas_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                End If
                                ' Resetting switch3 sends the next pass back to OM_Position1.
                                ' switch3 is shared with relative repeat mode 1, so if
                                ' intSelectedIndexa changes from 0 to 1 while switch3 is True, the
                                ' relative run starts with its -OM_Distance leg.
                                switch3 = False
                                ' Timing example: with MP_Delay = 500, a pass that issues a move
                                ' then sleeps about 500 ms and then the final 50 ms. Commands
                                ' therefore go out roughly every 550 ms plus the time the motion
                                ' calls themselves take.
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If

                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(c)) = 2 Then
                            ' Repeat mode 2 keeps its phase in switch4 and starts at OM_Position2,
                            ' the reverse of mode 1's starting target. switch4 is also shared with
                            ' relative repeat mode 2, so changing intSelectedIndexa carries the
                            ' phase across.
                            If switch4 = False Then
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        ' Mode 2 reads the command position rather than
                                        ' get_position, so the direction follows where the axis
                                        ' was last commanded.
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        ' Example: if the command counter reads 0, OM_Position2 =
                                        ' -50 gives move_direction -1 and OM_Position2 = 50 gives
                                        ' 1.
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                Else
                                    ' The S-curve selection here uses the same rate test as in
                                    ' mode 1, so the same settings choose s_move or tas_move in
                                    ' both modes.
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) And MP_S_Deceleration(intChoiceAxisNoa(c)) = MP_S_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.s_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position2(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.tas_move(intChoiceAxisNoa(c), OM_Position2(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                End If
                                ' Setting switch4 makes the next mode 2 pass head for
                                ' OM_Position1.
                                switch4 = True
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If

                            Else
                                ' Second leg of repeat mode 2. The target is OM_Position1,
                                ' compared against a fresh get_command reading, and the call
                                ' selection matches the first leg.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))))
                                    End If

                                Else
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) And MP_S_Deceleration(intChoiceAxisNoa(c)) = MP_S_Acceleration(intChoiceAxisNoa(c)) Then
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.s_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(c), m_command_1)
                                        If OM_Position1(intChoiceAxisNoa(c)) > m_command_1 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.tas_move(intChoiceAxisNoa(c), OM_Position1(intChoiceAxisNoa(c)), MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(c))))
                                    End If
                                End If
                                ' Resetting switch4 returns mode 2 to its OM_Position2 leg on the
                                ' next pass.
                                switch4 = False
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If

                            End If
                        End If

                    ElseIf (intSelectedIndexa(c) = 1) Then
                        '軸相對移動
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(c)) = 1 Then
                            ' Relative mode 1 moves +OM_Distance and then -OM_Distance, so each
                            ' pair returns to the start. With OM_Distance = 5 from 100, the axis
                            ' visits 105 and then 100. Mode 2 reverses the signs and visits 95,
                            ' then 100.
                            If switch3 = False Then
                                ' The relative branches set direction from the sign of OM_Distance
                                ' and the leg's factor alone. They never read the position or
                                ' command counters, so zeroing those counters does not change
                                ' their behaviour.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        ' An OM_Distance of 0 is not > 0, so the direction is -1
                                        ' although the move has zero length.
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' The "* 1" and "* -1" factors carry each leg's sign. If
                                        ' both legs used the same factor, the axis would keep
                                        ' travelling OM_Distance per move instead of coming back.
                                        Pci_8134.r_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        ' Uses the same direction rule as the equal-rate case;
                                        ' only the motion call differs.
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        ' Here acceleration and deceleration are passed as stored,
                                        ' while r_move and rs_move receive Math.Abs of the rate.
                                        Pci_8134.t_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)), MP_Deceleration(intChoiceAxisNoa(c)))
                                    End If
                                Else
                                    ' Unlike the absolute S-curve branch, no rate comparison
                                    ' happens here, so this one direction test covers every
                                    ' relative S-curve first leg.
                                    If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                        move_direction(intChoiceAxisNoa(c)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(c)) = -1
                                    End If
                                    ' Relative S-curve always uses rs_move with acceleration and
                                    ' S-acceleration only. The deceleration settings play no part
                                    ' in this mode.
                                    Pci_8134.rs_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                End If
                                ' Setting switch3 makes the next pass issue the -OM_Distance
                                ' return leg.
                                switch3 = True
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If
                            Else
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        ' Example with a negative setting: OM_Distance = -5 is not
                                        ' > 0, so this leg gets move_direction 1 and moves by -5 *
                                        ' -1 = +5.
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            ' On the return leg, the direction test is inverted to
                                            ' match the negated distance: OM_Distance = 5 gives
                                            ' move_direction -1.
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        End If
                                        ' The return leg's r_move receives the same Math.Abs
                                        ' acceleration as the outgoing leg, so both legs of a pair
                                        ' share one rate.
                                        Pci_8134.r_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)), MP_Deceleration(intChoiceAxisNoa(c)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                        move_direction(intChoiceAxisNoa(c)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(c)) = 1
                                    End If
                                    ' Example: with OM_Distance = 5 and the outgoing leg having
                                    ' taken the axis from 100 to 105, rs_move moves it by -5 back
                                    ' to 100.
                                    Pci_8134.rs_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                End If
                                ' Resetting switch3 returns the next pass to the +OM_Distance leg,
                                ' so over two passes the net commanded travel is zero.
                                switch3 = False
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If
                            End If

                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(c)) = 2 Then
                            ' switch4 is separate from switch3, so changing between repeat modes 1
                            ' and 2 keeps each mode's own phase.
                            If switch4 = False Then
                                ' Relative mode 2 starts with the -OM_Distance leg, so the
                                ' direction tests here are the inverted ones. For example,
                                ' OM_Distance = 5 gives move_direction -1 and a move of -5.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        End If
                                        Pci_8134.r_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)), MP_Deceleration(intChoiceAxisNoa(c)))

                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                        move_direction(intChoiceAxisNoa(c)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(c)) = 1
                                    End If
                                    Pci_8134.rs_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * -1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                End If
                                ' Setting switch4 makes the next mode 2 pass take the +OM_Distance
                                ' leg.
                                switch4 = True
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If
                            Else
                                ' The return leg of relative mode 2 uses the same calls and
                                ' direction rule as the first leg of mode 1. From 100 with
                                ' OM_Distance = 5, the axis goes to 95 on the first leg and back
                                ' to 100 here.
                                If Curve_Mode(intChoiceAxisNoa(c)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(c)) = MP_Acceleration(intChoiceAxisNoa(c)) Then
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.r_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                            move_direction(intChoiceAxisNoa(c)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(c)) = -1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), MP_Acceleration(intChoiceAxisNoa(c)), MP_Deceleration(intChoiceAxisNoa(c)))

                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(c)) > 0 Then
                                        move_direction(intChoiceAxisNoa(c)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(c)) = -1
                                    End If

                                    Pci_8134.rs_move(intChoiceAxisNoa(c), OM_Distance(intChoiceAxisNoa(c)) * 1, MP_Start_vel(intChoiceAxisNoa(c)), MP_Max_vel(intChoiceAxisNoa(c)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(c))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(c))))
                                End If
                                ' Resetting switch4 restarts the cycle of -OM_Distance then
                                ' +OM_Distance on the next pass.
                                switch4 = False
                                If (in_move(c) = 1) Then
                                    Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(c)))
                                End If
                            End If


                        End If

                    End If
                End If

            End If
            ' This sleep runs on every pass, including idle ones, so polling happens every 50 ms
            ' on top of any dwell.
            Threading.Thread.Sleep(50)
        End While
    End Sub


    '*****復歸原點********
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' Both counters are zeroed because repeat mode 1 compares targets with get_position and
        ' mode 2 with get_command. If either were left at its old value, move_direction would be
        ' chosen from the old origin.
        Pci_8134.set_position(intChoiceAxisNo1, 0)
        Pci_8134.set_command(intChoiceAxisNo1, 0)
    End Sub

    ''' <summary>
    ''' This does the same as Button1 for the second axis.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ' The reset buttons act on the fixed axes intChoiceAxisNo1 and intChoiceAxisNo2, while the
        ' repeat loop drives intChoiceAxisNoa(1). Zeroing changes the loop's direction choice only
        ' when that entry names the same axis. Neither button checks in_move, so the counters can
        ' be zeroed while a repeat run is commanding that axis.
        Pci_8134.set_position(intChoiceAxisNo2, 0)
        Pci_8134.set_command(intChoiceAxisNo2, 0)
    End Sub

    ''' <summary>
    ''' The A option pair switches servo power for intChoiceAxisNo1: A_0 writes 1 and A_1 writes 0.
    ''' SVON_State keeps the last value written.
    ''' </summary>
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        ' These handlers act only while DefInstance.IsInitializing is True. At any other time a
        ' click leaves SVON_State and the servo output unchanged.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Both option buttons of the pair raise CheckedChanged. Acting only on the newly checked
        ' one writes the state once per change.
        If eventSender.Checked Then
            ' SVON_State is written before the hardware call, and no result of W_8134_Set_SVON is
            ' examined. SVON_State therefore records the requested value, not a confirmed one.
            SVON_State(intChoiceAxisNo1) = 1
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard and Checked test as A_0. Checking A_1 unchecks A_0, whose handler then
    ''' stops at its Checked test, so only the 0 is written.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo1) = 0
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo1, 0)
        End If
    End Sub

    ''' <summary>
    ''' The B option pair does the same for intChoiceAxisNo2: B_0 writes 1 and B_1 writes 0.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        ' Off button of the B pair. It is bound through its own Handles clause, so its place
        ' before B_0 in the file has no effect.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo2) = 0
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo2, 0)
        End If
    End Sub

    ''' <summary>
    ''' On button of the B pair. It writes 1 to SVON_State and to the servo output of
    ''' intChoiceAxisNo2 and leaves the state of intChoiceAxisNo1 unchanged.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo2) = 1
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo2, 1)
        End If
    End Sub

    ''' <summary>
    ''' The same IsInitializing guard applies here, so Repeat_Mode changes only while it is True.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_11_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_11.CheckedChanged
        ' Repeat_Mode is a separate array from ABSOLUTE_Move_Repeat_Mode, which is the one
        ' Thread_repeat_mode_1 reads. These buttons therefore do not change which repeat pattern
        ' that loop runs.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' These handlers write Repeat_Mode only for intChoiceAxisNo1: 0 for off, 1 for on.
            Repeat_Mode(intChoiceAxisNo1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes 1 without touching ABSOLUTE_Move_Repeat_Mode, switch3 or switch4, so the phase of any
    ''' repeat run stays as it was.
    ''' </summary>
    Private Sub Repeat_Mode_ON_11_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_11.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo1) = 1
        End If

    End Sub


End Class
