Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate32
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Endless back-and-forth driver for slot 1. Each pass commands at most one leg, flips the
    ''' phase flag, then waits MP_Delay plus 100 ms. There is no exit from the Do loop, so it must
    ''' not run on the UI thread.
    ''' </summary>
    Sub Thread_repeat_mode_1()
        ' feedbackPos holds the encoder reading for the absolute mode-1 branches. The get_position
        ' call just before each comparison is the only code here that writes it. It is declared
        ' outside the Do loop, so a value stays from pass to pass, but every branch that reads it
        ' refills it first.
        Dim feedbackPos As Double
        ' commandPos does the same job for the absolute mode-2 branches, which fill it with
        ' get_command. The relative branches read neither variable, because their direction comes
        ' from the sign of OM_Distance.
        Dim commandPos As Double
        ' A pass commands a leg only when bolInRWData is False and in_move(1) is 1. It then picks
        ' a branch from four selectors in turn: intSelectedIndexa, ABSOLUTE_Move_Repeat_Mode, the
        ' phase flag (switch3 or switch4) and Curve_Mode. Every branch records move_direction,
        ' issues one driver call, flips its flag and may pause.
        Do
            ' When bolInRWData is True the whole pass is skipped, and switch3 and switch4 are left
            ' untouched. The loop still reaches the 100 ms sleep. Commanding resumes on the first
            ' pass after the flag clears, with the same pending leg.
            If bolInRWData = False Then
                ' an is reassigned on every pass. It indexes in_move, intSelectedIndexa and
                ' intChoiceAxisNoa. Every per-axis array below is indexed by the axis number
                ' intChoiceAxisNoa(an), not by an itself.
                Dim an As Integer
                ' Only slot 1 is serviced here.
                an = 1 '1個
                '多步運動：
                If in_move(an) = 1 Then
                    ' 0 means absolute targets and 1 means relative steps. Any other index
                    ' commands nothing.
                    If intSelectedIndexa(an) = 0 Then '絕對運動
                        ' Only the values 1 and 2 are handled. Any other ABSOLUTE_Move_Repeat_Mode
                        ' value ends the pass with no driver call and no flag change. The loop
                        ' then idles on 100 ms sleeps until the value changes.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(an)) = 1 Then '正向單軸運動
                            ' False means this leg goes to OM_Position1; the flag is set
                            ' afterwards, so the next leg goes to OM_Position2.
                            If switch3 = False Then
                                ' Curve_Mode 0 selects the trapezoidal calls. Every other value,
                                ' not just one particular code, falls through to the S-curve calls
                                ' in the Else branch.
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    ' Exact equality decides the profile. Values that differ only
                                    ' by rounding take the asymmetric call.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        ' Mode 1 decides direction from the encoder reading, so a
                                        ' lag between feedback and command can change the sign
                                        ' near the target.
                                        If OM_Position1(intChoiceAxisNoa(an)) > feedbackPos Then
                                            ' Worked example: OM_Position1 = 1000 and an encoder
                                            ' reading of 250 gives 1000 > 250, so direction 1. If
                                            ' the reading is already exactly 1000, the strict
                                            ' comparison fails and direction is recorded as -1,
                                            ' even though the move covers no distance.
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' This call takes a single acceleration, used for both the
                                        ' rising and falling ramps.
                                        Pci_8132.B_8132_a_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), MP_Acceleration(intChoiceAxisNoa(an))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        ' The asymmetric branch reads the encoder the same way.
                                        ' The read must come before the comparison, or feedbackPos
                                        ' would still hold the value from an earlier leg or
                                        ' another branch.
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        If OM_Position1(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' ta_move takes separate acceleration and deceleration
                                        ' values, and both pass through Math.Abs. For example,
                                        ' MP_Acceleration = -2000 and MP_Deceleration = 5000 are
                                        ' sent as 2000 and 5000, so the sign of either setting has
                                        ' no effect on the ramp.
                                        Pci_8132.B_8132_ta_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))))
                                    End If
                                Else 'S Curve Mode
                                    ' The symmetric S call needs both the linear and the S-section
                                    ' pairs equal. If either pair differs, all four values go to
                                    ' tas_move.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) And MP_S_Deceleration(intChoiceAxisNoa(an)) = MP_S_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸S曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        ' This is the same strict comparison as in the T branches.
                                        ' move_direction is written before the move call, so it
                                        ' already holds this leg's sign when s_move is issued.
                                        If OM_Position1(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' s_move receives the linear acceleration and the
                                        ' S-section acceleration, both as absolute values. This
                                        ' branch is reached only when both pairs matched, so the
                                        ' deceleration values equal these and are not passed.
                                        Pci_8132.B_8132_s_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S曲線運動運動
                                    Else
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        ' This branch handles S mode when at least one of the two
                                        ' pairs differs. An example is MP_Acceleration =
                                        ' MP_Deceleration = 3000 but MP_S_Acceleration = 500 and
                                        ' MP_S_Deceleration = 800.
                                        If OM_Position1(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' tas_move takes its four ramp values in the order
                                        ' acceleration, S-acceleration, deceleration,
                                        ' S-deceleration. That order differs from the order of the
                                        ' two pairs in the condition above.
                                        Pci_8132.B_8132_tas_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(an)))) 'TS曲線運動運動
                                    End If
                                End If
                                ' The phase is flipped only after the leg is commanded, so a pass
                                ' skipped by bolInRWData or in_move keeps the same next target.
                                switch3 = True
                                If in_move(an) = 1 Then
                                    ' in_move is read again, so a stop during the move call skips
                                    ' the pause. The pause starts when the move call returns.
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            Else
                                ' With switch3 True, every branch below targets OM_Position2,
                                ' using the same curve and symmetry choices as the first leg. With
                                ' OM_Position1 = 1000 and OM_Position2 = 0, the axis alternates
                                ' 1000, 0, 1000, and so on.
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        ' The return leg takes its direction from a fresh encoder
                                        ' read, not from the previous leg's move_direction. If the
                                        ' reading changed between legs, the recorded sign follows
                                        ' the axis's current position.
                                        If OM_Position2(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_a_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), MP_Acceleration(intChoiceAxisNoa(an))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        ' get_position is what fills feedbackPos through its
                                        ' second argument. Nothing else in this branch assigns the
                                        ' variable before the comparison below.
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        If OM_Position2(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_ta_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))))
                                    End If
                                Else 'S Curve Mode
                                    ' VB's And evaluates both equalities, so both pairs are always
                                    ' compared before the profile is chosen.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) And MP_S_Deceleration(intChoiceAxisNoa(an)) = MP_S_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸S曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        If OM_Position2(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' The symmetric S return leg gets the same two ramp values
                                        ' as the outbound leg. A symmetric setting therefore gives
                                        ' the same ramp shape in both directions.
                                        Pci_8132.B_8132_s_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S曲線運動運動
                                    Else
                                        '確定運動方向
                                        Pci_8132.B_8132_get_position(intChoiceAxisNoa(an), feedbackPos) '讀取當前編碼器值
                                        If OM_Position2(intChoiceAxisNoa(an)) > feedbackPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_tas_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(an)))) 'TS曲線運動運動
                                    End If
                                End If
                                ' Setting switch3 back to False closes the cycle, so the next
                                ' commanded mode-1 pass targets OM_Position1 again. Relative mode
                                ' 1 uses the same flag, so switching intSelectedIndexa between 0
                                ' and 1 mid-cycle carries the phase over. For example, after an
                                ' absolute leg to OM_Position1, the next relative leg is the
                                ' -OM_Distance step.
                                switch3 = False
                                If in_move(an) = 1 Then
                                    ' Thread.Sleep takes milliseconds. A negative MP_Delay other
                                    ' than -1 throws ArgumentOutOfRangeException, which this loop
                                    ' does not catch, and -1 blocks this thread indefinitely.
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(an)) = 2 Then '反向單軸運動
                            ' Mode 2 runs the same pair of endpoints in the opposite order,
                            ' starting at OM_Position2.
                            If switch4 = False Then
                                ' Mode 2 keeps its own phase in switch4, so mode 1 and mode 2
                                ' never change each other's flags. Switching
                                ' ABSOLUTE_Move_Repeat_Mode from 1 to 2 starts mode 2 at whichever
                                ' leg switch4 last left pending.
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    ' The profile choice in mode 2 repeats mode 1's tests exactly.
                                    ' Only the position source and the order of the two targets
                                    ' differ.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        ' Mode 2 compares against the command value, not the
                                        ' encoder as mode 1 does. Both counters need zeroing
                                        ' together (see Button1) for the two modes to agree.
                                        If OM_Position2(intChoiceAxisNoa(an)) > commandPos Then
                                            ' Example: after Button1 zeroes the command value,
                                            ' OM_Position2 = -500 gives -500 > 0, which is false,
                                            ' so direction -1. The first mode-2 leg then runs
                                            ' toward negative positions.
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_a_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), MP_Acceleration(intChoiceAxisNoa(an))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position2(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_ta_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))))
                                    End If
                                Else 'S Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) And MP_S_Deceleration(intChoiceAxisNoa(an)) = MP_S_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸S曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position2(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_s_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S曲線運動運動
                                    Else
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position2(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_tas_move(intChoiceAxisNoa(an), OM_Position2(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(an)))) 'TS曲線運動運動
                                    End If
                                End If
                                ' Flipping switch4 to True makes the next commanded mode-2 pass
                                ' take the OM_Position1 leg.
                                switch4 = True
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            Else
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    ' Second leg of mode 2: back to OM_Position1, after which
                                    ' switch4 returns to False.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        ' Example: OM_Position1 = 1000 and a command value of -500
                                        ' after the first leg gives 1000 > -500, so direction 1.
                                        If OM_Position1(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_a_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), MP_Acceleration(intChoiceAxisNoa(an))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position1(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_ta_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))))
                                    End If
                                Else 'S Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) And MP_S_Deceleration(intChoiceAxisNoa(an)) = MP_S_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸S曲線運動
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position1(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_s_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S曲線運動運動
                                    Else
                                        '確定運動方向
                                        Pci_8132.B_8132_get_command(intChoiceAxisNoa(an), commandPos) '讀取當前命令值
                                        If OM_Position1(intChoiceAxisNoa(an)) > commandPos Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_tas_move(intChoiceAxisNoa(an), OM_Position1(intChoiceAxisNoa(an)), MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(an)))) 'TS曲線運動運動
                                    End If
                                End If
                                ' Resetting switch4 closes the mode-2 cycle. Relative mode 2
                                ' shares this flag, so a change of intSelectedIndexa mid-cycle
                                ' keeps the pending leg here as well.
                                switch4 = False
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            End If
                        End If
                    ElseIf intSelectedIndexa(an) = 1 Then '相對運動
                        ' Relative mode 1 moves +OM_Distance first and -OM_Distance on the next
                        ' leg.
                        If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(an)) = 1 Then '正向單軸運動
                            ' The relative legs depend on strict alternation. Two +OM_Distance
                            ' legs in a row would leave the axis 2 × OM_Distance from its start
                            ' instead of returning it.
                            If switch3 = False Then
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    ' The relative T branches choose r_move or t_move with the
                                    ' same exact-equality test the absolute branches use.
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            ' Example: OM_Distance = 500 gives 500 > 0, so
                                            ' direction 1, and the leg moves +500. OM_Distance = 0
                                            ' is not > 0, so the direction is -1 for a zero-length
                                            ' move.
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' The * 1 leaves the distance unchanged and matches the *
                                        ' -1 on the return leg. The step is a distance, not a
                                        ' target, so this branch reads no position before the
                                        ' call.
                                        Pci_8132.B_8132_r_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' t_move is the relative counterpart of ta_move.
                                        ' Acceleration and deceleration are both made non-negative
                                        ' by Math.Abs.
                                        Pci_8132.B_8132_t_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    End If
                                Else 'S Curve Mode
                                    '確定運動方向
                                    If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                        ' In relative S mode the direction does not depend on
                                        ' whether the ramps are symmetric, because a single call
                                        ' covers both cases.
                                        move_direction(intChoiceAxisNoa(an)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(an)) = -1
                                    End If
                                    ' rs_move takes no deceleration values, so a relative S move
                                    ' ignores MP_Deceleration and MP_S_Deceleration and is always
                                    ' symmetric.
                                    Pci_8132.B_8132_rs_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S 曲線相對運動
                                End If
                                ' After this flip, the next commanded mode-1 pass runs the
                                ' -OM_Distance leg. Over two legs the net step is zero: +500 then
                                ' -500 returns the axis to where the cycle started.
                                switch3 = True
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            Else
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            ' The return leg negates the distance, so the recorded
                                            ' direction is the opposite of the distance's sign.
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        Else
                                            ' Example: OM_Distance = -300 makes this leg move
                                            ' -(-300) = +300, so direction 1.
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        End If
                                        ' Multiplying by -1 reverses the step. The return undoes
                                        ' the first leg exactly only if OM_Distance is unchanged
                                        ' between the two legs.
                                        Pci_8132.B_8132_r_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        End If
                                        Pci_8132.B_8132_t_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    End If
                                Else 'S Curve Mode
                                    '確定運動方向
                                    If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                        move_direction(intChoiceAxisNoa(an)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(an)) = 1
                                    End If
                                    Pci_8132.B_8132_rs_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S 曲線相對運動指令
                                End If
                                ' Back to False, so the next commanded mode-1 pass again steps
                                ' +OM_Distance, whether the absolute or the relative selection is
                                ' active by then.
                                switch3 = False
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            End If
                        ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(an)) = 2 Then '反向單軸運動
                            ' Relative mode 2 is the mirror of mode 1: -OM_Distance first, then
                            ' +OM_Distance.
                            If switch4 = False Then
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            ' Example: OM_Distance = 500 makes the first mode-2
                                            ' leg move -500, recorded as direction -1. Mode 1
                                            ' would have started with +500.
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        End If
                                        ' This first mode-2 leg is the same r_move call as the
                                        ' return leg of relative mode 1.
                                        Pci_8132.B_8132_r_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        End If
                                        Pci_8132.B_8132_t_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    End If
                                Else 'S Curve Mode
                                    '確定運動方向
                                    If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                        move_direction(intChoiceAxisNoa(an)) = -1
                                    Else
                                        move_direction(intChoiceAxisNoa(an)) = 1
                                    End If
                                    Pci_8132.B_8132_rs_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * -1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S 曲線相對運動指令
                                End If
                                ' switch4 True sends the next commanded mode-2 pass to the
                                ' +OM_Distance leg.
                                switch4 = True
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            Else
                                If Curve_Mode(intChoiceAxisNoa(an)) = 0 Then 'T Curve Mode
                                    If MP_Deceleration(intChoiceAxisNoa(an)) = MP_Acceleration(intChoiceAxisNoa(an)) Then '對稱單軸T曲線運動
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            ' The sign rule matches the first leg of relative mode
                                            ' 1, because this leg also moves by +OM_Distance.
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        ' This is the same r_move call as the first leg of
                                        ' relative mode 1, so the mode-2 cycle ends where it
                                        ' began.
                                        Pci_8132.B_8132_r_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    Else '非對稱單軸T曲線運動指令
                                        '確定運動方向
                                        If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                            move_direction(intChoiceAxisNoa(an)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(an)) = -1
                                        End If
                                        Pci_8132.B_8132_t_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(an)))) '單軸T曲線運動指令
                                    End If
                                Else 'S Curve Mode
                                    '確定運動方向
                                    If OM_Distance(intChoiceAxisNoa(an)) > 0 Then
                                        move_direction(intChoiceAxisNoa(an)) = 1
                                    Else
                                        move_direction(intChoiceAxisNoa(an)) = -1
                                    End If
                                    Pci_8132.B_8132_rs_move(intChoiceAxisNoa(an), OM_Distance(intChoiceAxisNoa(an)) * 1, MP_Start_vel(intChoiceAxisNoa(an)), MP_Max_vel(intChoiceAxisNoa(an)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(an))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(an)))) 'S 曲線相對運動指令
                                End If
                                ' Resetting switch4 ends the cycle with a net step of -OM_Distance
                                ' + OM_Distance = 0.
                                switch4 = False
                                If in_move(an) = 1 Then
                                    System.Threading.Thread.Sleep(MP_Delay(intChoiceAxisNoa(an)))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Keeps the loop from spinning while idle, stopped or suspended by bolInRWData. It
            ' also adds to every MP_Delay pause.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub

    '設定當前軸的當前編碼器值和命令值都設為0
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both counters are zeroed because the repeat loop reads the encoder in mode 1 and the
        ' command value in mode 2. Zeroing only one would let the two disagree about direction.
        Pci_8132.B_8132_set_position(intChoiceAxisNo1, 0)
        ' Absolute targets such as OM_Position1 are compared with these counters in the repeat
        ' loop. After a click, a target of 1000 therefore lies 1000 above the zeroed readings.
        Pci_8132.B_8132_set_command(intChoiceAxisNo1, 0)
    End Sub

    '設定當前軸的當前編碼器值和命令值都設為0
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same as Button1, for the second axis selection.
        Pci_8132.B_8132_set_position(intChoiceAxisNo2, 0)
        ' intChoiceAxisNo2 selects which axis is zeroed. Button1 and Button2 act independently, so
        ' zeroing one axis leaves the other's counters as they were, unless both selectors hold
        ' the same number.
        Pci_8132.B_8132_set_command(intChoiceAxisNo2, 0)
    End Sub

    '設定SVON有效性
    Private Sub grp_SVON_logic_A_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged
        ' The handler acts only while DefInstance.IsInitializing is True; at any other time the
        ' radio change writes nothing.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CheckedChanged fires for both buttons of the pair. Only the newly checked one acts, so
        ' each click sends a single driver call.
        If sender.Checked Then
            ' SVON_State is set before the driver call and mirrors the value sent, 1 here and 0 in
            ' the _1 handler.
            SVON_State(intChoiceAxisNo1) = 1
            ' The argument 1 is the value written to SVON_State just above, so the array and the
            ' last value sent agree.
            Pci_8132.B_8132_Set_SVON(intChoiceAxisNo1, 1)
        End If
    End Sub

    '設定SVON有效性
    Private Sub grp_SVON_logic_A_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_A_1.CheckedChanged
        ' This is the same IsInitializing gate as the _0 handler, so both buttons of the pair act
        ' under the same condition.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Checked is reached through late binding on sender, which Option Strict Off allows. A
        ' sender without a Checked property would fail at run time.
        If sender.Checked Then
            ' SVON_State is indexed by the axis number in intChoiceAxisNo1, just as the per-axis
            ' arrays in the repeat loop are indexed by intChoiceAxisNoa(1).
            SVON_State(intChoiceAxisNo1) = 0
            Pci_8132.B_8132_Set_SVON(intChoiceAxisNo1, 0)
        End If
    End Sub

    '設定SVON有效性
    Private Sub grp_SVON_logic_B_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_B_1.CheckedChanged
        ' Second-axis counterpart of the handlers above, sending 0 here and 1 in the _0 handler.
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            ' Only the second axis's entry is written. The first-axis handlers never touch
            ' intChoiceAxisNo2, so the two SVON states are independent unless both selectors hold
            ' the same number.
            SVON_State(intChoiceAxisNo2) = 0
            Pci_8132.B_8132_Set_SVON(intChoiceAxisNo2, 0)
        End If
    End Sub

    '設定SVON有效性
    Private Sub grp_SVON_logic_B_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_B_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            ' This writes 1 for the B_0 button, matching what the A_0 handler writes for the first
            ' axis.
            SVON_State(intChoiceAxisNo2) = 1
            Pci_8132.B_8132_Set_SVON(intChoiceAxisNo2, 1)
        End If
    End Sub

    '設定單軸運動
    Private Sub Repeat_Mode_OFF_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_11.CheckedChanged
        ' Same IsInitializing gate as the SVON handlers.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' sender.Checked is late-bound, as in the SVON handlers. The event from the button being
        ' unchecked returns without writing.
        If sender.Checked Then
            ' 0 and 1 here follow the field's own labels. The handler writes the first axis's
            ' entry only.
            Repeat_Mode(intChoiceAxisNo1) = 0
        End If
    End Sub

    '設定重複運動
    Private Sub Repeat_Mode_ON_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_11.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            ' The repeat loop branches on ABSOLUTE_Move_Repeat_Mode, not on Repeat_Mode, so the
            ' value written here is not one of the selectors Thread_repeat_mode_1 tests.
            Repeat_Mode(intChoiceAxisNo1) = 1
        End If
    End Sub
End Class
