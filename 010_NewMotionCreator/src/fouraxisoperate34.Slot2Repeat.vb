Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form
#Region "Variable"
    '絕對移動距離
    '相對移動距離
    '軸運動速度參數
    '軸運動延時
#End Region
    ''' <summary>
    ''' Polling loop for slot 2 of in_move, intSelectedIndexa and intChoiceAxisNoa.
    ''' intChoiceAxisNoa(2) picks the index used for every per-axis array below. It never exits on
    ''' its own, so the thread has to be ended from outside. Each pass issues at most one move, then
    ''' waits MP_Delay (if still enabled) plus a fixed 100 ms.
    ''' </summary>
    Sub Thread_repeat_mode_2()
        ' Declared once outside the loop and reused on every pass. feedbackPos is compared only in
        ' the absolute mode 1 legs and commandPos only in the absolute mode 2 legs. In each leg
        ' the comparison follows the get_position or get_command call that takes the variable, so
        ' that call is what supplies the value being compared.
        Dim feedbackPos As Double
        ' Relative legs read neither variable. They take the direction from the sign of
        ' OM_Distance alone, so those paths make no position read at all.
        Dim commandPos As Double
        ' Every condition and argument in a pass reads intChoiceAxisNoa(2) again rather than
        ' caching it, so all the per-axis arrays are indexed by whatever that slot holds at each
        ' read. in_move(2), intSelectedIndexa(2) and the mode settings are also read fresh on
        ' every pass, which is how changes made elsewhere take effect without restarting the loop.
        Do
            ' While bolInRWData is True no new move is issued. A leg already started is not
            ' stopped by this check.
            If bolInRWData = False Then
                ' Only the value 1 enables motion; any other value leaves the loop idle.
                If in_move(2) = 1 Then
                    ' A value of 0 selects absolute moves between OM_Position1 and OM_Position2,
                    ' and 1 selects relative moves by OM_Distance. Other values issue nothing.
                    If intSelectedIndexa(2) = 0 Then
                        ' Absolute mode 1 cycles between the two stored targets, one leg per
                        ' active pass. With switch5 starting False the sequence is OM_Position1,
                        ' OM_Position2, OM_Position1 and so on, each leg followed by the delays.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(2)) = 1 Then
                            ' switch5 is one flag for the whole form, not one per axis, and
                            ' nothing here resets it. Whichever leg ran last decides the next one,
                            ' even after a stop and restart or after intSelectedIndexa(2) switches
                            ' between absolute and relative. Mode 1 goes toward OM_Position1 (or
                            ' by +OM_Distance) when switch5 is False, then alternates.
                            If switch5 = False Then
                                ' Curve_Mode 0 chooses between a_move and ta_move, and the
                                ' acceleration comparison below decides which of the two runs.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    ' This is an exact Double comparison. Equal acceleration and
                                    ' deceleration use the symmetric call with one rate, and any
                                    ' difference, however small, switches to ta_move with both
                                    ' rates.
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        ' The reading is taken immediately before the move is
                                        ' issued. The recorded direction therefore reflects where
                                        ' the axis is reported after the previous leg's delays,
                                        ' not where the previous leg was aimed.
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        ' A target equal to the current reading falls to Else and
                                        ' records -1, even though no travel is needed. Example:
                                        ' with OM_Position1 = 0, OM_Position2 = 1000 and the axis
                                        ' at 1000, this leg records -1 and moves to 0; the next
                                        ' leg records 1 and moves to 1000.
                                        If OM_Position1(intChoiceAxisNoa(2)) > feedbackPos Then
                                            ' The direction is written before the move call, so
                                            ' anything reading move_direction already sees the new
                                            ' value as the leg starts.
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' a_move receives MP_Acceleration as stored, whereas
                                        ' ta_move, s_move and tas_move wrap their rates in
                                        ' Math.Abs, so a negative acceleration reaches a_move with
                                        ' its sign. The return value of the move call is not read,
                                        ' so the flag update after this block happens whether or
                                        ' not the move was accepted.
                                        Call Pci_8134.a_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)))
                                    Else
                                        ' This branch runs when the two rates differ by any
                                        ' amount. The position read and the direction rule are the
                                        ' same as in the symmetric branch, and only the move call
                                        ' changes.
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' Both rates are passed through Math.Abs. Example:
                                        ' MP_Acceleration = -2000 and MP_Deceleration = 2000 are
                                        ' unequal, so this branch runs and ta_move receives 2000
                                        ' for both.
                                        Call Pci_8134.ta_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                Else
                                    ' The symmetric S-curve call needs both pairs to match:
                                    ' deceleration with acceleration, and S deceleration with S
                                    ' acceleration. Otherwise tas_move receives all four rates.
                                    ' Any nonzero Curve_Mode lands in this branch.
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) And MP_S_Deceleration(intChoiceAxisNoa(2)) = MP_S_Acceleration(intChoiceAxisNoa(2)) Then
                                        ' This is reached only with a nonzero Curve_Mode and both
                                        ' rate pairs equal. The position read and direction rule
                                        ' match the Curve_Mode 0 branches.
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' Here deceleration equals acceleration and S deceleration
                                        ' equals S acceleration, so s_move gets only the
                                        ' acceleration pair, each as an absolute value. The
                                        ' equality test runs on the signed values, so -500 and 500
                                        ' do not count as equal, even though both would reach the
                                        ' driver as 500.
                                        Call Pci_8134.s_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        ' This is reached when either pair differs. For example,
                                        ' equal accelerations with S acceleration 100 against S
                                        ' deceleration 200 land here.
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' tas_move takes the four rates in the order acceleration,
                                        ' S acceleration, deceleration, S deceleration, each made
                                        ' nonnegative with Math.Abs.
                                        Call Pci_8134.tas_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                End If
                                ' Setting switch5 only after a move call is what makes the next
                                ' active pass take the Else branch and head for OM_Position2. The
                                ' flag is set whichever of the four move calls ran.
                                switch5 = True
                                If in_move(2) = 1 Then
                                    ' Thread.Sleep takes whole milliseconds, so the Double delay
                                    ' is converted with round-half-to-even: 250.5 waits 250 ms and
                                    ' 251.5 waits 252 ms. A negative value other than -1 throws,
                                    ' and -1 blocks this thread indefinitely. The delay is skipped
                                    ' if in_move(2) was cleared since the check at the top of the
                                    ' pass, and it counts from the return of the move call.
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            Else
                                ' Second leg of mode 1, reached when switch5 is True. It mirrors
                                ' the first leg branch for branch, with OM_Position2 as the target
                                ' in both the comparisons and the move calls.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        ' Direction again comes from the feedback reading. With
                                        ' OM_Position2 = 1000 and the axis at 0, this records 1.
                                        If OM_Position2(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' As on the first leg, a_move gets MP_Acceleration without
                                        ' Math.Abs.
                                        Call Pci_8134.a_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)))
                                    Else
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' Both rates go through Math.Abs here, as in the first
                                        ' leg's ta_move call.
                                        Call Pci_8134.ta_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                Else
                                    ' This is the same paired equality test on signed values as in
                                    ' the first leg's S-curve branch.
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) And MP_S_Deceleration(intChoiceAxisNoa(2)) = MP_S_Acceleration(intChoiceAxisNoa(2)) Then
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' s_move again gets only the acceleration pair, now aimed
                                        ' at OM_Position2.
                                        Call Pci_8134.s_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        Call Pci_8134.get_position(intChoiceAxisNoa(2), feedbackPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.tas_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                End If
                                ' Clearing switch5 closes one full cycle, so two active passes
                                ' move the axis to OM_Position1 and then back to OM_Position2.
                                switch5 = False
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(2)) = 2 Then
                            ' Mode 2 runs in the opposite order to mode 1, going to OM_Position2
                            ' first and then OM_Position1, tracked by its own flag switch6. Mode
                            ' values other than 1 or 2 issue no move, and the loop only polls.
                            If switch6 = False Then
                                ' Mode 2 mirrors mode 1 branch for branch. Curve_Mode 0 picks
                                ' a_move or ta_move by the acceleration comparison, and any other
                                ' value picks s_move or tas_move by the paired comparison.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        ' Mode 1 reads get_position into feedbackPos to pick the
                                        ' direction, while mode 2 reads get_command into commandPos.
                                        ' If the two readings disagree near the target, the same
                                        ' move can record a different direction in each mode.
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        ' Example: with OM_Position2 = 1000 and the commanded
                                        ' position at 400, this records 1. With the commanded
                                        ' position at 1000 or beyond, it records -1.
                                        If OM_Position2(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' a_move again receives the acceleration without Math.Abs.
                                        Call Pci_8134.a_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)))
                                    Else
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' ta_move gets both rates made nonnegative, as in mode 1.
                                        Call Pci_8134.ta_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                Else
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) And MP_S_Deceleration(intChoiceAxisNoa(2)) = MP_S_Acceleration(intChoiceAxisNoa(2)) Then
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.s_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position2(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' The four-rate call uses the same argument order as in
                                        ' mode 1.
                                        Call Pci_8134.tas_move(intChoiceAxisNoa(2), OM_Position2(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                End If
                                ' Setting switch6 sends the next active mode 2 pass to
                                ' OM_Position1. switch5 is left untouched, so switching the mode
                                ' back to 1 resumes mode 1 from wherever its own flag stood.
                                switch6 = True
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            Else
                                ' Second leg of mode 2, moving to OM_Position1. Direction is still
                                ' judged against the command reading rather than the feedback
                                ' reading.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        ' Example: with OM_Position1 = 0 and the commanded
                                        ' position at 1000, this records -1.
                                        If OM_Position1(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' The return leg of mode 2 uses the same a_move argument
                                        ' layout as the first leg of mode 1.
                                        Call Pci_8134.a_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)))
                                    Else
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.ta_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                Else
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) And MP_S_Deceleration(intChoiceAxisNoa(2)) = MP_S_Acceleration(intChoiceAxisNoa(2)) Then
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.s_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        Call Pci_8134.get_command(intChoiceAxisNoa(2), commandPos)
                                        If OM_Position1(intChoiceAxisNoa(2)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.tas_move(intChoiceAxisNoa(2), OM_Position1(intChoiceAxisNoa(2)), MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(2))))
                                    End If
                                End If
                                ' Clearing switch6 completes the mode 2 cycle, so the following
                                ' active pass goes back to OM_Position2.
                                switch6 = False
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            End If
                        End If
                    ElseIf intSelectedIndexa(2) = 1 Then
                        ' The relative branch picks its order from the same
                        ' ABSOLUTE_Move_Repeat_Mode setting as the absolute branch. Example: if an
                        ' absolute mode 1 leg to OM_Position1 just set switch5, the first relative
                        ' pass takes the reverse leg and moves by -OM_Distance.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(2)) = 1 Then
                            If switch5 = False Then
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    ' Curve_Mode 0 relative legs use r_move when the rates are
                                    ' exactly equal and t_move otherwise, in the same way a_move
                                    ' and ta_move are chosen on the absolute side.
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        ' A zero distance records -1 on this leg and 1 on the
                                        ' opposite leg, although the commanded distance is zero.
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' Multiplying by 1 passes OM_Distance unchanged, while the
                                        ' reverse legs use -1 instead. Here the acceleration does
                                        ' go through Math.Abs, unlike a_move on the absolute side.
                                        Call Pci_8134.r_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' t_move receives both rates as stored, without Math.Abs,
                                        ' whereas ta_move on the absolute side gets their absolute
                                        ' values. Example: settings of -2000 and 2000 reach t_move
                                        ' as -2000 and 2000.
                                        Call Pci_8134.t_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)), MP_Deceleration(intChoiceAxisNoa(2)))
                                    End If
                                Else
                                    ' The direction test sits outside any rate comparison here
                                    ' because the nonzero Curve_Mode path has only one move call.
                                    If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                        move_direction(intChoiceAxisNoa(2)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(2)) = -1
                                    End If
                                    ' Relative S-curve legs always use rs_move with acceleration
                                    ' and S acceleration only. The deceleration settings are not
                                    ' consulted on this path.
                                    Call Pci_8134.rs_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                End If
                                ' Setting switch5 sends the next active pass to the reverse leg.
                                ' That leg moves by -OM_Distance, so together the two legs command
                                ' a net displacement of zero.
                                switch5 = True
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            Else
                                ' Reverse leg of relative mode 1, reached when switch5 is True.
                                ' Every move call here negates OM_Distance.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            ' On this reverse leg the sign of OM_Distance is
                                            ' flipped, so the recorded direction is flipped with
                                            ' it.
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        End If
                                        ' Example: OM_Distance = 5000 is sent as -5000 with
                                        ' direction -1, and OM_Distance = -300 is sent as 300 with
                                        ' direction 1.
                                        Call Pci_8134.r_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        End If
                                        ' As on the forward leg, t_move gets the rates as stored,
                                        ' here with the distance negated.
                                        Call Pci_8134.t_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)), MP_Deceleration(intChoiceAxisNoa(2)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                        move_direction(intChoiceAxisNoa(2)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(2)) = 1
                                    End If
                                    ' rs_move again takes only acceleration and S acceleration,
                                    ' now with the distance negated.
                                    Call Pci_8134.rs_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                End If
                                ' Clearing switch5 completes one forward-and-back cycle. With
                                ' OM_Distance = 5000 the axis is commanded +5000 and then -5000.
                                switch5 = False
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(2)) = 2 Then
                            ' Relative moves in mode 2 start with -OM_Distance and then
                            ' +OM_Distance. With a distance of 5000 the directions run -1, 1, -1,
                            ' and so on.
                            If switch6 = False Then
                                ' The first relative leg of mode 2 has the same branch structure
                                ' as the forward leg of mode 1, but it negates the distance and
                                ' tracks its order in switch6.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        ' Example: OM_Distance = 5000 records -1 here, and a zero
                                        ' distance records 1.
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        End If
                                        ' r_move gets the negated distance and the absolute value
                                        ' of the acceleration.
                                        Call Pci_8134.r_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        End If
                                        ' t_move gets the negated distance with both rates as
                                        ' stored.
                                        Call Pci_8134.t_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)), MP_Deceleration(intChoiceAxisNoa(2)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                        move_direction(intChoiceAxisNoa(2)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(2)) = 1
                                    End If
                                    ' S-curve legs in this mode also leave the deceleration
                                    ' settings unread.
                                    Call Pci_8134.rs_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * -1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                End If
                                ' Setting switch6 sends the next active relative mode 2 pass to
                                ' the +OM_Distance leg.
                                switch6 = True
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            Else
                                ' Second leg of relative mode 2. It passes OM_Distance unchanged
                                ' and records the direction from its sign, exactly like the
                                ' forward leg of mode 1.
                                If Curve_Mode(intChoiceAxisNoa(2)) = 0 Then
                                    If MP_Deceleration(intChoiceAxisNoa(2)) = MP_Acceleration(intChoiceAxisNoa(2)) Then
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        Call Pci_8134.r_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))))
                                    Else
                                        If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                            move_direction(intChoiceAxisNoa(2)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(2)) = -1
                                        End If
                                        ' t_move again receives the rates without Math.Abs.
                                        Call Pci_8134.t_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), MP_Acceleration(intChoiceAxisNoa(2)), MP_Deceleration(intChoiceAxisNoa(2)))
                                    End If
                                Else
                                    If OM_Distance(intChoiceAxisNoa(2)) > 0 Then
                                        move_direction(intChoiceAxisNoa(2)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(2)) = -1
                                    End If
                                    Call Pci_8134.rs_move(intChoiceAxisNoa(2), OM_Distance(intChoiceAxisNoa(2)) * 1, MP_Start_vel(intChoiceAxisNoa(2)), MP_Max_vel(intChoiceAxisNoa(2)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(2))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(2))))
                                End If
                                ' Clearing switch6 returns relative mode 2 to the negative leg.
                                ' The same flag also sets the next target for absolute mode 2 if
                                ' intSelectedIndexa(2) changes to 0.
                                switch6 = False
                                If in_move(2) = 1 Then
                                    Call Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(2)))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' This runs on every pass. When idle, the loop checks its flags ten times a second,
            ' and each active leg adds 100 ms on top of MP_Delay. For example, MP_Delay = 400
            ' gives about 500 ms between move calls, not counting time spent inside the calls.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub
End Class
