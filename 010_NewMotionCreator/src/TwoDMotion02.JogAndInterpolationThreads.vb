' Two endless polling loops drive a two-axis motion card from state held on this form. The jog
' loop watches Jog, a direction code from 1 to 8. While Jog is nonzero, it issues a step or
' velocity move every 200 ms, using speeds read from the jog text boxes, and holds JogStart true.
' The interpolation loop watches RunButton and, on each request, tries to start one straight
' (OpMode 0) or arc (OpMode 1) move on the two chosen axes, holding InterStart true meanwhile.
' Both loops call Application.DoEvents, do nothing while bolInRWData is true, and never return.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class TwoDMotion02
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public gate checked by both loops once per pass; while it is True, neither loop reads inputs
    ''' or starts a move. It is not checked inside an active jog, so setting it mid-jog does not
    ''' stop that jog.
    ''' </summary>
    Public bolInRWData As Boolean
    ''' <summary>
    ''' Card and axis numbers of the two interpolated axes. Two-axis calls take intChoiceCardNo1 as
    ''' the card, and done checks and single-axis calls take the axis numbers. End positions are
    ''' indexed by intChoiceCardNo1 for the first axis and intChoiceCardNo2 for the second.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer
    Dim intChoiceAxisNo1 As Integer
    Dim intChoiceCardNo2 As Integer
    Dim intChoiceAxisNo2 As Integer
    ''' <summary>
    ''' Used as a Boolean: any nonzero value makes the interpolation loop show a message and drop
    ''' the run request.
    ''' </summary>
    Dim in_move As Integer
    ''' <summary>
    ''' Run request, cleared by InterThread32 after one start attempt, whether or not a move was
    ''' started.
    ''' </summary>
    Dim RunButton As Boolean
    ''' <summary>
    ''' Jog direction code; 0 means no jog, 1 to 4 are diagonal two-axis steps and 5 to 8 are
    ''' single-axis moves.
    ''' </summary>
    Dim Jog As Integer
    Dim StepSize As Double
    ''' <summary>
    ''' 0 selects a straight two-axis move and 1 an arc; any other value leaves RunButton set, so
    ''' the run block repeats on every pass without starting anything.
    ''' </summary>
    Dim OpMode As Integer
    ''' <summary>
    ''' Busy flags, each raised by one of the two loops while it acts on a request.
    ''' </summary>
    Dim InterStart As Boolean, JogStart As Boolean
    ''' <summary>
    ''' 1 gives step moves of StepSize. 2 gives steps of StepSize * 1000 on diagonals and one
    ''' continuous velocity move on single axes.
    ''' </summary>
    Dim JogType As Integer

    ''' <summary>
    ''' Polls every 100 ms for a jog. Parameters are read once per pass before the inner loop, so
    ''' edits made while Jog stays nonzero take effect only after it returns to 0.
    ''' </summary>
    Public Sub JogThread32()
        Dim jogvel As Double
        Dim jogvm As Double
        Dim jogacc As Double
        Dim bolSvMoveSent As Boolean
        While True

            Application.DoEvents()
            If Not bolInRWData Then
                JogStart = True
                ' Reset before each jog, so a velocity move (JogType 2, cases 5 to 8) is sent once
                ' per jog rather than every 200 ms.
                bolSvMoveSent = False
                ' An empty or non-numeric entry in any of these boxes keeps the previous values,
                ' which are zero before the first read.
                If IsNumeric(T_JogSVel.Text) AndAlso IsNumeric(T_JogMVel.Text) AndAlso IsNumeric(T_JogTacc.Text) AndAlso IsNumeric(T_Step.Text) Then
                    jogvel = CDbl(T_JogSVel.Text)
                    jogvm = CDbl(T_JogMVel.Text)
                    jogacc = CDbl(T_JogTacc.Text)
                    StepSize = CDbl(T_Step.Text)
                End If
                ' Repeats while the jog code stays nonzero, starting at most one move per pass. A
                ' held step jog therefore advances at most one step per 200 ms tick, and only when
                ' motion_done returns 0 for both axes.
                Do While Jog <> 0
                    Select Case Jog
                        ' Cases 1 to 4 move both axes on card intChoiceCardNo1 with signs (+,+),
                        ' (-,+), (-,-) and (+,-). Example: StepSize 0.5 with JogType 2 in case 2
                        ' sends -500 and +500.
                        Case 1
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, StepSize, StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, StepSize * 1000, jogvel, jogvm, jogacc, jogacc)
                            End If
                        Case 2
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, -StepSize, StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, StepSize * 1000, jogvel, jogvm, jogacc, jogacc)
                            End If
                        Case 3
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, -StepSize, -StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, -StepSize * 1000, -StepSize * 1000, jogvel, jogvm, jogacc, jogacc)
                            End If
                        Case 4
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, StepSize, -StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move_xy(intChoiceCardNo1, StepSize * 1000, -StepSize * 1000, jogvel, jogvm, jogacc, jogacc)
                            End If
                        ' Cases 5 to 8 move one axis: 5 and 7 move axis 1 in the positive and
                        ' negative direction, and 6 and 8 do the same for axis 2. For JogType 2,
                        ' the velocity move is sent without a motion_done check.
                        Case 5
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move(intChoiceAxisNo1, StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 Then
                                If bolSvMoveSent = False Then
                                    B_8102_sv_move(intChoiceAxisNo1, jogvel, jogvm, jogacc, jogacc)
                                End If
                                bolSvMoveSent = True
                            End If
                        Case 6
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move(intChoiceAxisNo2, StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 Then
                                If bolSvMoveSent = False Then
                                    B_8102_sv_move(intChoiceAxisNo2, jogvel, jogvm, jogacc, jogacc)
                                End If
                                bolSvMoveSent = True
                            End If
                        Case 7
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move(intChoiceAxisNo1, -StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 Then
                                If bolSvMoveSent = False Then
                                    ' The velocity move is reversed by negating both speeds,
                                    ' whereas the step moves negate the distance.
                                    B_8102_sv_move(intChoiceAxisNo1, -jogvel, -jogvm, jogacc, jogacc)
                                End If
                                bolSvMoveSent = True
                            End If
                        Case 8
                            If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
                                B_8102_start_tr_move(intChoiceAxisNo2, -StepSize, jogvel, jogvm, jogacc, jogacc)
                            ElseIf JogType = 2 Then
                                If bolSvMoveSent = False Then
                                    B_8102_sv_move(intChoiceAxisNo2, -jogvel, -jogvm, jogacc, jogacc)
                                End If
                                bolSvMoveSent = True
                            End If
                    End Select

                    ' Sets both the repeat interval for held jogs and how often Jog is re-read.
                    System.Threading.Thread.Sleep(200)
                Loop
                ' Cleared only after Jog returns to 0; this loop issues no call that ends a
                ' velocity move started in cases 5 to 8.
                JogStart = False
            End If
        System.Threading.Thread.Sleep(100)
        End While

    End Sub


    ''' <summary>
    ''' Polls every 100 ms for RunButton. On a request, it disables the mode, card, save and close
    ''' controls and checks both axes and in_move. It then starts the move selected by OpMode. This
    ''' method never enables those controls again.
    ''' </summary>
    Public Sub InterThread32()
        While True
            Application.DoEvents()
            If Not bolInRWData Then
                If RunButton Then
                    InterStart = True
                    Frm_Mode.Enabled = False
                    Next_Card.Enabled = False
                    Save_Config.Enabled = False
                    Close_Renamed.Enabled = False
                    If OpMode = 0 Then
                        ' A nonzero done status on either axis clears the run request without
                        ' starting a move. Starting a move also clears it, so each request starts
                        ' one move.
                        io_sts = B_8102_motion_done(intChoiceAxisNo1)
                        If io_sts <> 0 Then
                            RunButton = False
                        Else
                            io_sts = B_8102_motion_done(intChoiceAxisNo2)
                            If io_sts <> 0 Then
                                RunButton = False
                            ElseIf in_move Then
                                MsgBox("In repreat mode moving")
                                RunButton = False
                            Else
                                ' Copies the first axis into the shared intChoiceCardNo and
                                ' intChoiceAxisNo, which the profile lookup and the start calls
                                ' below read.
                                intChoiceCardNo = intChoiceCardNo1
                                intChoiceAxisNo = intChoiceAxisNo1
                                ' Profile 0 on the first axis picks the ta/tr calls, which take
                                ' only speeds and acc/dec times. Any other value picks sa/sr,
                                ' which also take s_vsacc and s_vsdec. Combo index 0 picks the
                                ' first call of each pair.
                                If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                                        B_8102_start_ta_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2),
                                    Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo),
                                    Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                    Else
                                        B_8102_start_tr_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2),
                                    Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo),
                                    Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                    End If
                                    ' Each axis direction is the sign of its end position, with
                                    ' zero counted as -1. Example: end positions 200 and 0 give
                                    ' move_direction 1 and -1.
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
                                        B_8102_start_sa_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2),
                                    Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo),
                                    Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo),
                                    Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                    Else
                                        B_8102_start_sr_move_xy(intChoiceCardNo, Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2),
                                    Two_axis_circular_move_speed_min(intChoiceCardNo), Two_axis_circular_move_speed_max(intChoiceCardNo),
                                    Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo),
                                    Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                    End If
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
                                RunButton = False
                            End If
                        End If
                    ElseIf OpMode = 1 Then
                        io_sts = B_8102_motion_done(intChoiceAxisNo1)
                        If io_sts <> 0 Then
                            RunButton = False
                        Else
                            io_sts = B_8102_motion_done(intChoiceAxisNo2)
                            If io_sts <> 0 Then
                                RunButton = False
                            ElseIf in_move Then
                                MsgBox("In repreat mode moving")
                                RunButton = False
                            Else
                                intChoiceCardNo = intChoiceCardNo1
                                intChoiceAxisNo = intChoiceAxisNo1
                                ' The center is read from the text boxes on every arc start and
                                ' stored, replacing any earlier value.
                                Two_axis_circular_move_center_pos1(intChoiceCardNo) = CDbl(Pos_Center_X.Text)
                                Two_axis_circular_move_center_pos2(intChoiceCardNo) = CDbl(Pos_Center_Y.Text)
                                ' srtDIR is 0 when DIR_CW is checked and 1 otherwise. It is passed
                                ' to every arc call, between the end positions and the speeds.
                                If DIR_CW.Checked Then
                                    srtDIR = 0
                                Else
                                    srtDIR = 1
                                End If
                                ' Same profile and combo selection as the straight move; the arc
                                ' calls also take the center and srtDIR.
                                If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                    If cbo_Operation_Mode.SelectedIndex = 0 Then
                                        B_8102_start_ta_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo),
                                       Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo),
                                       Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                    Else
                                        B_8102_start_tr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo),
                                       Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo),
                                       Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo))
                                    End If
                                    ' Direction comes from the signs of the end positions, as in
                                    ' the straight move, not from srtDIR.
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
                                        B_8102_start_sa_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo),
                                       Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo),
                                       Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo),
                                       Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                    Else
                                        B_8102_start_sr_arc_xy(intChoiceCardNo, Two_axis_circular_move_center_pos1(intChoiceCardNo), Two_axis_circular_move_center_pos2(intChoiceCardNo),
                                       Two_axis_circular_move_end_pos1(intChoiceCardNo1), Two_axis_circular_move_end_pos2(intChoiceCardNo2), srtDIR, Two_axis_circular_move_speed_min(intChoiceCardNo),
                                       Two_axis_circular_move_speed_max(intChoiceCardNo), Two_axis_circular_move_time_acc(intChoiceCardNo), Two_axis_circular_move_time_dec(intChoiceCardNo),
                                       Two_axis_circular_move_s_vsacc(intChoiceCardNo), Two_axis_circular_move_s_vsdec(intChoiceCardNo))
                                    End If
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
                                RunButton = False
                            End If
                        End If
                    End If
                    ' Lowered at the end of every run-request pass, including passes that cleared
                    ' RunButton without moving.
                    InterStart = False
                End If
            End If
            Threading.Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>
    ''' Step size for the jog loop; read only when it and the three jog speed boxes all hold numeric
    ''' text.
    ''' </summary>
    Public WithEvents T_Step As System.Windows.Forms.TextBox
End Class
