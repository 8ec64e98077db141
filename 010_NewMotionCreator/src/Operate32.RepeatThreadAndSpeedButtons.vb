Partial Friend Class Operate32
    Inherits System.Windows.Forms.Form
#Region "model: one 1-axis"

    ''' <summary>
    ''' Runs forever with no exit path. Each pass issues at most one leg for the selected axis, then
    ''' dwells and polls. Every array used here must be sized past intChoiceAxisNo.
    ''' </summary>
    Sub Thread_repeat_mode_0()
        ' Holds the commanded position for repeat mode 2 only. Each branch that compares against
        ' it passes it to B_8132_get_command just before the comparison, so a value left from an
        ' earlier pass is never the one compared.
        Dim commandPos As Double
        ' Holds the feedback position for repeat mode 1 only. It is passed to B_8132_get_position
        ' immediately before each comparison that reads it, mirroring commandPos.
        Dim feedbackPos As Double
        ' Each pass has the same shape: pump messages, then issue at most one leg if in_move is 1,
        ' then sleep 50 ms. The phase flags switch1 and switch2 and the per-axis arrays are read
        ' afresh on every pass. Edits made between legs therefore take effect from the next leg
        ' onward.
        Do
            ' Handles queued window messages on this thread between legs. A loop on the form's own
            ' thread would freeze the screen without it.
            Application.DoEvents()

            ' Only the exact value 1 issues a leg; any other value leaves the pass doing just
            ' DoEvents and the 50 ms sleep. ABSOLUTE_Move_Repeat_Mode values other than 1 or 2
            ' also fall through and issue nothing, for both absolute and relative moves.
            If in_move = 1 Then
                ' Move_Mode 1 drives to OM_Position1/OM_Position2, and 2 moves by plus or minus
                ' OM_Distance. Any other value issues nothing.
                If Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE Then

                    ' Mode 1 takes direction from the feedback position and goes to Position1
                    ' first. Mode 2 uses the command position and goes to Position2 first.
                    If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1 Then
                        ' switch1 is the phase flag for repeat mode 1 and is shared by the
                        ' absolute and relative branches. If Move_Mode changes while a cycle is
                        ' running, the new mode picks up whichever phase the old one left. Nothing
                        ' in this loop resets it.
                        If switch1 = False Then
                            ' Exactly 0 selects the T-curve calls; every other value, not only 1,
                            ' takes the S-curve branch below.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then         'Single T Cruve
                                ' The symmetric call is used only when both rates match exactly as
                                ' doubles. Otherwise the separate-rate call gets both magnitudes,
                                ' so 1000 against 1000.0001 already takes the second branch.
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' Read just before issuing, so the direction reflects where
                                    ' the axis is at the start of this leg.
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    ' Strictly greater gives +1. Equal positions give -1, so with
                                    ' Position1 100 and feedback 100 the stored direction is -1
                                    ' even though the target has already been reached.
                                    If (OM_Position1(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' The acceleration goes in as stored, sign included, whereas
                                    ' every other move call in this loop passes Math.Abs of its
                                    ' rates.
                                    Call Pci_8132.B_8132_a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
                                Else
                                    ' Every branch repeats this direction test. Changing the rule
                                    ' means editing each copy: sixteen in the absolute branches
                                    ' and twelve in the relative ones.
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position1(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Arguments are axis, target, start velocity, max velocity,
                                    ' then magnitudes of acceleration and deceleration. For
                                    ' example, accel -1000 and decel 2000 arrive as 1000 and 2000.
                                    Call Pci_8132.B_8132_ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else                                          'S Cruve
                                ' The symmetric S call needs both pairs to match. If either pair
                                ' differs, all four rates go to the separate-rate call.
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                    ' Both comparisons are always evaluated, since And does not
                                    ' short-circuit; they have no side effects, so the result
                                    ' matches AndAlso. Accel and decel of 1000 with S values of
                                    ' 200 and 300 fail here and go to tas_move.
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position1(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Only acceleration and S acceleration reach the symmetric
                                    ' call. The deceleration values equal them whenever this
                                    ' branch is taken.
                                    Call Pci_8132.B_8132_s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Else
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position1(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' The rate order is accel, S accel, decel, S decel. Swapping
                                    ' any pair changes the profile without any error being raised.
                                    Call Pci_8132.B_8132_tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                End If
                            End If

                            ' Flipped right after the move is issued, so the next pass goes to
                            ' Position2 whatever the call reported. Return values are never
                            ' checked.
                            switch1 = True
                            ' Checked again so a stop that arrives while the move call runs skips
                            ' the dwell.
                            If in_move = 1 Then
                                ' MP_Delay is in milliseconds, rounded by CInt with banker's
                                ' rounding (200.5 gives 200, 201.5 gives 202). It must be 0 or
                                ' more. -1 equals Timeout.Infinite and blocks this loop for good,
                                ' lower values make Sleep throw, and values past Integer.MaxValue
                                ' overflow CInt.
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        Else
                            ' This is the return leg of repeat mode 1. It is identical to the
                            ' outbound leg except that the target is OM_Position2 and switch1 is
                            ' cleared afterwards.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    ' Direction is again taken from feedback, now against
                                    ' Position2. Feedback 1000 and Position2 0 give -1.
                                    If (OM_Position2(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' As on the outbound leg, the signed MP_Acceleration is passed
                                    ' straight through here.
                                    Call Pci_8132.B_8132_a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
                                Else
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position2(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    Call Pci_8132.B_8132_ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' The same two-pair equality test as on the outbound leg, applied
                                ' to the return leg.
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position2(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    Call Pci_8132.B_8132_s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Else
                                    Call Pci_8132.B_8132_get_position(intChoiceAxisNo, feedbackPos)
                                    If (OM_Position2(intChoiceAxisNo) > feedbackPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    Call Pci_8132.B_8132_tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                End If
                            End If

                            ' Clearing the flag closes the cycle. With Position1 0 and Position2
                            ' 1000, successive legs target 0, 1000, 0, 1000, and so on.
                            switch1 = False
                            ' Same dwell guard as on the outbound leg; a stop seen here skips the
                            ' MP_Delay sleep but not the 50 ms base poll.
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        End If
                    ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2 Then
                        ' Same as mode 1 but in reverse order: Position2 first, then Position1.
                        If switch2 = False Then
                            ' Outbound leg of repeat mode 2, which targets Position2. switch2 is
                            ' separate from switch1, so mode 1 and mode 2 each keep their own
                            ' phase.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' Uses the commanded position rather than feedback, so
                                    ' direction ignores any following error.
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    ' Compares against the command position. Command 250 with
                                    ' Position2 250 still stores -1, because the test is strict.
                                    If (OM_Position2(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Absolute move to Position2 with the signed acceleration, as
                                    ' in the other a_move calls.
                                    Call Pci_8132.B_8132_a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
                                Else
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position2(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Same argument layout as the mode 1 ta_move, with Position2
                                    ' as the target.
                                    Call Pci_8132.B_8132_ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' The symmetric S call is chosen only when both pairs match,
                                ' exactly as in repeat mode 1.
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position2(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Passes Position2 with magnitudes of acceleration and S
                                    ' acceleration only.
                                    Call Pci_8132.B_8132_s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Else
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position2(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Rates go in the order accel, S accel, decel, S decel, all as
                                    ' magnitudes.
                                    Call Pci_8132.B_8132_tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                End If
                            End If

                            ' Set only after the move call returns; the next pass then takes the
                            ' Position1 leg.
                            switch2 = True
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        Else
                            ' Return leg of repeat mode 2, targeting Position1 with the command
                            ' position as reference.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    ' Position1 50 against command 0 gives +1; Position1 0 against
                                    ' command 0 gives -1.
                                    If (OM_Position1(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Signed MP_Acceleration again, unlike the ta, s and tas
                                    ' calls.
                                    Call Pci_8132.B_8132_a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
                                Else
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position1(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Separate-rate T move back to Position1 using magnitudes.
                                    Call Pci_8132.B_8132_ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' Same branch rule as every other S selection in the absolute
                                ' modes.
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position1(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    Call Pci_8132.B_8132_s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Else
                                    Call Pci_8132.B_8132_get_command(intChoiceAxisNo, commandPos)
                                    If (OM_Position1(intChoiceAxisNo) > commandPos) Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Four-rate S move to Position1; keep the same argument order
                                    ' as the other tas_move calls.
                                    Call Pci_8132.B_8132_tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                End If
                            End If

                            ' Clearing switch2 makes the next pass go to Position2 again. With
                            ' Position2 1000 and Position1 0, the legs are 1000, 0, 1000, and so
                            ' on.
                            switch2 = False
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        End If
                    End If

                ElseIf Move_Mode(intChoiceAxisNo) = RELATIVE_MODE Then

                    ' Relative legs alternate the sign of one distance, so the commanded start
                    ' point is returned to. With OM_Distance 500 this mode issues +500, then -500,
                    ' then +500 again.
                    If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1 Then
                        ' Relative repeat mode 1 shares switch1 with absolute mode 1. The first
                        ' leg here uses +OM_Distance.
                        If switch1 = False Then
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' A zero distance still gives -1 here and +1 on the return
                                    ' leg, though nothing travels.
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        ' Direction follows the sign of the distance, not any
                                        ' position read, so no position call is made in relative
                                        ' mode.
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' Multiplying by 1 leaves the distance as stored. It pairs
                                    ' with the * -1 on the return leg, so OM_Distance -300 issues
                                    ' -300 first, with direction -1, and then +300.
                                    Call Pci_8132.B_8132_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Else
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' T move by distance with separate magnitudes. Unlike the S
                                    ' branch, this one does honour MP_Deceleration.
                                    Call Pci_8132.B_8132_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' Relative S-curve always uses the symmetric call, so
                                ' MP_Deceleration and MP_S_Deceleration are ignored. This matches
                                ' S_Curve_Enable_Disable greying those fields out in mode 2.
                                If OM_Distance(intChoiceAxisNo) > 0 Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                                ' Relative S move by +OM_Distance using acceleration and S
                                ' acceleration magnitudes only.
                                Call Pci_8132.B_8132_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            End If

                            ' Next pass issues the negated distance.
                            switch1 = True
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        Else
                            ' Return leg of relative mode 1. Each call here negates OM_Distance,
                            ' and each direction test is inverted to match.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' Inverted test: a positive distance gives -1. A zero distance
                                    ' gives +1 here, the reverse of the outbound leg.
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = -1
                                    Else
                                        move_direction(intChoiceAxisNo) = 1
                                    End If
                                    ' With OM_Distance 500, this issues -500.
                                    Call Pci_8132.B_8132_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Else
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = -1
                                    Else
                                        move_direction(intChoiceAxisNo) = 1
                                    End If
                                    ' Separate-rate T move by -OM_Distance, using magnitudes of
                                    ' both rates.
                                    Call Pci_8132.B_8132_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' S-curve return leg; it uses the same inverted direction test as
                                ' the T branches above.
                                If OM_Distance(intChoiceAxisNo) > 0 Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                                ' Symmetric relative S move by the negated distance; decel values
                                ' are not passed.
                                Call Pci_8132.B_8132_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            End If

                            ' Clearing switch1 makes the next leg +OM_Distance again.
                            switch1 = False
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        End If
                    ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2 Then
                        ' Mode 2 relative starts with -OM_Distance, so with 500 it issues -500,
                        ' then +500.
                        If switch2 = False Then
                            ' Outbound leg of relative mode 2. It uses switch2 and starts with the
                            ' negated distance.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' Positive distance gives -1, because this leg moves by
                                    ' -OM_Distance.
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = -1
                                    Else
                                        move_direction(intChoiceAxisNo) = 1
                                    End If
                                    ' OM_Distance 500 issues -500 here.
                                    Call Pci_8132.B_8132_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Else
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = -1
                                    Else
                                        move_direction(intChoiceAxisNo) = 1
                                    End If
                                    ' T move by -OM_Distance with separate rate magnitudes.
                                    Call Pci_8132.B_8132_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' The S branch applies the same inverted direction rule.
                                If OM_Distance(intChoiceAxisNo) > 0 Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                                ' Symmetric relative S move by -OM_Distance.
                                Call Pci_8132.B_8132_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            End If

                            ' The next pass takes the +OM_Distance return leg.
                            switch2 = True
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        Else
                            ' Return leg of relative mode 2; it moves by +OM_Distance.
                            If Curve_Mode(intChoiceAxisNo) = 0 Then
                                If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                    ' A positive distance gives +1 and zero gives -1, the same
                                    ' rule as the relative mode 1 outbound leg.
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' With OM_Distance 500, this issues +500, bringing the
                                    ' commanded position back to where the cycle began.
                                    Call Pci_8132.B_8132_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Else
                                    If OM_Distance(intChoiceAxisNo) > 0 Then
                                        move_direction(intChoiceAxisNo) = 1
                                    Else
                                        move_direction(intChoiceAxisNo) = -1
                                    End If
                                    ' T move by +OM_Distance with separate rate magnitudes.
                                    Call Pci_8132.B_8132_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                End If
                            Else
                                ' Direction for the S-curve return leg follows the distance sign
                                ' directly.
                                If OM_Distance(intChoiceAxisNo) > 0 Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                                ' Symmetric relative S move by +OM_Distance.
                                Call Pci_8132.B_8132_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            End If

                            ' The next pass issues -OM_Distance again.
                            switch2 = False
                            If in_move = 1 Then
                                System.Threading.Thread.Sleep(CInt(MP_Delay(intChoiceAxisNo)))
                            End If

                        End If
                    End If
                End If


            End If

            ' Base poll. The code itself waits at least MP_Delay + 50 ms between issuing legs,
            ' plus the time spent in the move call. For example, a delay of 200 gives about 250
            ' ms.
            System.Threading.Thread.Sleep(50)

        Loop

    End Sub

    ''' <summary>
    ''' The button caption is the only open/closed state. Both captions must stay exactly these
    ''' strings, or every click takes the Close branch.
    ''' </summary>
    Private Sub CMD_Speed_Profile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Speed_Profile.Click
        ' Show is called before the caption changes. If Show throws, the caption stays at "Show
        ' Speed_Profile" and the next click tries again.
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
            SpeedProfile32b.DefInstance.Show()
            CMD_Speed_Profile.Text = "Close Speed_Profile"
        Else
            ' Closes the single instance reached through DefInstance, then restores the caption so
            ' that the next click takes the Show branch.
            SpeedProfile32b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If

    End Sub

    ''' <summary>
    ''' Sends the parsed WMaxSpeed value to B_8132_fix_max_speed for the selected axis. Only parsing
    ''' is checked, so any number TryParse accepts, including 0 or a negative value, reaches the
    ''' call unchanged.
    ''' </summary>
    Private Sub FixSpeed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FixSpeed.Click
        ' TryParse sets this to 0 on failure, but the early exit stops that 0 from reaching the
        ' card.
        Dim MaxSpeed As Double

        ' The text parses with the current culture, so "1,5" reads differently by locale. Empty or
        ' non-numeric text sets no limit.
        If Not Double.TryParse(WMaxSpeed.Text, MaxSpeed) Then Exit Sub
        ' Applies only to the selected axis. Close_Fix_Speed_Range releases every axis.
        Call Pci_8132.B_8132_fix_max_speed(intChoiceAxisNo, MaxSpeed)
    End Sub

    ''' <summary>
    ''' Releases the range for intChoiceAxisNo only, passing 0 as the second argument, the same
    ''' value Close_Fix_Speed_Range uses for every axis.
    ''' </summary>
    Private Sub UnFixSpeed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UnFixSpeed.Click
        Call Pci_8132.B_8132_unfix_speed_range(intChoiceAxisNo, 0)
    End Sub
    ''' <summary>
    ''' Releases the fixed range on every axis of every card, two axes per card. The axis number is
    ''' card * 2 + j, so card 2's second axis is 5.
    ''' </summary>
    Private Sub Close_Fix_Speed_Range()
        ' Card index, running from 0 to MAX_CARDS_PCI_8132 - 1.
        Dim i As Integer
        ' Axis index within a card, always 0 or 1.
        Dim j As Integer
        ' When MAX_CARDS_PCI_8132 is 0 or less, the loop body never runs and no axis is released.
        For i = 0 To MAX_CARDS_PCI_8132 - 1
            For j = 0 To 1
                ' With MAX_CARDS_PCI_8132 of 4, this issues the call for axes 0 through 7 in
                ' ascending order.
                Call Pci_8132.B_8132_unfix_speed_range(i * 2 + j, 0)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Acts only when Curve_Mode is 1. For other values nothing is changed here, so the fields keep
    ''' whatever state they had.
    ''' </summary>
    Private Sub S_Curve_Enable_Disable()
        ' The check is for exactly 1, while the repeat loop treats any non-zero Curve_Mode as
        ' S-curve. A value such as 2 therefore runs S moves while these fields keep their earlier
        ' state.
        If Curve_Mode(intChoiceAxisNo) = 1 Then
            ' Both S labels are enabled regardless of Move_Mode; only the input fields depend on
            ' it.
            S_Decel_Label.Enabled = True
            S_Accel_Label.Enabled = True

            ' The choice depends on Move_Mode alone. ABSOLUTE_MODE and any unrecognised value fall
            ' to Case Else.
            Select Case Move_Mode(intChoiceAxisNo)
                ' Relative S-curve moves pass acceleration values only, so the deceleration inputs
                ' are disabled.
                Case RELATIVE_MODE
                    ' Relative S moves pass acceleration and S acceleration, so these inputs stay
                    ' editable.
                    S_Acceleration.Enabled = True
                    ' rs_move never receives S deceleration, so this input is disabled.
                    S_Deceleration.Enabled = False
                    Acceleration.Enabled = True
                    ' MP_Deceleration is unused by rs_move. It is still passed by the relative
                    ' T-curve calls, which this method does not cover.
                    Deceleration.Enabled = False
                ' Absolute S moves may use all four rates through tas_move, so every input is
                ' enabled.
                Case Else
                    S_Acceleration.Enabled = True
                    S_Deceleration.Enabled = True
                    Acceleration.Enabled = True
                    Deceleration.Enabled = True
            End Select

        End If
    End Sub
#End Region


    ''' <summary>
    ''' Help shows only while DefInstance.IsInitializing is True. Otherwise the handler returns
    ''' before the button is checked. The help key is the control's name as written, and the
    ''' handlers below follow the same pattern.
    ''' </summary>
    Private Sub CMD_Speed_Profile_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_Speed_Profile.MouseDown
        ' Uses IsInitializing on the shared DefInstance, not on the form that raised the event.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' Only a right press shows help. A left press is ignored here and raises Click through the
        ' separate handler.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Opens help keyed by this button's name.
            frmhelp_txt("CMD_Speed_Profile")
        End If
    End Sub

    ''' <summary>
    ''' Same gate and right-button test as the speed profile button, with FixSpeed as the key.
    ''' </summary>
    Private Sub FixSpeed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FixSpeed.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right click on FixSpeed shows help only; it does not apply any speed limit.
            frmhelp_txt("FixSpeed")
        End If
    End Sub

    ''' <summary>
    ''' Same gate and right-button test, keyed by UnFixSpeed.
    ''' </summary>
    Private Sub UnFixSpeed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles UnFixSpeed.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Shows help only; no range is released on a right click.
            frmhelp_txt("UnFixSpeed")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the BN_SetCurity_Code button.
    ''' </summary>
    Private Sub BN_SetCurity_Code_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles BN_SetCurity_Code.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The key keeps the control's spelling "SetCurity". Renaming the control without
            ' changing this string breaks the lookup.
            frmhelp_txt("BN_SetCurity_Code")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for CMD_Show_Vel.
    ''' </summary>
    Private Sub CMD_Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Shows help only; the button's own action is handled elsewhere.
            frmhelp_txt("CMD_Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for Show_Vel, using its own control name as the key.
    ''' </summary>
    Private Sub Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The key must match the Show_Vel control name exactly for the help lookup to find its
            ' entry.
            frmhelp_txt("Show_Vel")
        End If

    End Sub
End Class
