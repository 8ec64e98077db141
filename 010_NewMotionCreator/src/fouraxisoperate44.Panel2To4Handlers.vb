' Event handlers for panels 2 to 4 of a four-axis operation form, along with a few panel 1
' controls. They choose a card/axis pair for each panel, store the motion parameters typed into a
' panel, and start or stop motion on the chosen axis. The selection handlers advance the shared
' working pair intChoiceCardNo/intChoiceAxisNo and step past any pair another panel already holds.
' They then copy the result into the panel's own pair and redraw through DisplayData. Parameter
' handlers write into the Single_axis_move_* arrays, indexed by the panel's axis number, and skip
' the write while Para_flag is 1. Go buttons lock the panel and call stratmove with a zero-based
' panel index; stop buttons clear that index's flags, emergency-stop the axis and unlock the
' panel.
Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form
#Region "第二軸動作模式設定"
    ''' <summary>
    ''' Moves panel 2 to another card/axis pair. The shared working pair is loaded from panel 2,
    ''' advanced, kept clear of the pairs held by panels 1, 3 and 4, and then stored back as panel
    ''' 2's selection.
    ''' </summary>
    Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
        Dim ll As Integer

        ' The handler does nothing unless DefInstance.IsInitializing is True. The same test,
        ' written as Not IsInitializing, guards most handlers in this class.
        If DefInstance.IsInitializing = False Then Exit Sub

        ' Para_flag stays 1 until the redraw below has finished. While it is 1, the TextChanged
        ' handlers exit before storing, so text that DisplayData places in the boxes is not
        ' written back into the parameter arrays.
        Para_flag = 1 '顯示參數

        '未依照順序指定軸號時,將會以運轉卡號/軸號的順序切換顯示控制卡
        intChoiceCardNo = Me.intChoiceCardNo2
        ' NextChoiceCardNo works on the shared intChoiceCardNo/intChoiceAxisNo pair. It must start
        ' from this panel's current selection, and its result is read back from the same two
        ' variables after the loop.
        intChoiceAxisNo = Me.intChoiceAxisNo2

        '啟用控制卡/軸
        Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號

        ' There are three passes, one for each other panel. Because of the If/ElseIf chain, each
        ' pass advances at most once. For example, if the first advance lands on panel 1's pair,
        ' pass 0 advances again; if the new pair is free, passes 1 and 2 change nothing.
        For ll = 0 To 2
            '判斷控制卡/軸是否重複
            If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            End If
        Next ll

        ' The pair is written back only after the collision passes, so panel 2 keeps its old pair
        ' until a new one has been settled.
        Me.intChoiceCardNo2 = intChoiceCardNo
        Me.intChoiceAxisNo2 = intChoiceAxisNo

        ' The redraw runs while Para_flag is still 1, so it shows the stored parameters for the
        ' newly chosen axis without feeding them back in.
        Call DisplayData()

        Para_flag = 0 '顯示參數

    End Sub
    ''' <summary>
    ''' Same sequence as Next_Card_2_Click, for panel 3; the collision checks compare against panels
    ''' 1, 2 and 4.
    ''' </summary>
    Private Sub Next_Card_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_3.Click
        Dim ll As Integer

        If DefInstance.IsInitializing = False Then Exit Sub

        Para_flag = 1 '顯示參數

        '未依照順序指定軸號時,將會以運轉卡號/軸號的順序切換顯示控制卡
        intChoiceCardNo = Me.intChoiceCardNo3
        intChoiceAxisNo = Me.intChoiceAxisNo3

        '啟用控制卡/軸
        Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號

        ' Each pass compares the candidate with panels 1, 2 and 4 and advances at most once on a
        ' match.
        For ll = 0 To 2
            '判斷控制卡/軸是否重複
            If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            End If
        Next ll

        ' Panel 3's selection changes only here, after the three passes.
        Me.intChoiceCardNo3 = intChoiceCardNo
        Me.intChoiceAxisNo3 = intChoiceAxisNo

        Call DisplayData()

        Para_flag = 0 '顯示參數

    End Sub
    ''' <summary>
    ''' Same sequence as Next_Card_2_Click, for panel 4; the collision checks compare against panels
    ''' 1, 2 and 3.
    ''' </summary>
    Private Sub Next_Card_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_4.Click
        Dim ll As Integer

        If DefInstance.IsInitializing = False Then Exit Sub

        Para_flag = 1 '顯示參數

        '未依照順序指定軸號時,將會以運轉卡號/軸號的順序切換顯示控制卡
        intChoiceCardNo = Me.intChoiceCardNo4
        intChoiceAxisNo = Me.intChoiceAxisNo4

        '啟用控制卡/軸
        Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號

        ' Each pass compares the candidate with panels 1, 2 and 3 and advances at most once on a
        ' match.
        For ll = 0 To 2
            '判斷控制卡/軸是否重複
            If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then
                Call NextChoiceCardNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            End If
        Next ll
        ' Panel 4's selection changes only here, after the three passes.
        Me.intChoiceCardNo4 = intChoiceCardNo
        Me.intChoiceAxisNo4 = intChoiceAxisNo


        Call DisplayData()

        Para_flag = 0 '顯示參數

    End Sub

    ''' <summary>
    ''' Stores panel 2's start velocity on every edit of the box. The array is indexed by the axis
    ''' number alone; the card number plays no part.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Start_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' The handler is armed before conversion, so text CDbl cannot read, such as a lone minus
        ' sign mid-typing, shows the message box. The stored value then stays as it was.
        On Error GoTo ErrHandler

        ' This exit suppresses the write-back while DisplayData or a selection change is filling
        ' the boxes.
        If Para_flag = 1 Then Exit Sub

        '存入起始速度
        Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)

        Exit Sub
' The message box is the only reaction to bad input; the user can keep typing, and the next valid
' text is stored.
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same as Start_Velocity_2_TextChanged, writing to panel 3's axis.
    ''' </summary>
    Private Sub Start_Velocity_3_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Start_Velocity_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入起始速度
        Single_axis_move_speed_min(intChoiceAxisNo3) = CDbl(Start_Velocity_3.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same as Start_Velocity_2_TextChanged, writing to panel 4's axis.
    ''' </summary>
    Private Sub Start_Velocity_4_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Start_Velocity_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入起始速度
        Single_axis_move_speed_min(intChoiceAxisNo4) = CDbl(Start_Velocity_4.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Stores the maximum velocity for panel 2's axis with the same guards and error path as the
    ''' start velocity handlers. No check relates it to the start velocity.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Maximum_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入最大速度
        Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Maximum velocity for panel 3's axis.
    ''' </summary>
    Private Sub Maximum_Velocity_3_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Maximum_Velocity_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入最大速度
        Single_axis_move_speed_max(intChoiceAxisNo3) = CDbl(Maximum_Velocity_3.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Maximum velocity for panel 4's axis.
    ''' </summary>
    Private Sub Maximum_Velocity_4_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Maximum_Velocity_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入最大速度
        Single_axis_move_speed_max(intChoiceAxisNo4) = CDbl(Maximum_Velocity_4.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Stores the acceleration/deceleration time for panel 2's axis, using the same guards and
    ''' error path.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles T_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入加減速時間
        Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Acceleration time for panel 3's axis.
    ''' </summary>
    Private Sub T_Acceleration_3_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles T_Acceleration_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入加減速時間
        Single_axis_move_time_acc(intChoiceAxisNo3) = CDbl(T_Acceleration_3.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Acceleration time for panel 4's axis.
    ''' </summary>
    Private Sub T_Acceleration_4_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles T_Acceleration_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入加減速時間
        Single_axis_move_time_acc(intChoiceAxisNo4) = CDbl(T_Acceleration_4.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The delay is scaled by 1000 before storing; for example, text 0.5 stores 500 and text 2
    ''' stores 2000. Anything that displays this array must divide by 1000 to round-trip.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Move_Delay_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入延遲時間
        Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Delay for panel 3's axis, scaled by 1000 like panel 2's.
    ''' </summary>
    Private Sub Move_Delay_3_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Move_Delay_3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入延遲時間
        Single_axis_move_delay(intChoiceAxisNo3) = CDbl(Move_Delay_3.Text) * 1000

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Delay for panel 4's axis, scaled by 1000 like panel 2's.
    ''' </summary>
    Private Sub Move_Delay_4_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Move_Delay_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入延遲時間
        Single_axis_move_delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Stores the relative move distance typed into Distance3 for panel 3's axis, with the same
    ''' Para_flag and conversion-error handling.
    ''' </summary>
    Private Sub Distance3_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Distance3.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler

        If Para_flag = 1 Then Exit Sub

        '存入相對移動距離
        Single_axis_move_position_rel(intChoiceAxisNo3) = CDbl(Distance3.Text)

        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Radio handler that sets panel 2's axis to repeat mode 0. CheckedChanged fires on both the
    ''' button being cleared and the button being set, so only the set event writes. This prevents
    ''' two radios in a pair from overwriting each other.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' eventSender is typed Object, so Checked is resolved by late binding at run time.
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0 '設定為NO_REPEAT移動模式
        End If

    End Sub
    ''' <summary>
    ''' Repeat mode 0 for panel 3's axis.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo3) = 0 '設定為NO_REPEAT移動模式
        End If

    End Sub
    ''' <summary>
    ''' Repeat mode 0 for panel 4's axis.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo4) = 0 '設定為NO_REPEAT移動模式
        End If

    End Sub
    ''' <summary>
    ''' Sets repeat mode 1 for panel 2's axis when this radio becomes checked; its partner radio
    ''' writes 0.
    ''' </summary>
    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1 '設定為REPEAT_CONTINUOUS移動模式
        End If

    End Sub
    ''' <summary>
    ''' Repeat mode 1 for panel 3's axis.
    ''' </summary>
    Private Sub Repeat_Mode_ON_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo3) = 1 '設定為REPEAT_CONTINUOUS移動模式
        End If

    End Sub
    ''' <summary>
    ''' Repeat mode 1 for panel 4's axis.
    ''' </summary>
    Private Sub Repeat_Mode_ON_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo4) = 1 '設定為REPEAT_CONTINUOUS移動模式
        End If

    End Sub
    ''' <summary>
    ''' Sets velocity profile 0 for panel 2's axis when the T-curve radio becomes checked; the
    ''' S-curve radio writes 1.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo2) = 0 '設定為MOTION_PROFILE_T_CURVE_MOTION速度曲線
        End If

    End Sub
    ''' <summary>
    ''' Profile 0 for panel 3's axis.
    ''' </summary>
    Private Sub Vel_T_Curve_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo3) = 0 '設定為MOTION_PROFILE_T_CURVE_MOTION速度曲線
        End If

    End Sub
    ''' <summary>
    ''' Profile 0 for panel 4's axis.
    ''' </summary>
    Private Sub Vel_T_Curve_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo4) = 0 '設定為MOTION_PROFILE_T_CURVE_MOTION速度曲線
        End If

    End Sub
    ''' <summary>
    ''' Sets profile 1 for panel 2's axis when the S-curve radio becomes checked.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo2) = 1 '設定為MOTION_PROFILE_S_CURVE_MOTION速度曲線
        End If

    End Sub
    ''' <summary>
    ''' Profile 1 for panel 3's axis.
    ''' </summary>
    Private Sub Vel_S_Curve_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo3) = 1 '設定為MOTION_PROFILE_S_CURVE_MOTION速度曲線
        End If

    End Sub
    ''' <summary>
    ''' Profile 1 for panel 4's axis.
    ''' </summary>
    Private Sub Vel_S_Curve_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo4) = 1 '設定為MOTION_PROFILE_S_CURVE_MOTION速度曲線
        End If
    End Sub
#End Region
#Region "第二軸運轉控制按鈕模式設定"
    ''' <summary>
    ''' Starts motion on panel 3 with argument 0. Before that it disables panel 3's selectors,
    ''' parameter frame and go buttons, plus the form-wide mode combo, Save_Config and Close, so
    ''' none can change mid-move. cmd_STOP_3 is left enabled and is what restores them.
    ''' </summary>
    Private Sub cmd_GO_DOWN_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_3.Click

        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False

        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        ' The first argument is the zero-based panel index, so panel 3 passes 2; cmd_STOP_3 clears
        ' in_move(2) and Thread2_go with that same index.
        Call stratmove(2, 0) '啟動thread,開始連續移動t_para1中的parameter設定值

    End Sub
    ''' <summary>
    ''' Panel 4 version of cmd_GO_DOWN_3_Click; it passes index 3 and locks Frame12.
    ''' </summary>
    Private Sub cmd_GO_DOWN_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_4.Click

        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False

        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        Call stratmove(3, 0) '啟動thread,開始連續移動t_para1中的parameter設定值

    End Sub
    ''' <summary>
    ''' Stops panel 3's motion and unlocks everything its go buttons disabled.
    ''' </summary>
    Private Sub cmd_STOP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_3.Click

        ' Both flags are cleared before the hardware stop, so any code reading them already sees
        ' the stopped state when the axis halts.
        in_move(2) = 0 '改變為停止狀態
        Thread2_go = 0 '停止新的thread

        ' Only the axis number is passed; no card number is supplied.
        Call PCI_8144.B_8144_emg_stop(intChoiceAxisNo3) '緊急停止

        Next_Card_3.Enabled = True
        ' Next_Axis_3 comes back only when the operation mode combo is at index 0; in any other
        ' mode it stays disabled after a stop.
        If cbo_Operation_Mode.SelectedIndex = 0 Then
            Next_Axis_3.Enabled = True
        End If
        Frame10.Enabled = True
        cmd_GO_UP_3.Enabled = True
        cmd_GO_DOWN_3.Enabled = True

        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub
    ''' <summary>
    ''' Panel 4 version of cmd_STOP_3_Click, using index 3, Thread3_go and panel 4's axis.
    ''' </summary>
    Private Sub cmd_STOP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_4.Click

        in_move(3) = 0 '改變為停止狀態
        Thread3_go = 0 '停止新的thread

        Call PCI_8144.B_8144_emg_stop(intChoiceAxisNo4) '緊急停止

        Next_Card_4.Enabled = True
        ' As for panel 3, Next_Axis_4 is re-enabled only in operation mode index 0.
        If cbo_Operation_Mode.SelectedIndex = 0 Then
            Next_Axis_4.Enabled = True
        End If
        Frame12.Enabled = True
        cmd_GO_UP_4.Enabled = True
        cmd_GO_DOWN_4.Enabled = True

        cbo_Operation_Mode.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True

    End Sub
    ''' <summary>
    ''' Same locking as cmd_GO_DOWN_3_Click, but passes 1 as the second argument where the down
    ''' button passes 0.
    ''' </summary>
    Private Sub cmd_GO_UP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_3.Click

        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False

        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        ' Panel index 2 again, so cmd_STOP_3 stops this move too.
        Call stratmove(2, 1) '啟動thread,開始連續移動t_para1中的parameter設定值

    End Sub
    ''' <summary>
    ''' Panel 4 version of cmd_GO_UP_3_Click: index 3, second argument 1.
    ''' </summary>
    Private Sub cmd_GO_UP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_4.Click

        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False

        cbo_Operation_Mode.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        Call stratmove(3, 1) '啟動thread,開始連續移動t_para1中的parameter設定值

    End Sub

#End Region
#Region "滑鼠按鍵幫助文字顯示"
    ''' <summary>
    ''' A right-click shows help for the control by passing its name to frmhelp_txt; other buttons
    ''' are ignored. The help handlers below follow the same pattern, each with its own key string.
    ''' </summary>
    Private Sub Distance1_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Distance1")
        End If
    End Sub
    Private Sub Distance2_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Distance2")
        End If
    End Sub
    Private Sub Distance3_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Distance3")
        End If
    End Sub
    Private Sub Distance4_MouseDown1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Distance4")
        End If
    End Sub
    ''' <summary>
    ''' Help for panel 3's stop button; this MouseDown handler runs alongside the Click handler that
    ''' stops the axis.
    ''' </summary>
    Private Sub cmd_STOP_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_3")
        End If
    End Sub
    ''' <summary>
    ''' Help for cmd_STOP_1; only the help is handled here.
    ''' </summary>
    Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for cmd_STOP_2.
    ''' </summary>
    Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_2")
        End If
    End Sub
    ''' <summary>
    ''' Help for panel 4's stop button.
    ''' </summary>
    Private Sub cmd_STOP_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("cmd_STOP_4")
        End If
    End Sub
    ''' <summary>
    ''' This declaration has no Handles clause, so it runs only if attached to an event elsewhere.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Next_Card")
        End If
    End Sub
    '重置剩餘脈波數
    Private Sub Reset_RemainingPulse0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Reset_RemainingPulse0.Click
        ' The reset buttons are numbered from 0, so button 0 resets panel 1's axis and button 3
        ' resets panel 4's. None of the four has an IsInitializing guard.
        Call PCI_8144.B_8144_set_remaining_pulse(intChoiceAxisNo1, 0)
    End Sub
    Private Sub Reset_RemainingPulse1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Reset_RemainingPulse1.Click
        ' Resets panel 2's axis.
        Call PCI_8144.B_8144_set_remaining_pulse(intChoiceAxisNo2, 0)
    End Sub
    Private Sub Reset_RemainingPulse2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Reset_RemainingPulse2.Click
        ' Resets panel 3's axis.
        Call PCI_8144.B_8144_set_remaining_pulse(intChoiceAxisNo3, 0)
    End Sub
    Private Sub Reset_RemainingPulse3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Reset_RemainingPulse3.Click
        ' Resets panel 4's axis.
        Call PCI_8144.B_8144_set_remaining_pulse(intChoiceAxisNo4, 0)
    End Sub
    '重置剩餘脈波數
    Private Sub Reset_RemainingPulse0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Reset_RemainingPulse0.MouseDown
        ' Right-click help for the panel 1 reset button; the buttons for panels 2 to 4 follow.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Reset_RemainingPulse0")
        End If
    End Sub
    '重置剩餘脈波數
    Private Sub Reset_RemainingPulse1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Reset_RemainingPulse1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Reset_RemainingPulse1")
        End If
    End Sub
    '重置剩餘脈波數
    Private Sub Reset_RemainingPulse2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Reset_RemainingPulse2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Reset_RemainingPulse2")
        End If
    End Sub
    '重置剩餘脈波數
    Private Sub Reset_RemainingPulse3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Reset_RemainingPulse3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Reset_RemainingPulse3")
        End If
    End Sub
    '剩餘脈波數
    Private Sub RemainingPulse3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles RemainingPulse3.MouseDown
        ' Right-click help for the remaining-pulse displays, which are numbered from 0 like the
        ' reset buttons.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("RemainingPulse3")
        End If
    End Sub
    '剩餘脈波數
    Private Sub RemainingPulse0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles RemainingPulse0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("RemainingPulse0")
        End If
    End Sub
    '剩餘脈波數
    Private Sub RemainingPulse1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles RemainingPulse1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("RemainingPulse1")
        End If
    End Sub
    '剩餘脈波數
    Private Sub RemainingPulse2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles RemainingPulse2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("RemainingPulse2")
        End If
    End Sub
#End Region

    '將馬達設定成repeat off模式
    Private Sub Repeat_Mode_OFF_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
        ' Sets repeat mode 0 for panel 1's axis when this radio becomes checked; clearing events
        ' are ignored, as for the other panels.
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0 '設定為NO_REPEAT移動模式
        End If

    End Sub
    ''' <summary>
    ''' Sets repeat mode 1 for panel 1's axis when this radio becomes checked.
    ''' </summary>
    Private Sub Repeat_Mode_ON_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1 '設定為REPEAT_CONTINUOUS移動模式
        End If

    End Sub

    '下一軸及卡號按鈕
    Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
        ' Moves panel 1 to another pair through NextCoiceAxisNo rather than NextChoiceCardNo.
        ' Otherwise it follows the same load, advance, skip-collisions, store and redraw steps as
        ' the Next_Card handlers.
        Dim ll As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        ' As in the card handlers, this keeps the TextChanged handlers from storing what the
        ' redraw displays.
        Para_flag = 1 '顯示參數

        '未依照順序指定軸號時,將會以運轉卡號/軸號的順序切換顯示控制卡
        intChoiceCardNo = Me.intChoiceCardNo1
        intChoiceAxisNo = Me.intChoiceAxisNo1

        '啟用控制卡/軸
        Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號

        ' Three passes against panels 2, 3 and 4, with at most one advance per pass.
        For ll = 0 To 2
            '判斷控制卡/軸是否重複
            If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            End If
        Next ll
        ' Panel 1's pair changes only after the collision passes.
        Me.intChoiceCardNo1 = intChoiceCardNo
        Me.intChoiceAxisNo1 = intChoiceAxisNo

        ' Redraws with Para_flag still 1.
        Call DisplayData()

        Para_flag = 0 '顯示參數


    End Sub
    '下一軸及卡號按鈕
    Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
        ' Panel 2 version of Next_Axis_1_Click; it uses NextCoiceAxisNo and checks against panels
        ' 1, 3 and 4.
        Dim ll As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        Para_flag = 1 '顯示參數

        '未依照順序指定軸號時,將會以運轉卡號/軸號的順序切換顯示控制卡
        intChoiceCardNo = Me.intChoiceCardNo2
        intChoiceAxisNo = Me.intChoiceAxisNo2

        '啟用控制卡/軸
        Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號

        ' Up to three extra advances, one per pass, when the candidate matches another panel's
        ' pair.
        For ll = 0 To 2
            '判斷控制卡/軸是否重複
            If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then
                Call NextCoiceAxisNo(CARDS_PCI_8144_Status) '更新下一張選控制卡/軸號
            End If
        Next ll
        ' Panel 2's pair is stored back only after the passes, then redrawn with Para_flag still
        ' raised.
        Me.intChoiceCardNo2 = intChoiceCardNo
        Me.intChoiceAxisNo2 = intChoiceAxisNo

        Call DisplayData()

        Para_flag = 0 '顯示參數

    End Sub

End Class
