' Part of the Operate02 form that turns its on-screen buttons into single-axis motion commands for
' the axis in intChoiceAxisNo. DBoolean1 picks the operation mode and, while a mode button is on,
' switches DBoolean2 into a control; DBoolean2 then starts the move in the chosen direction. The
' form shares state with other code through fields such as DBoolean2go, in_move, move_direction,
' the Thread0_* fields and the per-axis Single_axis_move_* arrays, all indexed by intChoiceAxisNo.
' A mode must therefore be set on DBoolean1 before DBoolean2 can start a move. The remaining
' handlers write GPIO outputs for the chosen card or open help on a right-click.
Partial Friend Class Operate02
	Inherits System.Windows.Forms.Form
    ''Operate 的參數

    Public WithEvents Play_Key2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Play_Key1 and Play_Key2 are the captions of the two move buttons; DBoolean1_ButtonClick
    ''' rewrites them for each mode, with Play_Key1 holding the "+", forward or Position1 text.
    ''' </summary>
    Public WithEvents Play_Key1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts or ends a move from the two lower buttons of DBoolean2: button 1 moves up or forward,
    ''' and button 0 moves down or backward. Switching the button off unlocks the settings again.
    ''' Switching it on locks the settings, checks that the axis is ready, then starts the motion
    ''' for the mode that is on in DBoolean1.
    ''' </summary>
    Private Sub DBoolean2_ButtonClick(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        ' Filled only by absolute (Position) moves, read back after the move starts so the
        ' direction can be worked out.
        Dim current_pos, target_pos As Double
        ' The handler acts only while IsInitializing is True; otherwise the click is ignored.
        If DefInstance.IsInitializing Then
            ' DBoolean2go guards against the handler running again before the current click is
            ' handled. Each exit path below sets it back to False, so a new path added here must
            ' do the same or later clicks will be ignored.
            If DBoolean2go = False Then '不是多重開關的第二次訊號發生
                '第一次訊號發生 狀態被設定為不是多重開關的第二次訊號發生
                DBoolean2go = True
                '是否有按上面的卡型按鈕
                If e.buttonNo > 1 Then
                    '接受得到是上面的卡型按鈕
                    DBoolean2go = False
                    ' Buttons above number 1 are not move buttons, so the guard is released and
                    ' nothing else changes.
                    Return
                End If
                '表示第一次訊號發生 DBoolean2是否處於on的狀態
                If e.state = 0 Then
                    ' OFF 狀態
                    in_move = 0
                    ' Button off: in_move is cleared and every control that the on branch disables
                    ' is enabled again, in the same set.
                    Next_Card.Enabled = True
                    Next_Axis.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                    ' DBoolean1 goes back to control mode so the operation mode can be changed
                    ' once no move is running.
                    DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                    DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                    DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                    grp_Single_axis_move_repeat_mode_0.Enabled = True
                    grp_Single_axis_move_repeat_mode_1.Enabled = True
                    grp_Single_axis_move_profile_0.Enabled = True
                    grp_Single_axis_move_profile_1.Enabled = True
                    Move_Delay.Enabled = True
                    Distance.Enabled = True
                    Start_Velocity.Enabled = True
                    S_Acceleration.Enabled = True
                    S_Deceleration.Enabled = True
                    DBoolean2go = False
                    Exit Sub
                End If
                '改變元件的状态使其變為不能設定模式
                Next_Card.Enabled = False
                Next_Axis.Enabled = False
                Save_Config.Enabled = False
                Close_Renamed.Enabled = False
                '( 0  'dbIndicator 1  'dbControl)
                DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                grp_Single_axis_move_repeat_mode_0.Enabled = False
                grp_Single_axis_move_repeat_mode_1.Enabled = False
                grp_Single_axis_move_profile_0.Enabled = False
                grp_Single_axis_move_profile_1.Enabled = False
                Move_Delay.Enabled = False
                Distance.Enabled = False
                Start_Velocity.Enabled = False
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
                '抓 input io status
                io_sts = B_8102_motion_done(intChoiceAxisNo)
                '看下軸是否可動作
                If Not (io_sts = 0) And Not (io_sts = 17) And Not (io_sts = 18) Then
                    '軸不能動作
                    Velocity02.DefInstance.TopMost = False
                    ' Any status from B_8102_motion_done other than 0, 17 or 18 blocks the move,
                    ' and Check_io_sts supplies the text. Velocity02 loses TopMost while the box
                    ' shows so that it does not cover the box.
                    MsgBox("Axis " & intChoiceAxisNo & " is Not Ready or In moving:" & Check_io_sts(io_sts))
                    Velocity02.DefInstance.TopMost = True
                    ' Both move buttons are forced back to off because no move was started.
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                    DBoolean2go = False
                    Exit Sub
                End If
                ' A repeat move started earlier leaves in_move set, and this blocks a second start
                ' until the button is switched off.
                If in_move Then
                    Velocity02.DefInstance.TopMost = False
                    MsgBox("In repreat mode moving")
                    Velocity02.DefInstance.TopMost = True
                    DBoolean2go = False
                    Exit Sub
                End If
                ' Records which axis this move was started on.
                intChoiceAxisNoa = intChoiceAxisNo
                If e.buttonNo = 1 Then 'in cycle 1st process Up
                    ' DBoolean1 buttons are tested in order 4, 3, 2, 1, 0 (Position, Step,
                    ' Velocity, Jog, Home), and the first one that is on decides the move.
                    If DBoolean1.GetState(4) = 1 Then 'Position1 GoUp
                        ' Repeat mode 0 runs a single move here; any other value hands the move to
                        ' the repeat fields in the Else branch. Profile 0 uses the trapezoid calls
                        ' and any other value uses the S-curve calls.
                        If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then    '0 'if 0  ,then get position
                            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                '計算梯形速率曲線所需參數
                                B_8102_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                                ' The timeout is the profile time from the get call times 1200.
                                ' For example, Tacc 0.1, Tx 0.5 and Tdec 0.1 give 0.7 × 1200 =
                                ' 840. It is set before Start_Wait_Interrupt runs, and both happen
                                ' before the move is started.
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動梯形速率曲線絕對運動
                                B_8102_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                                ' Target and position are read after the move starts. If the
                                ' target is greater, the direction is +1. If they are equal or the
                                ' target is smaller, it is -1. For example, target 1000 and
                                ' position 0 give +1.
                                B_8102_get_target_pos(intChoiceAxisNo, target_pos)
                                B_8102_get_position(intChoiceAxisNo, current_pos)
                                If target_pos > current_pos Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                '計算S 型速率曲線所需參數
                                B_8102_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動S 型速率曲線絕對運動()
                                B_8102_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                                B_8102_get_target_pos(intChoiceAxisNo, target_pos)
                                B_8102_get_position(intChoiceAxisNo, current_pos)
                                If target_pos > current_pos Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else     '1 'if 1  ,then not get position 'repeat move
                            ' No motion call is made here. in_move is cleared, the repeat request
                            ' is posted (go flag, button number and index 0 for Position), and
                            ' in_move is set to 1 last.
                            in_move = 0
                            Thread0_go = 1
                            Thread0_plus = e.buttonNo
                            intSelectedIndexa = 0
                            in_move = 1
                        End If
                    ElseIf DBoolean1.GetState(3) = 1 Then 'StepMove GoUp
                        If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then    '0 'if 0  ,then get position
                            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                '計算教學運動相對所需參數
                                B_8102_get_tr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動教學運動相對運動(對軸)
                                B_8102_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                                ' Direction follows the sign of the relative distance. For
                                ' example, 200 gives +1, while 0 or -200 gives -1.
                                If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                '計算S 型速率曲線所需參數
                                B_8102_get_sr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '開始S 型速率曲線教導運動
                                B_8102_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                                If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else    '1 'if 1  ,then not get position 'repeat move
                            ' Same hand-off as the Position repeat branch, but intSelectedIndexa
                            ' is 1 for Step.
                            in_move = 0
                            Thread0_go = 1
                            Thread0_plus = e.buttonNo
                            intSelectedIndexa = 1
                            in_move = 1
                        End If
                    ElseIf DBoolean1.GetState(2) = 1 Then     'Velocity Move GoUP
                        ' Velocity moves have no target and run until stopped elsewhere. The up
                        ' branch passes the speeds unchanged and always records direction +1.
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            '開始梯形速率曲線速度運動
                            B_8102_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            '開始S 型速率曲線速度運動
                            B_8102_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                            move_direction(intChoiceAxisNo) = 1
                        End If
                    ElseIf DBoolean1.GetState(1) = 1 Then  ' JOG move GoUP
                        '開始patuser 的速度運動正方向
                        B_8102_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = 0
                    ElseIf DBoolean1.GetState(0) = 1 Then ' Home Move GoUp
                        ' Unchecked Check1 runs B_8102_home_move with the signed max speed.
                        ' Checked runs B_8102_home_search with the absolute max speed and the text
                        ' of HomeMove02's Text3.
                        If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then             '檢查模式是否不搜尋原點
                            '開始原點復歸運動
                            B_8102_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                        Else
                            '開始搜尋原點復歸運動
                            B_8102_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), HomeMove02.DefInstance.Text3.Text)
                        End If
                        ' Direction follows the sign of the stored max speed, so 0 or a negative
                        ' value gives -1.
                        If Single_axis_move_speed_max(intChoiceAxisNo) > 0 Then
                            '設定運動方向為正
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            '設定運動方向為負
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    Else
                        ' No DBoolean1 mode is on. The user is told, and both move buttons are
                        ' reset.
                        Velocity02.DefInstance.TopMost = False
                        MsgBox("Press 'Operation Mode' Button First")
                        Velocity02.DefInstance.TopMost = True
                        DBoolean2.SetState(0, 0)
                        DBoolean2.SetState(1, 0)
                    End If
                Else 'in cycle 1st process Dn
                    ' Same structure as the up branch, but the absolute target is
                    ' Single_axis_move_position_abs2 instead of abs1.
                    If DBoolean1.GetState(4) = 1 Then 'Position1 GoDN
                        If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then                             '0 'if 0, then get position
                            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                '計算梯形速率曲線所需參數
                                B_8102_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動梯形速率曲線絕對運動
                                B_8102_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                                B_8102_get_target_pos(intChoiceAxisNo, target_pos)
                                B_8102_get_position(intChoiceAxisNo, current_pos)
                                If target_pos > current_pos Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                '計算S 型速率曲線所需參數
                                B_8102_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動S 型速率曲線絕對運動
                                B_8102_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                                B_8102_get_target_pos(intChoiceAxisNo, target_pos)
                                B_8102_get_position(intChoiceAxisNo, current_pos)
                                If target_pos > current_pos Then
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else     '1 'if 1, then not get position 'repeat move
                            in_move = 0
                            Thread0_go = 1
                            Thread0_plus = e.buttonNo
                            intSelectedIndexa = 0
                            in_move = 1
                        End If
                    ElseIf DBoolean1.GetState(3) = 1 Then 'StepMove GoDn
                        If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then  '0 'if 0, then get position
                            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                                '計算教學運動相對所需參數
                                B_8102_get_tr_move_profile(intChoiceAxisNo, -(Single_axis_move_position_rel(intChoiceAxisNo)), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '啟動教學運動相對運動(對軸)
                                B_8102_start_tr_move(intChoiceAxisNo, -(Single_axis_move_position_rel(intChoiceAxisNo)), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                                ' Because the distance was negated, a positive stored value gives
                                ' -1, while 0 or a negative value gives +1.
                                If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            Else
                                '計算S 型速率曲線所需參數
                                B_8102_get_sr_move_profile(intChoiceAxisNo, -(Single_axis_move_position_rel(intChoiceAxisNo)), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                                intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200
                                Start_Wait_Interrupt()
                                '開始S 型速率曲線教導運動
                                B_8102_start_sr_move(intChoiceAxisNo, -(Single_axis_move_position_rel(intChoiceAxisNo)), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                                If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                    '設定運動方向為負
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    '設定運動方向為正
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            End If
                        Else     '1 'if 1, then not get position 'repeat move
                            in_move = 0
                            Thread0_go = 1
                            Thread0_plus = e.buttonNo
                            intSelectedIndexa = 1
                            in_move = 1
                        End If
                    ElseIf DBoolean1.GetState(2) = 1 Then 'Velocity Move GoDn
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            '開始梯形速率曲線速度運動
                            B_8102_tv_move(intChoiceAxisNo, -(Single_axis_move_speed_min(intChoiceAxisNo)), -(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo))
                            move_direction(intChoiceAxisNo) = -1
                        Else
                            '開始S 型速率曲線速度運動
                            B_8102_sv_move(intChoiceAxisNo, -(Single_axis_move_speed_min(intChoiceAxisNo)), -(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    ElseIf DBoolean1.GetState(1) = 1 Then ' JOG move GoDn
                        '開始patuser 的速度運動負方向
                        B_8102_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = 0
                    ElseIf DBoolean1.GetState(0) = 1 Then  ' Home Move GoDn
                        If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            '開始原點復歸運動
                            B_8102_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                        Else
                            '開始搜尋原點復歸運動
                            B_8102_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), -System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), HomeMove02.DefInstance.Text3.Text)
                        End If
                        ' Direction is +1 only when max speed is above 0 and Check1 is unchecked.
                        ' For example, max 500 with search checked gives -1, matching the -Abs
                        ' speed passed above.
                        If Single_axis_move_speed_max(intChoiceAxisNo) > 0 And Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            '設定運動方向為正
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            '設定運動方向為負
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    Else
                        Velocity02.DefInstance.TopMost = False
                        MsgBox("Press 'Operation Mode' Button First")
                        Velocity02.DefInstance.TopMost = True
                        DBoolean2.SetState(0, 0)
                        DBoolean2.SetState(1, 0)
                    End If
                End If
                ' Reached after any up or down branch, including the "Press 'Operation Mode'"
                ' case, and releases the re-entry guard.
                DBoolean2go = False
            End If
        Else
            '處於讀入檔案中
        End If
    End Sub
    ''' <summary>
    ''' Selects the operation mode from DBoolean1. A button going on enables DBoolean2 as a control,
    ''' and a button going off turns DBoolean2 into an indicator. The mode is then set only when
    ''' exactly one of buttons 0 to 4 is on.
    ''' </summary>
    Private Sub DBoolean1_ButtonClick(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        If DefInstance.IsInitializing Then
            ' While para_flag is 1, clicks change nothing, not even DBoolean2's state.
            If para_flag = 1 Then GoTo pp1001
            '表示設定旗號已變change顏色
            If e.state = 1 Then
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Else
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                ' Nothing is on now, so no mode is recorded and Single_axis_move_mode keeps its
                ' last value.
                GoTo pp1001
            End If
            '設定值
            If e.buttonNo < 5 Then
                Dim homeOn, jogOn As Boolean
                Dim velocityOn, stepOn, positionOn As Boolean
                ' GetState returns a Short, and any nonzero value becomes True.
                homeOn = (DBoolean1.GetState(0))
                jogOn = (DBoolean1.GetState(1))
                velocityOn = (DBoolean1.GetState(2))
                stepOn = (DBoolean1.GetState(3))
                positionOn = (DBoolean1.GetState(4))
                ' Each branch needs exactly one button on. With two or none on, no branch matches,
                ' and neither the mode nor the captions change. The stored mode is 4 minus the
                ' button index: Home 4, Jog 3, Velocity 2, Step 1, Position 0.
                If homeOn And (Not jogOn) And (Not velocityOn) And (Not stepOn) And (Not positionOn) Then
                    CMD_Speed_Profile.Enabled = False
                    Play_Key2.Text = "Home Move-"
                    Play_Key1.Text = "Home Move+"
                    Single_axis_move_mode(intChoiceAxisNo) = 4
                    ' ShowDialog blocks this handler until the HomeMove02 dialog closes. Home and
                    ' Jog leave CMD_Speed_Profile disabled.
                    HomeMove02.DefInstance.ShowDialog()
                ElseIf (Not homeOn) And (jogOn) And (Not velocityOn) And (Not stepOn) And (Not positionOn) Then
                    CMD_Speed_Profile.Enabled = False
                    Single_axis_move_mode(intChoiceAxisNo) = 3
                    ' Jog opens MPconfig02 modally and leaves the Play_Key captions as they were.
                    MPconfig02.DefInstance.ShowDialog()
                ElseIf (Not homeOn) And (Not jogOn) And (velocityOn) And (Not stepOn) And (Not positionOn) Then
                    CMD_Speed_Profile.Enabled = False
                    Single_axis_move_mode(intChoiceAxisNo) = 2
                    Play_Key2.Text = "Backward Move"
                    Play_Key1.Text = "Forward Move"
                ElseIf (Not homeOn) And (Not jogOn) And (Not velocityOn) And (stepOn) And (Not positionOn) Then
                    ' Only Step and Position enable CMD_Speed_Profile; Home, Jog and Velocity
                    ' disable it.
                    CMD_Speed_Profile.Enabled = True
                    Play_Key2.Text = "Backward Move"
                    Play_Key1.Text = "Forward Move"
                    Single_axis_move_mode(intChoiceAxisNo) = 1
                ElseIf (Not homeOn) And (Not jogOn) And (Not velocityOn) And (Not stepOn) And (positionOn) Then
                    CMD_Speed_Profile.Enabled = True
                    Play_Key2.Text = "Move to Position2"
                    Play_Key1.Text = "Move to Position1"
                    Single_axis_move_mode(intChoiceAxisNo) = 0
                End If
            End If
        End If
        ' Exit Sub keeps the normal path away from the pp1001 label, which both early exits jump
        ' to.
        Exit Sub
pp1001:
    End Sub
    Private Sub DO_B_Set_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B_Set.ButtonClick
        ' Writes the control's Value to the GPIO outputs of intChoiceCardNo. Unlike the move
        ' handlers, it has no IsInitializing check.
        B_8102_set_gpio_output_n(intChoiceCardNo, DO_B_Set.Value)
    End Sub
    ''' <summary>
    ''' A right-click opens help under the key "Set_FA_Speed", and other buttons do nothing here.
    ''' </summary>
    Private Sub Set_FA_Speed_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_FA_Speed.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_FA_Speed")
        End If
    End Sub

    ''' <summary>
    ''' A right-click opens help under the key "Button1_Click", the same way as Set_FA_Speed.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Button1_Click")
        End If
    End Sub
    ''' <summary>
    ''' Writes the control's Value through the second GPIO output call for intChoiceCardNo, with no
    ''' IsInitializing check.
    ''' </summary>
    Private Sub db_8102_GPIO_DO_ButtonClick(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles db_8102_GPIO_DO.ButtonClick
        B_8102_set_gpio_output2_n(intChoiceCardNo, db_8102_GPIO_DO.Value)
    End Sub

    Private Sub _Frame4_0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Frame4_0.Enter

    End Sub
End Class
