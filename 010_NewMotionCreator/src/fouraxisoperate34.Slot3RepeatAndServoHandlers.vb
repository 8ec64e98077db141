' Runs a back-and-forth repeat motion for axis slot 3 through the Pci_8134 motion calls. It also
' handles form buttons and radio buttons that zero the counters, switch servo-on and set the
' repeat flag for the two chosen axes. Thread_repeat_mode_3 is an endless polling loop that reads
' shared per-axis arrays: targets, distances, speed and ramp settings, and delay. These are
' indexed by the card axis number held in intChoiceAxisNoa(3). Each pass issues at most one move
' and flips switch7 or switch8, so successive passes alternate between two targets or two opposite
' distances. The event handlers write into SVON_State and Repeat_Mode and call the card directly;
' none of them touches the loop's toggles.
#Region "Imports"

Imports Microsoft

#End Region

Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Has no exit condition, so it never returns to its caller and has to run on a thread of its
	''' own. Each pass reads the settings afresh, so changes made elsewhere to the per-axis arrays
	''' take effect on the next move issued.
	''' </summary>
	Sub Thread_repeat_mode_3()
        ' feedbackPos takes the position returned by get_position and is used only by the absolute
        ' branches of repeat mode 1. commandPos takes the value from get_command and is used only
        ' by the absolute branches of repeat mode 2.
        Dim feedbackPos As Double
        Dim commandPos As Double


        ' The integer 1 converts to True, so the condition never becomes False. The thread has to
        ' be ended from outside the loop.
        While (1)


            ' While bolInRWData is True, a pass does nothing except the 100 ms sleep at the
            ' bottom, so no move is started while that flag is set.
            If bolInRWData = True Then
            Else
                Dim i As Integer
                ' Index 3 selects this loop's slot in in_move and intSelectedIndexa. The card axis
                ' itself is intChoiceAxisNoa(3), which indexes every motion-parameter array and is
                ' the axis passed to each Pci_8134 call.
                i = 3 'axis 3
                ' Only the value 1 enables repeating; any other value leaves the axis alone and
                ' the loop just keeps polling.
                If in_move(i) = 1 Then
                    ' A value of 0 selects moves to the absolute targets OM_Position1 and
                    ' OM_Position2, and 1 selects relative moves by OM_Distance. Any other value
                    ' issues no move.
                    If intSelectedIndexa(i) = 0 Then
                        ' Repeat mode 1 starts at OM_Position1 and then goes to OM_Position2; mode
                        ' 2 starts at OM_Position2. Any value other than 1 or 2 issues no move.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1 Then
                            ' switch7 holds the phase between passes. While it is False the next
                            ' move goes to OM_Position1, and setting it True after issuing that
                            ' move sends the following pass to OM_Position2. It is shared with the
                            ' relative branch of repeat mode 1, so switching between absolute and
                            ' relative keeps the current phase.
                            If switch7 = False Then

                                ' Chooses the profile call. With Curve_Mode 0, a_move is used when
                                ' deceleration equals acceleration and ta_move otherwise. With any
                                ' other Curve_Mode, s_move is used only when both the plain and
                                ' the S ramp pairs match, and tas_move otherwise. Example:
                                ' Curve_Mode 0, acceleration 10000 and deceleration 20000 leads to
                                ' ta_move.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        ' Direction comes from the actual position. If the target
                                        ' is greater, the direction is 1; otherwise it is -1,
                                        ' which includes an equal value. Example: OM_Position1 =
                                        ' 5000 and feedback 1200 give 1.
                                        Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                        If OM_Position1(intChoiceAxisNoa(i)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' With symmetric ramps a single acceleration value serves
                                        ' both ends of the move.
                                        Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                    Else
                                        Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                        If OM_Position1(intChoiceAxisNoa(i)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' ta_move takes separate acceleration and deceleration,
                                        ' both passed through Math.Abs, so the sign of the stored
                                        ' ramp values has no effect here.
                                        Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                    End If
                                ElseIf (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) And (MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                    ' The direction bookkeeping repeats in every branch, before
                                    ' the move call, so move_direction always describes the move
                                    ' about to be issued.
                                    Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                    If OM_Position1(intChoiceAxisNoa(i)) > feedbackPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    ' s_move receives only acceleration and S acceleration,
                                    ' because this branch is reached only when each deceleration
                                    ' value equals its acceleration counterpart.
                                    Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                Else
                                    Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                    If OM_Position1(intChoiceAxisNoa(i)) > feedbackPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    ' tas_move receives all four ramp values separately, covering
                                    ' the case where either pair differs.
                                    Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Sends the next pass to OM_Position2.
                                switch7 = True
                                If in_move(i) = 1 Then
                                    ' Thread.Sleep takes milliseconds, so this adds an MP_Delay
                                    ' dwell before the next pass. The dwell is skipped if
                                    ' in_move(3) was cleared in the meantime. Between successive
                                    ' move commands at least MP_Delay plus the 100 ms poll elapse,
                                    ' for example 500 + 100 = 600 ms.
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            Else

                                ' This is the second leg, with the same profile selection as the
                                ' first but with OM_Position2 as the target.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                        ' Example: OM_Position2 = 0 and feedback 5000 give -1.
                                        If OM_Position2(intChoiceAxisNoa(i)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                    Else
                                        Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                        If OM_Position2(intChoiceAxisNoa(i)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                    End If
                                ElseIf (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) And (MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                    Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                    If OM_Position2(intChoiceAxisNoa(i)) > feedbackPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                Else
                                    Pci_8134.get_position(intChoiceAxisNoa(i), feedbackPos)
                                    If OM_Position2(intChoiceAxisNoa(i)) > feedbackPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Resetting the flag returns the next pass to OM_Position1, so the
                                ' targets run 1, 2, 1, 2 for as long as the mode stays on.
                                switch7 = False
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2 Then
                            ' switch8 is independent of switch7, so repeat modes 1 and 2 keep
                            ' separate phases. In mode 2 the False phase moves to OM_Position2
                            ' first.
                            If switch8 = False Then

                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        ' Repeat mode 2 decides direction from the commanded
                                        ' position rather than the feedback position. Example:
                                        ' command 3000 and OM_Position2 = 0 give -1.
                                        Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                        If OM_Position2(intChoiceAxisNoa(i)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                        If OM_Position2(intChoiceAxisNoa(i)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                    End If
                                ElseIf (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) And (MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                    Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                    If OM_Position2(intChoiceAxisNoa(i)) > commandPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                Else
                                    Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                    If OM_Position2(intChoiceAxisNoa(i)) > commandPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position2(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Sends the next pass of mode 2 to OM_Position1.
                                switch8 = True
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            Else

                                ' This is the second leg of mode 2, with the same profile
                                ' selection but with OM_Position1 as the target and direction
                                ' judged against the command position.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                        ' Example: OM_Position1 = 5000 and command 0 give 1.
                                        If OM_Position1(intChoiceAxisNoa(i)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.a_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)))
                                    Else
                                        Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                        If OM_Position1(intChoiceAxisNoa(i)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.ta_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))))
                                    End If
                                ElseIf (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) And (MP_S_Deceleration(intChoiceAxisNoa(i)) = MP_S_Acceleration(intChoiceAxisNoa(i))) Then
                                    Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                    If OM_Position1(intChoiceAxisNoa(i)) > commandPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.s_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                Else
                                    Pci_8134.get_command(intChoiceAxisNoa(i), commandPos)
                                    If OM_Position1(intChoiceAxisNoa(i)) > commandPos Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.tas_move(intChoiceAxisNoa(i), OM_Position1(intChoiceAxisNoa(i)), MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Returns mode 2 to OM_Position2 on the next pass.
                                switch8 = False
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            End If
                        End If
                    ElseIf intSelectedIndexa(i) = 1 Then
                        ' In relative mode only OM_Distance matters; no position is read, and each
                        ' leg is the stored distance or its negation.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 1 Then
                            If switch7 = False Then

                                ' Profile choice for relative moves. With Curve_Mode 0, r_move is
                                ' used when the ramps are symmetric and t_move otherwise. Any
                                ' other Curve_Mode always uses rs_move, whatever the deceleration
                                ' values are.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        ' Direction follows the sign of the distance, and a zero
                                        ' distance gives -1. Example: OM_Distance = 250 gives 1.
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' Multiplying by 1 keeps the distance as stored; the
                                        ' return leg multiplies by -1.
                                        Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        ' t_move receives acceleration and deceleration without
                                        ' Math.Abs, unlike the r_move and rs_move calls beside it.
                                        Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    ' rs_move takes only acceleration and S acceleration, so the
                                    ' deceleration settings have no effect on this path.
                                    If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Sends the next pass of mode 1 to the negated distance.
                                switch7 = True
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            Else

                                ' This is the return leg. The distance is negated and the
                                ' direction flipped to match. Example: OM_Distance = 250 moves
                                ' -250 with direction -1, so a full cycle has a net commanded
                                ' displacement of zero.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    End If
                                    Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Returns to the forward leg, giving +d, -d, +d, and so on.
                                switch7 = False
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(i)) = 2 Then
                            ' Relative mode 2 starts with the negated distance. Example:
                            ' OM_Distance = 250 gives -250 first and then +250.
                            If switch8 = False Then

                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        ' Direction is inverted here to match the negated
                                        ' distance, so zero still yields 1 on this leg.
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    End If
                                    Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * -1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Sends the next pass of mode 2 to the forward distance.
                                switch8 = True
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            Else

                                ' This is the forward leg of mode 2, which uses the stored
                                ' distance unchanged.
                                If Curve_Mode(intChoiceAxisNoa(i)) = 0 Then
                                    If (MP_Deceleration(intChoiceAxisNoa(i)) = MP_Acceleration(intChoiceAxisNoa(i))) Then
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.r_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                            move_direction(intChoiceAxisNoa(i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(i)) = -1
                                        End If
                                        Pci_8134.t_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), MP_Acceleration(intChoiceAxisNoa(i)), MP_Deceleration(intChoiceAxisNoa(i)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(i)) > 0 Then
                                        move_direction(intChoiceAxisNoa(i)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(i)) = -1
                                    End If
                                    Pci_8134.rs_move(intChoiceAxisNoa(i), OM_Distance(intChoiceAxisNoa(i)) * 1, MP_Start_vel(intChoiceAxisNoa(i)), MP_Max_vel(intChoiceAxisNoa(i)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(i))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(i))))
                                End If

                                ' Returns mode 2 to its negated leg on the next pass.
                                switch8 = False
                                If in_move(i) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(i)))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The 100 ms poll runs on every pass, whether it was idle or moving, which keeps the
            ' loop from spinning at full speed and spaces out the moves.
            System.Threading.Thread.Sleep(100)
        End While
    End Sub
	''' <summary>
	''' Zeroes both the feedback position and the command position of axis intChoiceAxisNo1.
	''' Resetting both keeps get_position and get_command in agreement at 0, and that matters
	''' because repeat mode 1 judges direction from feedback while mode 2 judges it from command.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		Pci_8134.set_position(intChoiceAxisNo1, 0)
		Pci_8134.set_command(intChoiceAxisNo1, 0)
	End Sub

	''' <summary>
	''' Does the same zeroing of position and command for axis intChoiceAxisNo2.
	''' </summary>
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		Pci_8134.set_position(intChoiceAxisNo2, 0)
		Pci_8134.set_command(intChoiceAxisNo2, 0)
	End Sub

	''' <summary>
	''' Selecting A_0 turns servo-on to 1 for axis intChoiceAxisNo1 and records that value in
	''' SVON_State. Because of the guard, the body runs only while DefInstance.IsInitializing is
	''' True.
	''' </summary>
	Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Return
        ' CheckedChanged fires for the radio button being cleared as well as for the one being
        ' set, so testing Checked acts only for the newly selected button. eventSender is typed
        ' Object, so Checked is resolved late-bound at run time.
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo1) = 1
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Selecting A_1 sets servo-on to 0 for intChoiceAxisNo1, and SVON_State is kept equal to the
    ''' value sent to the card.
    ''' </summary>
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Return
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo1) = 0
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Selecting B_1 sets servo-on to 0 for axis intChoiceAxisNo2, with the same guard and Checked
    ''' filter.
    ''' </summary>
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Return
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo2) = 0
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo2, 0)
        End If
    End Sub

    ''' <summary>
    ''' Selecting B_0 sets servo-on to 1 for intChoiceAxisNo2 and mirrors that value in SVON_State.
    ''' </summary>
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Return
        If eventSender.Checked Then
            SVON_State(intChoiceAxisNo2) = 1
            Pci_8134.W_8134_Set_SVON(intChoiceAxisNo2, 1)
        End If
    End Sub
    ''' <summary>
    ''' Selecting OFF stores 0 in Repeat_Mode for intChoiceAxisNo1. The card is not called here;
    ''' only the shared array changes, and the same guard applies.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_11_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_11.CheckedChanged
        If Not DefInstance.IsInitializing Then Return
        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Selecting ON stores 1 in Repeat_Mode for intChoiceAxisNo1. The slot-3 loop above reads
    ''' in_move and ABSOLUTE_Move_Repeat_Mode, not this array.
    ''' </summary>
    Private Sub Repeat_Mode_ON_11_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_11.CheckedChanged
        If Not DefInstance.IsInitializing Then Return
        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo1) = 1
        End If
    End Sub


End Class
