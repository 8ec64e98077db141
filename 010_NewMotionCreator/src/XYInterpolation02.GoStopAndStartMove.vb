Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class XYInterpolation02
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Puts another axis into slot 1 of the XY pair. It starts from slot 1's current card and axis,
    ''' takes the next choice, and steps once more if that lands on slot 2's card and axis. The
    ''' result is written back to slot 1 and shown with DisplayData.
    ''' </summary>
    Private Sub btnAxis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' While para_flag is 1, every TextChanged handler below exits before storing anything, so
        ' text changed during the switch is not written into the parameter arrays.
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        ' NextCoiceAxisNo works on the shared intChoiceCardNo and intChoiceAxisNo, so these are
        ' loaded from slot 1 first and read back from them afterwards.
        NextCoiceAxisNo(CARDS_PCI_8102_Status)

        ' A second step is taken only when the new pick equals slot 2's card and axis. There is no
        ' loop, so only one extra step is made.
        If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
            NextCoiceAxisNo(CARDS_PCI_8102_Status)
        End If
        ' The pick is copied back only after both steps, so slot 1 never holds the value that
        ' matched slot 2.
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        Call DisplayData()
        ' Cleared last, so the TextChanged handlers store user edits again only after DisplayData
        ' has run.
        para_flag = 0
    End Sub
    ''' <summary>
    ''' Mirror of btnAxis_1_Click for slot 2. It steps past slot 1's card and axis, writes the
    ''' result to slot 2 and refreshes the display under para_flag.
    ''' </summary>
    Private Sub btnAxis_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextCoiceAxisNo(CARDS_PCI_8102_Status)
        ' Here the check is against slot 1, the reverse of btnAxis_1_Click.
        If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
            NextCoiceAxisNo(CARDS_PCI_8102_Status)
        End If
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        Call DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Clears bolXYInterpolation02a and the default instance's IsInitializing flag before closing
    ''' the form.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        bolXYInterpolation02a = False
        ' With IsInitializing False, every handler in this file gated on
        ' XYInterpolation02.DefInstance.IsInitializing exits at its first line until something
        ' sets the flag again.
        XYInterpolation02.DefInstance.IsInitializing = False
        Me.Close()

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Frame5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub XY_Enlargement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Locks the mode selectors, parameter groups, card switch, save and close controls, then
    ''' starts a move with plus = 1. If stratmove exits at one of its checks, these controls stay
    ''' disabled until cmd_STOP_Click enables them again.
    ''' </summary>
    Private Sub cmd_GO_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_UP.Click

        Dim i As Integer
        cbo_Operation_Mode.Enabled = False
        cbo_Operation_Mode_1.Enabled = False
        cmd_GO_UP.Enabled = False
        cmd_GO_DOWN.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        Frame1.Enabled = False
        Frame2.Enabled = False
        Frame3.Enabled = False
        Next_Card.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        ' i is never assigned, so Index is 0. plus = 1 selects the branches that use the stored
        ' distances as entered.
        Call stratmove(i, 1)

    End Sub
    ''' <summary>
    ''' Same lock-out as cmd_GO_UP_Click, but it calls stratmove with plus = 0. In moveMode 1 that
    ''' negates the distances, and for arcs the center as well.
    ''' </summary>
    Private Sub cmd_GO_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_DOWN.Click
        Dim i As Integer
        cbo_Operation_Mode.Enabled = False
        cbo_Operation_Mode_1.Enabled = False
        cmd_GO_UP.Enabled = False
        cmd_GO_DOWN.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        Frame1.Enabled = False
        Frame2.Enabled = False
        Frame3.Enabled = False
        Next_Card.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        ' plus = 0 makes stratmove negate the distances and flip move_direction, but only where
        ' moveMode is 1.
        Call stratmove(i, 0)

    End Sub
    ''' <summary>
    ''' Stops axis 1 only, using axis 1's deceleration time, and then enables every control that the
    ''' GO handlers disabled.
    ''' </summary>
    Private Sub cmd_STOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_STOP.Click

        ' Axis 2 gets no stop call here; only intChoiceAxisNo1 and its Single_axis_move_time_dec
        ' entry are passed.
        Call B_8102_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))

        ' This list matches the one disabled in cmd_GO_UP_Click and cmd_GO_DOWN_Click, so adding a
        ' control to one list needs the same change in the other two.
        cbo_Operation_Mode.Enabled = True
        cbo_Operation_Mode_1.Enabled = True
        cmd_GO_UP.Enabled = True
        cmd_GO_DOWN.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        Frame1.Enabled = True
        Frame2.Enabled = True
        Frame3.Enabled = True
        Next_Card.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub
    ''' <summary>
    ''' Starts a two-axis move and records a +1 or -1 for each axis in move_direction.
    ''' cbo_Operation_Mode chooses between the _move_xy calls (index 0) and the _arc_xy calls with a
    ''' center and direction (index 1); any other index does nothing. cbo_Operation_Mode_1 gives
    ''' moveMode, and axis 1's profile entry picks the 7-argument t-call (0) or the s-call that also
    ''' passes s_vsacc and s_vsdec.
    ''' </summary>
    Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
        Dim pos As Double
        Dim moveMode As Integer
        Dim target_pos As Double
        ' Both axes must report B_8102_motion_done = 0 and in_move must be 0; otherwise a message
        ' is shown and no call is issued.
        If cbo_Operation_Mode.SelectedIndex = 0 Then

            ' Any nonzero return, whatever its value, blocks the move. Axis 1 is checked first, so
            ' if both axes are busy only axis 1 is named.
            If B_8102_motion_done(intChoiceAxisNo1) <> 0 Then
                MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
                Exit Sub
            End If
            If B_8102_motion_done(intChoiceAxisNo2) <> 0 Then
                MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
                Exit Sub
            End If

            ' in_move is shared state kept outside this file, and a nonzero value refuses the
            ' start.
            If in_move <> 0 Then
                MsgBox("In repreat mode moving")
                Exit Sub
            End If

            ' intChoiceAxisNo is set to axis 1 here. Every speed, time, profile and s-parameter
            ' below is indexed by it, so axis 1's settings drive the whole move and only the
            ' distances are read per axis.
            intChoiceCardNo = intChoiceCardNo1
            intChoiceAxisNo = intChoiceAxisNo1
            ' moveMode 0 uses the ta/sa calls and moveMode 1 the tr/sr calls. Any other selection
            ' issues nothing even though the checks passed.
            moveMode = cbo_Operation_Mode_1.SelectedIndex
            ' In moveMode 0 the plus = 1 and plus = 0 branches pass identical arguments; plus
            ' changes the call only where moveMode is 1.
            If plus = 1 Then
                If moveMode = 0 Then

                    ' Profile 0 uses the t-call; every other profile value goes to the s-call.
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        Call B_8102_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' After the start call, each axis's direction comes from the controller's
                        ' target compared with its current position. For example, target 1000 and
                        ' position 200 gives +1. Equal values give -1 because the test is a strict
                        ' greater-than.
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        ' Same as the branch above, plus the S-curve parameters
                        ' Single_axis_move_s_vsacc and Single_axis_move_s_vsdec for axis 1.
                        Call B_8102_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                ElseIf moveMode = 1 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' In moveMode 1 the direction is not read back from the controller. It is
                        ' taken from the sign of each stored distance.
                        Call B_8102_start_tr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' A distance of 500 gives +1. Both -500 and 0 give -1, because zero falls
                        ' into the Else.
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        Call B_8102_start_sr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                End If
            Else
                ' plus = 0, moveMode 0: these calls and direction reads are the same as in the
                ' plus = 1 branch.
                If moveMode = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        Call B_8102_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        Call B_8102_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                ElseIf moveMode = 1 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                        ' Both distances are negated before they are passed, so a stored 500 is
                        ' sent as -500.
                        Call B_8102_start_tr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' The directions are flipped to match the negated distances: a stored 500
                        ' gives -1, and a stored -500 or 0 gives +1.
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = -1
                        Else
                            move_direction(intChoiceAxisNo1) = 1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = -1
                        Else
                            move_direction(intChoiceAxisNo2) = 1
                        End If
                    Else
                        ' S-curve form of the negated move, with the same sign rules as the t-call
                        ' above.
                        Call B_8102_start_sr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = -1
                        Else
                            move_direction(intChoiceAxisNo1) = 1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = -1
                        Else
                            move_direction(intChoiceAxisNo2) = 1
                        End If
                    End If
                End If


            End If

        ElseIf cbo_Operation_Mode.SelectedIndex = 1 Then
            ' The arc path repeats the linear path's readiness and in_move checks before it reads
            ' the center fields.
            If B_8102_motion_done(intChoiceAxisNo1) <> 0 Then
                MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
                Exit Sub
            End If
            If B_8102_motion_done(intChoiceAxisNo2) <> 0 Then
                MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
                Exit Sub
            End If

            If in_move <> 0 Then
                MsgBox("In repreat mode moving")
                Exit Sub
            End If

            ' As in the linear path, axis 1's entries supply all speed, time and profile
            ' arguments.
            intChoiceCardNo = intChoiceCardNo1
            intChoiceAxisNo = intChoiceAxisNo1

            moveMode = cbo_Operation_Mode_1.SelectedIndex
            ' Both center fields must pass IsNumeric; otherwise nothing is stored and nothing
            ' moves. And evaluates both sides, which is harmless here.
            If Not (IsNumeric(Pos_Center_X.Text) And IsNumeric(Pos_Center_Y.Text)) Then
                MsgBox("Float Number required ")
                Exit Sub
            End If
            ' dblCenterX and dblCenterY are shared fields and keep these values after the call
            ' returns.
            dblCenterX = CDbl(Pos_Center_X.Text)
            dblCenterY = CDbl(Pos_Center_Y.Text)

            ' DIR_CW checked gives srtDIR 0, any other state gives 1. srtDIR is passed unchanged
            ' in every arc branch, including the negated ones.
            If (DIR_CW.Checked) Then
                srtDIR = 0
            Else
                srtDIR = 1
            End If

            ' For arcs, plus again changes arguments only in moveMode 1.
            If plus = 1 Then
                If moveMode = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' The center comes first, then both axes' stored distances and srtDIR. The
                        ' direction is read back from the controller as in the linear ta branch.
                        Call B_8102_start_ta_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        Call B_8102_start_sa_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                ElseIf moveMode = 1 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' Direction again comes from the sign of each stored distance, not from
                        ' the controller.
                        Call B_8102_start_tr_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' Only the end offsets set the sign. The center values play no part in
                        ' move_direction.
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        Call B_8102_start_sr_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                End If
            Else
                ' plus = 0, moveMode 0: the same arguments and direction reads as the plus = 1 arc
                ' branch.
                If moveMode = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        Call B_8102_start_ta_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    Else
                        Call B_8102_start_sa_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8102_get_target_pos(intChoiceAxisNo1, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo1, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo1) = 1
                        Else
                            move_direction(intChoiceAxisNo1) = -1
                        End If
                        Call B_8102_get_target_pos(intChoiceAxisNo2, target_pos)
                        Call B_8102_get_position(intChoiceAxisNo2, pos)
                        If target_pos > pos Then
                            move_direction(intChoiceAxisNo2) = 1
                        Else
                            move_direction(intChoiceAxisNo2) = -1
                        End If
                    End If
                ElseIf moveMode = 1 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' The center and both distances are negated together, which mirrors the
                        ' whole arc through the origin. srtDIR is not flipped.
                        Call B_8102_start_tr_arc_xy(intChoiceCardNo, -1 * dblCenterX, -1 * dblCenterY, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' Flipped signs: a stored distance of 300 gives -1, and 0 or a negative
                        ' value gives +1.
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = -1
                        Else
                            move_direction(intChoiceAxisNo1) = 1
                        End If
                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = -1
                        Else
                            move_direction(intChoiceAxisNo2) = 1
                        End If
                    Else
                        ' S-curve form of the mirrored arc, negated in the same way.
                        Call B_8102_start_sr_arc_xy(intChoiceCardNo, -1 * dblCenterX, -1 * dblCenterY, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        If Single_axis_move_position_rel(intChoiceAxisNo1) > 0 Then
                            move_direction(intChoiceAxisNo1) = -1
                        Else
                            move_direction(intChoiceAxisNo1) = 1
                        End If

                        If Single_axis_move_position_rel(intChoiceAxisNo2) > 0 Then
                            move_direction(intChoiceAxisNo2) = -1
                        Else
                            move_direction(intChoiceAxisNo2) = 1
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Stores the S_Acceleration text as axis 1's s_vsacc value. This is the entry stratmove passes
    ''' to the sa/sr calls because it indexes by intChoiceAxisNo1.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        ' Set before the para_flag test and before the conversion, so text that cannot be
        ' converted on assignment jumps to errhandle.
        On Error GoTo errhandle
        ' para_flag is 1 while btnAxis_1_Click or btnAxis_2_Click is refreshing the display, and
        ' the text is ignored then.
        If para_flag = 1 Then Exit Sub
        ' Under Option Strict Off the text is converted implicitly to the array's element type.
        ' Text that does not convert raises an error, and the old value stays in place.
        Single_axis_move_s_vsacc(intChoiceAxisNo1) = S_Acceleration.Text
        Exit Sub
' Only reached through On Error. The message is shown on every such keystroke and nothing is
' stored.
errhandle:
        MsgBox("Float Number required ")
    End Sub

    Private Sub S_Deceleration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errhandle
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsdec(intChoiceAxisNo1) = S_Deceleration.Text
        Exit Sub
errhandle:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Distance1 writes axis 1's distance and Distance2 writes axis 2's. These are the per-axis
    ''' values that stratmove passes and tests for sign.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errhandle
        If para_flag = 1 Then Exit Sub
        ' Entering 12.5 stores 12.5, which stratmove sends as is (plus = 1) or negated (plus = 0,
        ' moveMode 1).
        Single_axis_move_position_rel(intChoiceAxisNo1) = Distance1.Text
        Exit Sub
errhandle:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The same pattern for axis 2's distance, with the same para_flag and conversion rules.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errhandle
        If para_flag = 1 Then Exit Sub
        ' Indexed by intChoiceAxisNo2, the only parameter in this file stored per axis for slot 2.
        Single_axis_move_position_rel(intChoiceAxisNo2) = Distance2.Text
        Exit Sub
errhandle:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Selecting the T button sets axis 1's profile to 0, which sends stratmove to the ta/tr calls,
    ''' and disables both S-parameter fields.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        ' Only the button being checked acts. The CheckedChanged fired by the other button losing
        ' its check does nothing.
        If sender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0
            ' With 0 just stored, the test always takes the first branch and disables the S
            ' fields.
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the S button sets axis 1's profile to 1, which sends stratmove to the sa/sr calls,
    ''' and enables the S-parameter fields.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If Not XYInterpolation02.DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            ' With 1 stored, the test below always takes the Else and enables S_Acceleration and
            ' S_Deceleration.
            Single_axis_move_profile(intChoiceAxisNo1) = 1
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If
        End If
    End Sub

End Class
