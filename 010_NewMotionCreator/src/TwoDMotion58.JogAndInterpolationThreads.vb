' Two polling loops drive a two-axis motion card, and each runs forever with a sleep between
' passes: one turns a jog direction code into repeated step or continuous moves, the other issues
' a single linear or arc move when a run request flag is raised. Both skip all work while
' bolInRWData is True. They take their commands from shared fields (Jog, JogType, RunButton,
' OpMode) and publish JogStart and InterStart to show when a pass is acting. The per-card and
' per-axis parameter arrays they read must be filled before a run is requested. Only motion_done
' equal to 0 on both axes lets a new move start.
Partial Class TwoDMotion58
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Never returns. Each outer pass is one jog session: read the parameters, keep acting on Jog
    ''' every 200 ms until it drops to 0, then clear JogStart. JogType 1 steps by StepSize each time
    ''' both axes are idle. JogType 2 makes diagonals repeat large steps and straight directions run
    ''' as continuous velocity moves.
    ''' </summary>
    Public Sub JogThread32()
        Dim LastCommand As Boolean
        Dim SFrequency As Double
        Dim Frequency As Double
        Dim Acc As Double
        ' With Jog at 0 the inner loop is skipped, so JogStart only goes True for the short time
        ' between here and the clear below. After that the pass waits 100 ms.
        Do
            Application.DoEvents()
            ' While bolInRWData is True the pass does nothing but sleep, so no jog can start
            ' during that time.
            If bolInRWData Then
            Else
                JogStart = True
                ' LastCommand is reset only here, once per session. A continuous velocity move is
                ' therefore sent at most once per session, even if Jog changes to another straight
                ' direction before it returns to 0.
                LastCommand = False
                ' The four boxes are read once per outer pass, before the inner loop. Edits made
                ' while Jog is nonzero take effect only in the next session. CDbl raises an
                ' exception on an empty or non-numeric box, and the pass then starts no jog.
                Try
                    SFrequency = CDbl(T_JogSVel.Text)
                    Frequency = CDbl(T_JogMVel.Text)
                    Acc = CDbl(T_JogTacc.Text)
                    StepSize = CDbl(T_Step.Text)
                Catch ex As InvalidCastException
                    ' JogStart is cleared and the pass goes back to the top of the outer loop. An
                    ' invalid box is read again every 100 ms until it parses.
                    JogStart = False
                    System.Threading.Thread.Sleep(100)
                    Continue Do
                End Try
                ' Jog is read again on every iteration, so whoever sets it to 0 ends the session.
                ' Codes outside 1 to 8 match no Case and only cause the 200 ms wait.
                Do While Not (Jog = 0)
                    Select Case Jog
                        Case 1
                            ' Diagonal 1 moves both axes by +StepSize. VB's And evaluates every
                            ' operand, so motion_done is queried on both axes even when JogType is
                            ' not 1, and the ElseIf queries them again.
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, StepSize, StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                               (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                ' In JogType 2 a diagonal stays a step move, scaled by 1000 and
                                ' sent again whenever both axes are idle. For example, StepSize
                                ' 0.5 gives 500 on each axis per move.
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, StepSize * 1000, SFrequency, Frequency, Acc, Acc)
                            End If
                        Case 2
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                ' Diagonal 2 uses the signs (-X, +Y), with axis 1 as X and axis 2
                                ' as Y as in the single-axis cases below.
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, -StepSize, StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                              (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, StepSize * 1000, SFrequency, Frequency, Acc, Acc)
                            End If
                        Case 3
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                ' Diagonal 3 moves both axes negative.
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, -StepSize, -StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                              (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, -StepSize * 1000, SFrequency, Frequency, Acc, Acc)
                            End If
                        Case 4                  'Right_Down
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                ' Diagonal 4 is (+X, -Y), which matches the Right_Down tag.
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, StepSize, -StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                              (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, -StepSize * 1000, SFrequency, Frequency, Acc, Acc)
                            End If
                        Case 5                  'Right
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                ' Straight directions move only one axis, but the idle check still
                                ' needs both axes done, so a jog on X waits for any Y motion to
                                ' finish.
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNo1, StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 Then
                                ' A velocity move is sent only on the first iteration in JogType
                                ' 2. It is not repeated every 200 ms, and it is not gated on
                                ' motion_done.
                                If LastCommand = False Then
                                    PCI_8158.B_8158_sv_move(intChoiceAxisNo1, SFrequency, Frequency, Acc, Acc)
                                End If
                                LastCommand = True
                            End If
                        Case 6                  'Up
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNo2, StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 Then
                                If LastCommand = False Then
                                    PCI_8158.B_8158_sv_move(intChoiceAxisNo2, SFrequency, Frequency, Acc, Acc)
                                End If
                                LastCommand = True
                            End If
                        Case 7                  'Left
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNo1, -StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 Then
                                If LastCommand = False Then
                                    ' Left and Down reverse direction by negating both the start
                                    ' and maximum velocities. Right and Up pass them positive.
                                    PCI_8158.B_8158_sv_move(intChoiceAxisNo1, -SFrequency, -Frequency, Acc, Acc)
                                End If
                                LastCommand = True
                            End If
                        Case 8                  'Down
                            If JogType = 1 And (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0) And _
                                (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0) Then
                                PCI_8158.B_8158_start_tr_move(intChoiceAxisNo2, -StepSize, SFrequency, Frequency, Acc, Acc)
                            ElseIf JogType = 2 Then
                                If LastCommand = False Then
                                    PCI_8158.B_8158_sv_move(intChoiceAxisNo2, -SFrequency, -Frequency, Acc, Acc)
                                End If
                                LastCommand = True
                            End If
                    End Select
                    ' The 200 ms wait sets how often Jog is checked. It therefore sets the slowest
                    ' rate at which a held step jog can send its next step.
                    System.Threading.Thread.Sleep(200)
                Loop
                ' JogStart stays True for the whole session, so any code that watches it sees a
                ' jog in progress until Jog returns to 0.
                JogStart = False
            End If
            ' The 100 ms idle wait applies after every pass, including skipped and empty ones.
            System.Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Never returns. On each pass where RunButton is set, it checks that both axes are idle and no
    ''' repeat move is active. It then sends one two-axis move, linear when OpMode is 0 or arc when
    ''' OpMode is 1, and records the sign of each end position in move_direction.
    ''' </summary>
    Public Sub InterThread32()
        Do

            Application.DoEvents()
            ' The busy flag is checked before RunButton, so a run request made while bolInRWData
            ' is True stays pending until the flag clears.
            If bolInRWData Then
            Else
                ' RunButton goes back to False when a move is issued, when motion_done reports a
                ' nonzero state for either axis, or when in_move is set.
                If RunButton Then
                    ' InterStart is True only for the pass that handles the request. The four
                    ' controls are disabled here, and nothing in this method enables them again.
                    InterStart = True
                    Frm_Mode.Enabled = False
                    Next_Card.Enabled = False
                    Save_Config.Enabled = False
                    Close_Renamed.Enabled = False

                    ' An OpMode other than 0 or 1 sends no move and leaves RunButton True. The
                    ' request then stays pending, and InterStart is toggled on every pass.
                    If OpMode = 0 Then
                        'Check x-axis is moving or not
                        io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo1)      'Check this axis is moving or not
                        If io_sts <> 0 Then                                      'Return “0” mean motion stop.
                            RunButton = False                                    'Return “1” mean motion is moving.
                        Else
                            'Check y-axis is moving or not
                            io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo2)      'Check this axis is moving or not
                            If io_sts <> 0 Then                                         'Return “0” mean motion stop.
                                RunButton = False                                       'Return “1” mean motion is moving.
                            Else
                                ' Both axes are idle but a repeat move is active, so the request
                                ' is dropped after the message instead of waiting.
                                If in_move Then
                                    MsgBox("In repreat mode moving")
                                    RunButton = False
                                Else
                                    ' Card 1 and axis 1 select the parameter sets used below. The
                                    ' end position for Y is still read with intChoiceCardNo2.
                                    intChoiceCardNo = intChoiceCardNo1
                                    intChoiceAxisNo = intChoiceAxisNo1
                                    ' The request is cleared before the move is sent, so the next
                                    ' pass cannot send it a second time whatever the call returns.
                                    RunButton = False

                                    ' The profile setting of axis 1 alone decides the profile for
                                    ' the two-axis move: 0 gives trapezoidal, any other value
                                    ' S-curve.
                                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then       'Trapezoidal Profile
                                        ' Index 0 picks the ta form, any other index the tr form.
                                        ' Both receive the same end positions, speeds and times.
                                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                                            PCI_8158.B_8158_start_ta_move_xy(intChoiceCardNo, _
                                            Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), _
                                            Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), _
                                            Two_axis_circular_move_time_dec(intChoiceCardNo))
                                        Else
                                            PCI_8158.B_8158_start_tr_move_xy(intChoiceCardNo, _
                                                Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), _
                                                Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), _
                                                Two_axis_circular_move_time_dec(intChoiceCardNo))
                                        End If
                                        ' The direction is taken from the sign of the end value
                                        ' alone: above 0 gives 1, and 0 or below gives -1. For
                                        ' example, an end of 5000 gives 1, and 0 or -2000 gives
                                        ' -1.
                                        If (Two_axis_circular_move_end_pos1(intChoiceCardNo1)) > 0 Then
                                            move_direction(intChoiceAxisNo1) = 1
                                        Else
                                            move_direction(intChoiceAxisNo1) = -1
                                        End If
                                        If (Two_axis_circular_move_end_pos2(intChoiceCardNo2)) > 0 Then
                                            move_direction(intChoiceAxisNo2) = 1
                                        Else
                                            move_direction(intChoiceAxisNo2) = -1
                                        End If
                                    Else                                                        'S-curve Profile
                                        ' The S-curve forms add the two s_vsacc and s_vsdec values
                                        ' after the accel and decel times. Otherwise the
                                        ' parameters match the trapezoidal calls above.
                                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                                            PCI_8158.B_8158_start_sa_move_xy(intChoiceCardNo, _
                                            Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), _
                                            Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), _
                                            Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                        Else
                                            PCI_8158.B_8158_start_sr_move_xy(intChoiceCardNo, _
                                               Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), Two_axis_circular_move_speed_min(intChoiceCardNo), _
                                               Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), _
                                               Two_axis_circular_move_time_dec(intChoiceCardNo), Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                        End If
                                        If (Two_axis_circular_move_end_pos1(intChoiceCardNo1)) > 0 Then
                                            move_direction(intChoiceAxisNo1) = 1
                                        Else
                                            move_direction(intChoiceAxisNo1) = -1
                                        End If
                                        If (Two_axis_circular_move_end_pos2(intChoiceCardNo2)) > 0 Then
                                            move_direction(intChoiceAxisNo2) = 1
                                        Else
                                            move_direction(intChoiceAxisNo2) = -1
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    ElseIf OpMode = 1 Then
                        'Run（Two axes move with arc） Once
                        'Check x-axis is moving or not
                        io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo1)      'Check this axis is moving or not
                        ' The arc branch uses the same guard sequence as the linear one: X busy,
                        ' then Y busy, then repeat mode, and each of them drops the request.
                        If io_sts <> 0 Then                                      'Return “0” mean motion stop.
                            RunButton = False                                    'Return “1” mean motion is moving.
                        Else
                            'Check y-axis is moving or not
                            io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo2)      'Check this axis is moving or not
                            If io_sts <> 0 Then                                         'Return “0” mean motion stop.
                                RunButton = False                                       'Return “1” mean motion is moving.
                            Else
                                If in_move Then
                                    MsgBox("In repreat mode moving")
                                    RunButton = False
                                Else
                                    'Doing two axes arc move by set parameters 
                                    intChoiceCardNo = intChoiceCardNo1
                                    intChoiceAxisNo = intChoiceAxisNo1

                                    RunButton = False
                                    ' The center is read from the text boxes when the move is
                                    ' sent, so edits take effect on the next run. The implicit
                                    ' conversion raises InvalidCastException on non-numeric text.
                                    ' Nothing in this method catches it, and RunButton is already
                                    ' False by then.
                                    Two_axis_circular_move_center_pos1(intChoiceCardNo) = Pos_Center_X.Text
                                    Two_axis_circular_move_center_pos2(intChoiceCardNo) = Pos_Center_Y.Text
                                    ' srtDIR is 0 when clockwise is checked and 1 otherwise, and
                                    ' is passed unchanged as the direction argument of the arc
                                    ' calls.
                                    If DIR_CW.Checked Then
                                        srtDIR = 0
                                    Else
                                        srtDIR = 1
                                    End If
                                    ' As in the linear branch, axis 1's profile setting chooses
                                    ' between the trapezoidal and S-curve arc forms.
                                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then       'Trapezoidal Profile （Two axes move with arc）
                                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                                            ' Index 0 picks ta_arc and any other index tr_arc.
                                            ' Both get the center, the end position, srtDIR, and
                                            ' the speeds and times in the same order.
                                            PCI_8158.B_8158_start_ta_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), _
                                            Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                            srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                            Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                        Else
                                            PCI_8158.B_8158_start_tr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), _
                                                Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                        End If


                                        ' move_direction for an arc uses only the end position's
                                        ' sign, not the center or srtDIR. An arc that ends at a
                                        ' positive X is therefore recorded as 1 even if it starts
                                        ' out moving toward negative X.
                                        If (Two_axis_circular_move_end_pos1(intChoiceCardNo1)) > 0 Then
                                            move_direction(intChoiceAxisNo1) = 1
                                        Else
                                            move_direction(intChoiceAxisNo1) = -1
                                        End If
                                        If (Two_axis_circular_move_end_pos2(intChoiceCardNo2)) > 0 Then
                                            move_direction(intChoiceAxisNo2) = 1
                                        Else
                                            move_direction(intChoiceAxisNo2) = -1
                                        End If
                                    Else                                                        'S-curve Profile(Two axes move with arc）
                                        If cbo_Operation_Mode.SelectedIndex = 0 Then
                                            ' The S-curve arc calls add s_vsacc and s_vsdec at the
                                            ' end of the same argument list.
                                            PCI_8158.B_8158_start_sa_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), _
                                            Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                            srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                            Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                            Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                        Else

                                            PCI_8158.B_8158_start_sr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), _
                                                Two_axis_circular_move_center_pos2(intChoiceCardNo), Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), _
                                                srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo), _
                                                Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo), _
                                                Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                        End If

                                        If (Two_axis_circular_move_end_pos1(intChoiceCardNo1)) > 0 Then
                                            move_direction(intChoiceAxisNo1) = 1
                                        Else
                                            move_direction(intChoiceAxisNo1) = -1
                                        End If
                                        If (Two_axis_circular_move_end_pos2(intChoiceCardNo2)) > 0 Then
                                            move_direction(intChoiceAxisNo2) = 1
                                        Else
                                            move_direction(intChoiceAxisNo2) = -1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If


                    ' InterStart drops at the end of the handling pass, whether a move was sent or
                    ' the request was dropped. It does not wait for the motion to finish.
                    InterStart = False
                End If
            End If
            ' Requests are polled every 100 ms, so a raised RunButton may wait up to about that
            ' long before it is handled.
            System.Threading.Thread.Sleep(100)


        Loop
    End Sub

End Class
