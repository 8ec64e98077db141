' Two endless polling loops turn shared form state into B_8174_ card calls for the two chosen
' axes. JogThread32 turns Jog and JogType into repeated step moves or a single speed command.
' InterThread32 turns a RunButton request into one two-axis move, or into an arc when OpMode is 1.
' Both loops skip their work while bolInRWData is True and sleep 100 ms between polls, and each
' holds its busy flag (JogStart or InterStart) True while it works. Jog speeds come from text
' boxes, while the interpolation loop reads end positions, speeds and times from per-card arrays
' that are not set in this file.
Imports System.Threading

Partial Friend Class TwoDMotion74
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Has no exit. On each outer pass where bolInRWData is False, it parses the jog settings once
    ''' and then services Jog every 200 ms until Jog returns to 0. Text box edits made while a jog
    ''' is held therefore only take effect in the next session.
    ''' </summary>
    Public Sub JogThread32()
        Do
            ' Processes pending window messages for whichever thread is running this loop, on
            ' every pass, whether or not any work is done.
            Application.DoEvents()
            If bolInRWData = False Then
                ' JogStart stays True until Jog goes back to 0 or a parse fails, which marks an
                ' open jog session.
                JogStart = True
                Dim bolSvMoveSent As Boolean = False
                ' Blank or non-numeric text skips this pass until the text is corrected.
                Dim dblJ_VS As Double
                Dim dblJ_V As Double
                Dim dblJ_acc As Double
                Try
                    dblJ_VS = CDbl(T_JogSVel.Text)
                    dblJ_V = CDbl(T_JogMVel.Text)
                    dblJ_acc = CDbl(T_JogTacc.Text)
                    ' StepSize is a shared field, not a local, so the value parsed here is also
                    ' visible outside this method.
                    StepSize = CDbl(T_Step.Text)
                Catch ex As InvalidCastException
                    ' Continue Do skips the sleep at the bottom of the loop, so this branch sleeps
                    ' itself and clears JogStart, which was already set above.
                    JogStart = False
                    System.Threading.Thread.Sleep(100)
                    Continue Do
                End Try

                ' Jog is re-read on every 200 ms pass. Values 1 to 8 pick a direction. Any other
                ' nonzero value issues no command but keeps the session and JogStart alive.
                While Jog <> 0
                    ' Cases 1 to 4 move both axes by the same distance, with signs (+,+), (−,+),
                    ' (−,−) and (+,−) for cases 1, 2, 3 and 4.
                    Select Case Jog
                        Case 1
                            ' And does not short-circuit, so both motion_done calls run on every
                            ' pass whatever JogType is. A new move is only issued on a pass where
                            ' both calls return 0.
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, StepSize, StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                ' JogType 2 scales the step by 1000 on each axis. For example, a
                                ' T_Step of 0.5 gives 500 on both axes.
                                B_8174_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, StepSize * 1000, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            End If
                        Case 2
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, -StepSize, StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, StepSize * 1000, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            End If
                        Case 3
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, -StepSize, -StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, -StepSize * 1000, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            End If
                        Case 4
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, StepSize, -StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, -StepSize * 1000, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            End If
                        ' Cases 5 to 8 move a single axis: 5 and 7 use axis 1 (+ and −), and 6 and
                        ' 8 use axis 2. A JogType 1 step is still gated on both axes' motion_done.
                        ' The JogType 2 speed command has no motion_done gate.
                        Case 5
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                ' Only the axis number is passed here, with no card number, unlike
                                ' the xy calls in cases 1 to 4.
                                B_8174_start_tr_move(CShort(intChoiceAxisNo1), StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 Then
                                ' sv_move is sent only once per jog session. bolSvMoveSent stays True
                                ' until Jog returns to 0 and the outer loop declares a fresh
                                ' bolSvMoveSent, so a held jog does not resend the speed command every
                                ' 200 ms.
                                If bolSvMoveSent = False Then B_8174_sv_move(intChoiceAxisNo1, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                                bolSvMoveSent = True
                            End If
                        Case 6
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move(CShort(intChoiceAxisNo2), StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 Then
                                ' Same once-per-session rule as case 5, applied to axis 2.
                                If bolSvMoveSent = False Then B_8174_sv_move(intChoiceAxisNo2, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                                bolSvMoveSent = True
                            End If
                        Case 7
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move(CShort(intChoiceAxisNo1), -StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 Then
                                ' Direction for the speed command comes from negating both the
                                ' start and maximum velocities, while the acceleration times stay
                                ' positive.
                                If bolSvMoveSent = False Then B_8174_sv_move(intChoiceAxisNo1, -dblJ_VS, -dblJ_V, dblJ_acc, dblJ_acc)
                                bolSvMoveSent = True
                            End If
                        Case 8
                            If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8174_start_tr_move(CShort(intChoiceAxisNo2), -StepSize, dblJ_VS, dblJ_V, dblJ_acc, dblJ_acc)
                            ElseIf JogType = 2 Then
                                If bolSvMoveSent = False Then B_8174_sv_move(intChoiceAxisNo2, -dblJ_VS, -dblJ_V, dblJ_acc, dblJ_acc)
                                bolSvMoveSent = True
                            End If
                    End Select
                    ' Sets the pace of the step check. It also means a change of Jog back to 0 can
                    ' take up to 200 ms to be noticed.
                    System.Threading.Thread.Sleep(200)
                End While
                ' Leaving the while loop sends no command to the card; only JogStart is cleared
                ' here.
                JogStart = False
            End If
            ' Idle poll interval while no jog is active or bolInRWData is True.
            System.Threading.Thread.Sleep(100)
        Loop

    End Sub

    ''' <summary>
    ''' Has no exit. Each RunButton request is consumed once and starts at most one move, chosen by
    ''' OpMode: 0 gives an xy move to the end positions, 1 gives an arc with a centre and direction,
    ''' and any other value starts nothing. Every path inside the request, including the busy
    ''' checks, reaches label 7, so InterStart is always cleared.
    ''' </summary>
    Public Sub InterThread32()
        Do
            Application.DoEvents()
            If bolInRWData = False AndAlso RunButton = True Then
                InterStart = True
                ' RunButton is cleared before any check. If an axis is busy, the request is
                ' dropped, not retried. The later RunButton = False lines in the abort branches
                ' leave it unchanged.
                RunButton = False

                ' These four controls are disabled for every request, including ones that abort.
                ' This method never re-enables them.
                Frm_Mode.Enabled = False
                Next_Card.Enabled = False
                Save_Config.Enabled = False
                Close_Renamed.Enabled = False
                If OpMode = 0 Then
                    '-READ
                    io_sts = B_8174_motion_done(intChoiceAxisNo1)
                    ' A nonzero motion_done on either axis aborts with no message. Only the
                    ' in_move case below tells the user.
                    If io_sts <> 0 Then
                        RunButton = False
                        GoTo 7
                    End If

                    io_sts = B_8174_motion_done(intChoiceAxisNo2)
                    If io_sts <> 0 Then
                        RunButton = False
                        GoTo 7
                    End If
                    ' in_move is shared state that this method only reads.
                    If in_move <> 0 Then
                        MsgBox("In repreat mode moving")
                        RunButton = False
                        GoTo 7
                    End If
                    '-START MOTION
                    intChoiceCardNo = intChoiceCardNo1
                    ' intChoiceAxisNo only selects the profile. intChoiceCardNo indexes the speed,
                    ' time and S-curve arrays, while end_pos1 is indexed by intChoiceCardNo1 and
                    ' end_pos2 by intChoiceCardNo2.
                    intChoiceAxisNo = intChoiceAxisNo1
                    ' A profile of 0 selects the trapezoid calls. Any other value selects the
                    ' S-curve calls, which also take s_vsacc and s_vsdec.
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' Index 0 of cbo_Operation_Mode picks the _ta_ call, and any other index
                        ' picks the _tr_ call. Both receive the same arguments.
                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                            '--trapezoid acceleration motion
                            B_8174_start_ta_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                        Else
                            '--trapezoid acceleration motion
                            B_8174_start_tr_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                        End If
                        ' move_direction is recorded after the start call from the sign of each
                        ' end position alone. Zero counts as negative: an end_pos1 of 0 stores −1,
                        ' and 250 stores 1.
                        If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If

                        If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        ' Index 0 picks the _sa_ call and other indexes the _sr_ call, mirroring
                        ' the trapezoid branch.
                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                            '--S-curve acceleration motion
                            B_8174_start_sa_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                        Else
                            '--S-curve acceleration motion
                            B_8174_start_sr_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                        End If

                        ' Repeats the direction rule of the trapezoid branch, so a change to one
                        ' copy must be made to the other as well.
                        If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If

                        If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If

                ElseIf OpMode = 1 Then

                    '-READ
                    io_sts = B_8174_motion_done(intChoiceAxisNo1)
                    ' Same busy checks as OpMode 0: a nonzero motion_done aborts silently, and
                    ' in_move shows a message.
                    If io_sts <> 0 Then
                        RunButton = False
                        GoTo 7
                    End If

                    io_sts = B_8174_motion_done(intChoiceAxisNo2)
                    If io_sts <> 0 Then
                        RunButton = False
                        GoTo 7
                    End If
                    If in_move <> 0 Then
                        MsgBox("In repreat mode moving")
                        RunButton = False
                        GoTo 7
                    End If
                    '-START MOTION
                    intChoiceCardNo = intChoiceCardNo1
                    ' Same card and axis choice as OpMode 0. The arc call also uses
                    ' intChoiceCardNo to index the centre arrays.
                    intChoiceAxisNo = intChoiceAxisNo1
                    ' The centre is re-read from the text boxes on every start and stored per
                    ' card.
                    Two_axis_circular_move_center_pos1(intChoiceCardNo) = CDbl(Pos_Center_X.Text)        '--Axis1 center of circular move
                    Two_axis_circular_move_center_pos2(intChoiceCardNo) = CDbl(Pos_Center_Y.Text)

                    If DIR_CW.Checked Then            '--Rotate direction is CW,else it is CCW
                        ' srtDIR is the only direction input to the arc calls, and it is set from
                        ' the DIR_CW check box alone.
                        srtDIR = 0          '--Clockwise
                    Else
                        srtDIR = 1          '--Counter-clockwise
                    End If

                    ' Same profile and operation-mode selection as OpMode 0. The arc calls
                    ' additionally take the centre and srtDIR before the speeds.
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                            '--trapezoid acceleration motion
                            B_8174_start_ta_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                        Else
                            '--trapezoid acceleration motion
                            B_8174_start_tr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                        End If

                        ' For arcs, move_direction also depends only on the end-position signs,
                        ' never on srtDIR or the centre. For example, end (−100, 50) stores −1 and
                        ' 1 for either rotation.
                        If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If

                        If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                            '--S-curve acceleration motion
                            B_8174_start_sa_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                        Else
                            '--S-curve acceleration motion
                            B_8174_start_sr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                        End If

                        ' Same direction rule as the trapezoid arc branch, and the copies must
                        ' change together.
                        If Two_axis_circular_move_end_pos1(intChoiceCardNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If

                        If Two_axis_circular_move_end_pos2(intChoiceCardNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If

                End If
7:              InterStart = False
            End If
            ' Poll interval for RunButton. A request set during this sleep is handled on the next
            ' pass, provided bolInRWData is False by then.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub
End Class
