' Two endless polling loops turn flags held in class state into commands on the PCI_8154 motion
' card for the two selected axes. JogThread32 watches Jog and JogType and issues stepped or
' continuous jog moves, rechecking every 200 ms while Jog is nonzero. InterThread32 watches
' RunButton and OpMode and starts one two-axis line or arc move per request, polling every 100 ms.
' Both pause while bolInRWData is True, and both call Application.DoEvents once per outer pass.
' Neither method returns, and every stepped or interpolated move is issued only after motion_done
' reads 0 on both axes.
Partial Friend Class TwoDMotion54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs forever. Each outer pass (Loop0) reads the speed boxes and resets JogChangeMode. The
    ''' inner pass (Loop1) then repeats every 200 ms until Jog becomes 0, so the speeds and step
    ''' size stay fixed for the whole of one jog.
    ''' </summary>
    Public Sub JogThread32()

Loop0:
        Application.DoEvents()

        ' While bolInRWData is True, the boxes are not read and JogStart is left as it was.
        If bolInRWData = True Then GoTo Jog_Exit
        ' These are declared at procedure level without initializers, so they keep their values
        ' across Loop0 passes. They stay 0 until the boxes first hold numbers.
        Dim jogSVel, jogMVel, jogTacc As Double
        Dim JogChangeMode As Boolean
        ' JogStart is set True on every outer pass, even when Jog is 0. It goes False again at
        ' Loop2, before the 100 ms sleep.
        JogStart = True
        ' This is the only place JogChangeMode is reset. A continuous move for Jog 5 to 8 is
        ' therefore issued once, and not again until Jog returns to 0 and control passes back
        ' through Loop0.
        JogChangeMode = False

        ' An empty or non-numeric entry in any of these boxes keeps the previous values.
        If IsNumeric(T_JogSVel.Text) And IsNumeric(T_JogMVel.Text) And IsNumeric(T_JogTacc.Text) And IsNumeric(T_Step.Text) Then
            jogSVel = CDbl(T_JogSVel.Text)
            jogMVel = CDbl(T_JogMVel.Text)
            jogTacc = CDbl(T_JogTacc.Text)
            StepSize = CDbl(T_Step.Text)
        End If

Loop1:
        ' Jog selects the direction. Values 1 to 4 move both axes diagonally with signs (+,+),
        ' (-,+), (-,-) and (+,-). Values 5 and 7 move the first axis + and -, and 6 and 8 move the
        ' second axis. Any other nonzero value issues nothing and keeps cycling through Loop3.
        If Jog = 0 Then GoTo Loop2

        If Jog = 1 Then
            ' A relative two-axis step starts only when motion_done returns 0 for both axes.
            ' Because Loop1 repeats every 200 ms, holding Jog at 1 issues another step each time
            ' both axes read 0 again.
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), StepSize, StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                ' JogType 2 scales the step by 1000. For example, with T_Step at 0.5, each axis
                ' moves by 500 in its signed direction.
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), StepSize * 1000, StepSize * 1000, jogSVel, jogMVel, jogTacc, jogTacc)
            End If
            GoTo Loop3
        End If

        If Jog = 2 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), -StepSize, StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), -StepSize * 1000, StepSize * 1000, jogSVel, jogMVel, jogTacc, jogTacc)
            End If
            GoTo Loop3
        End If
        If Jog = 3 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), -StepSize, -StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), -StepSize * 1000, -StepSize * 1000, jogSVel, jogMVel, jogTacc, jogTacc)
            End If
            GoTo Loop3
        End If
        If Jog = 4 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), StepSize, -StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo1), StepSize * 1000, -StepSize * 1000, jogSVel, jogMVel, jogTacc, jogTacc)
            End If
            GoTo Loop3
        End If

        If Jog = 5 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                ' For single-axis jogs, JogType 1 steps by the unscaled StepSize. JogType 2 starts
                ' a continuous velocity move instead of a scaled step.
                PCI_8154.B_8154_start_tr_move(CShort(intChoiceAxisNo1), StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 Then
                ' With JogType 2, sv_move is called without checking motion_done. JogChangeMode
                ' limits the call to the first Loop1 pass, and later passes only sleep.
                If JogChangeMode = False Then
                    PCI_8154.B_8154_sv_move(CShort(intChoiceAxisNo1), jogSVel, jogMVel, jogTacc, jogTacc)
                End If
                JogChangeMode = True
            End If
            GoTo Loop3
        End If

        If Jog = 6 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move(CShort(intChoiceAxisNo2), StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 Then
                If JogChangeMode = False Then
                    PCI_8154.B_8154_sv_move(CShort(intChoiceAxisNo2), jogSVel, jogMVel, jogTacc, jogTacc)
                End If
                JogChangeMode = True
            End If
            GoTo Loop3
        End If

        If Jog = 7 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                ' For the negative single-axis step, the sign of the distance carries the
                ' direction while the speeds stay positive.
                PCI_8154.B_8154_start_tr_move(CShort(intChoiceAxisNo1), -StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 Then
                If JogChangeMode = False Then
                    ' Negative velocity jogs pass negated start and maximum speeds to sv_move,
                    ' while the acceleration times stay positive.
                    PCI_8154.B_8154_sv_move(CShort(intChoiceAxisNo1), -jogSVel, -jogMVel, jogTacc, jogTacc)
                End If
                JogChangeMode = True
            End If
            GoTo Loop3
        End If

        If Jog = 8 Then
            If JogType = 1 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
                PCI_8154.B_8154_start_tr_move(CShort(intChoiceAxisNo2), -StepSize, jogSVel, jogMVel, jogTacc, jogTacc)
            ElseIf JogType = 2 Then
                If JogChangeMode = False Then
                    PCI_8154.B_8154_sv_move(CShort(intChoiceAxisNo2), -jogSVel, -jogMVel, jogTacc, jogTacc)
                End If
                JogChangeMode = True
            End If
            GoTo Loop3
        End If
Loop3:
        ' This is the inner poll period. The boxes and bolInRWData are not rechecked until Jog
        ' returns to 0.
        System.Threading.Thread.Sleep(200)
        GoTo Loop1
Loop2:
        ' This is reached only when Jog is 0.
        JogStart = False
Jog_Exit:
        System.Threading.Thread.Sleep(100)
        GoTo Loop0
    End Sub
    ''' <summary>
    ''' Runs forever, checking RunButton every 100 ms. A request disables the mode, card, save and
    ''' close controls and checks both axes. It then starts a line (OpMode 0) or an arc (OpMode 1)
    ''' using the Two_axis_circular_move_* arrays. This method never re-enables those controls.
    ''' </summary>
    Public Sub InterThread32()
Loop0:
        Application.DoEvents()

        ' While bolInRWData is True, a pending request waits. RunButton stays set and is handled
        ' on the first pass after the flag clears.
        If bolInRWData = True Then GoTo Inter_Exit

        ' RunButton is cleared by the checks below and after a move is issued, so each request
        ' starts one move.
        If RunButton = True Then
            ' InterStart is True only while this block runs, and it is cleared at the end whatever
            ' the outcome.
            InterStart = True
            Frm_Mode.Enabled = False
            Next_Card.Enabled = False
            Save_Config.Enabled = False
            Close_Renamed.Enabled = False
            ' For an OpMode other than 0 or 1, nothing is issued and RunButton stays True. This
            ' block, including disabling the controls, then repeats on every pass.
            If OpMode = 0 Then
                ' A nonzero motion_done on either axis cancels the request without any message.
                ' Only the in_move check below tells the user.
                io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1))

                If io_sts <> 0 Then
                    RunButton = False
                    GoTo INTER0
                End If

                io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2))

                If io_sts <> 0 Then
                    RunButton = False
                    GoTo INTER0
                End If

                If in_move <> 0 Then
                    MsgBox("In repreat mode moving")
                    RunButton = False
                    GoTo INTER0
                End If

                intChoiceCardNo = intChoiceCardNo1
                intChoiceAxisNo = intChoiceAxisNo1
                ' Single_axis_move_profile of the first axis picks the call family: 0 uses ta/tr,
                ' and anything else uses sa/sr, which also take s_vsacc and s_vsdec. Index 0 of
                ' cbo_Operation_Mode picks ta/sa, and any other index picks tr/sr.
                If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                        PCI_8154.B_8154_start_ta_move_xy(CShort(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                    Else
                        PCI_8154.B_8154_start_tr_move_xy(CShort(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                    End If
                    ' move_direction records the sign of each end position. A positive value gives
                    ' 1, while zero or a negative value gives -1, so an end position of 0 is
                    ' recorded as -1.
                    If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then move_direction(intChoiceAxisNo1) = 1 Else move_direction(intChoiceAxisNo1) = -1
                    If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then move_direction(intChoiceAxisNo2) = 1 Else move_direction(intChoiceAxisNo2) = -1
                Else
                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                        PCI_8154.B_8154_start_sa_move_xy(CShort(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                    Else
                        PCI_8154.B_8154_start_sr_move_xy(CShort(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                    End If
                    If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then move_direction(intChoiceAxisNo1) = 1 Else move_direction(intChoiceAxisNo1) = -1
                    If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then move_direction(intChoiceAxisNo2) = 1 Else move_direction(intChoiceAxisNo2) = -1
                End If
                ' RunButton is cleared only after a move is issued or a check fails, so one
                ' request starts at most one move.
                RunButton = False
INTER0:
            ElseIf OpMode = 1 Then
                io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1))

                If io_sts <> 0 Then
                    RunButton = False
                    GoTo INTER1
                End If

                io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2))

                If io_sts <> 0 Then
                    RunButton = False
                    GoTo INTER1
                End If

                If in_move <> 0 Then
                    MsgBox("In repreat mode moving")
                    RunButton = False
                    GoTo INTER1
                End If

                intChoiceCardNo = intChoiceCardNo1
                intChoiceAxisNo = intChoiceAxisNo1

                ' The arc centre is read from the text boxes on every request and stored per card
                ' before the call. The arrays therefore hold the last centre used.
                Two_axis_circular_move_center_pos1(intChoiceCardNo) = CDbl(Pos_Center_X.Text)
                Two_axis_circular_move_center_pos2(intChoiceCardNo) = CDbl(Pos_Center_Y.Text)

                ' srtDIR is passed as the arc direction argument: 0 when DIR_CW is checked, 1
                ' otherwise.
                If DIR_CW.Checked = True Then
                    srtDIR = 0
                Else
                    srtDIR = 1
                End If

                ' Uses the same call-family and operation-mode selection as the line branch, with
                ' the centre and srtDIR added to each call.
                If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                        PCI_8154.B_8154_start_ta_arc_xy(CShort(intChoiceCardNo), Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                    Else
                        PCI_8154.B_8154_start_tr_arc_xy(CShort(intChoiceCardNo), Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                    End If
                    ' The recorded directions follow only the signs of the end positions, not the
                    ' arc direction.
                    If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then move_direction(intChoiceAxisNo1) = 1 Else move_direction(intChoiceAxisNo1) = -1
                    If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then move_direction(intChoiceAxisNo2) = 1 Else move_direction(intChoiceAxisNo2) = -1
                Else
                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                        PCI_8154.B_8154_start_sa_arc_xy(CShort(intChoiceCardNo), Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                    Else
                        PCI_8154.B_8154_start_sr_arc_xy(CShort(intChoiceCardNo), Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                    End If
                    If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then move_direction(intChoiceAxisNo1) = 1 Else move_direction(intChoiceAxisNo1) = -1
                    If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then move_direction(intChoiceAxisNo2) = 1 Else move_direction(intChoiceAxisNo2) = -1
                End If
                RunButton = False
INTER1:
            End If

            InterStart = False
        End If

Inter_Exit:
        ' This is the poll period between requests. Everything in the loop runs on one thread, so
        ' a MsgBox above stops polling until it is dismissed.
        System.Threading.Thread.Sleep(100)
        GoTo Loop0
    End Sub
End Class
