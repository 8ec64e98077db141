' Drives a four-slot jog panel for motion axes. Each slot holds a card and axis pick. Its GO
' buttons pass that pick to stratmove, which either starts one absolute or relative move or hands
' the request to the slot's thread through its go and plus flags; its STOP button halts the axis
' and unlocks the slot's controls. Load sets the default picks, loads the configuration, sizes the
' chart from the largest maximum velocity and starts four threads, and only then sets
' IsInitializing, which every Next Card and Next Axis handler needs before it acts. Those handlers
' step a pick through the shared intChoiceCardNo and intChoiceAxisNo pair and skip picks already
' held by other slots.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate58
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Declared WithEvents so the Handles clauses can bind to them. GO_UP_1 and GO_DOWN_1 disable
	''' slot 1's navigation buttons, and in this file only STOP_1 enables them again.
	''' </summary>
	Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
	Public WithEvents Next_Card_1 As System.Windows.Forms.Button
	''' <summary>
	''' Its SelectedIndex chooses slot 3's kind of move in stratmove: 0 uses the absolute targets
	''' and 1 the relative distance. Load sets it to 1.
	''' </summary>
	Public WithEvents cbo_Operation_Mode_3 As System.Windows.Forms.ComboBox
	''' <summary>
	''' Load converts this text with CDbl to compare it with the other slots' maximum velocities, so
	''' text that is not a number throws there.
	''' </summary>
	Public WithEvents Maximum_Velocity_3 As System.Windows.Forms.TextBox
#End Region

#Region "windows"

    ''' <summary>
    ''' Returns the cached form. It builds a new one when none exists or the cached one has been
    ''' disposed, and m_InitializingDefInstance is True only while that constructor runs. The setter
    ''' replaces the cache with no disposal check.
    ''' </summary>
    Public Shared Property DefInstance() As fouraxisoperate58
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New fouraxisoperate58()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Backed by m_IsInitializing. Load sets it True as its last step, and every Next Card or Next
    ''' Axis handler exits while it is still False.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property
    ''' <summary>
    ''' Locks slot 1's navigation, its frame, both GO buttons, Save_Config and Close, so neither the
    ''' pick nor the configuration can change while a move runs. In this file only cmd_STOP_1_Click
    ''' unlocks them. Slot index 0 with plus 1 selects the forward target: abs1, or the positive
    ''' relative distance.
    ''' </summary>
    Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(0, 1)
    End Sub

    ''' <summary>
    ''' Steps slot 2's axis pick through the shared working pair and stores the result back. Until
    ''' Load has finished, the guard returns at once.
    ''' </summary>
    Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        Dim i As Integer
        ' para_flag stays 1 while the pick changes and DisplayData runs, and is reset to 0 at the
        ' end.
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        ' One step is always taken. Each loop pass then adds at most one more step, and only while
        ' the new pick equals the card and axis held by slot 1, 3 or 4. For example, if the first
        ' step lands on slot 3's pick, pass 1 steps again; passes 2 and 3 step only on a further
        ' match.
        NextCoiceAxisNo(CARDS_PCI_8158_Status)

        For i = 0 To 3 - 1
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            End If
        Next i

        ' Slot 2 takes the new pick only here, after every skip pass; DisplayData then shows its
        ' values.
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Stops slot 1. Clearing in_move(0) lets stratmove start the slot again, and Thread0_go = 0
    ''' clears the repeat flag that stratmove set. A motion_done code of 14 gets an emergency stop;
    ''' any other code gets a decelerating stop over the axis's configured deceleration time.
    ''' </summary>
    Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
        Dim motionDone As Short
        in_move(0) = 0
        Thread0_go = 0
        motionDone = B_8158_motion_done(intChoiceAxisNo1)

        If motionDone = 14 Then
            B_8158_emg_stop(intChoiceAxisNo1)
        Else
            B_8158_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        End If

        ' Undoes the lock set by the GO handlers; nowhere else in this file are slot 1's controls
        ' enabled again.
        Next_Card_1.Enabled = True
        Next_Axis_1.Enabled = True
        Frame6.Enabled = True
        cmd_GO_UP_1.Enabled = True
        cmd_GO_DOWN_1.Enabled = True
        Save_Config.Enabled = True
        Me.Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Same lock as cmd_GO_UP_1_Click. Here plus 0 selects the backward target: abs2, or the
    ''' negated relative distance.
    ''' </summary>
    Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(0, 0)
    End Sub

    ''' <summary>
    ''' Slot 2 (index 1) backward; its controls stay locked until cmd_STOP_2_Click.
    ''' </summary>
    Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(1, 0)
    End Sub
    ''' <summary>
    ''' Same stop sequence as cmd_STOP_1_Click, for slot 2, using in_move(1), Thread1_go and axis
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
        Dim motionDone As Short
        in_move(1) = 0
        Thread1_go = 0
        motionDone = B_8158_motion_done(intChoiceAxisNo2)

        If motionDone = 14 Then
            B_8158_emg_stop(intChoiceAxisNo2)
        Else
            B_8158_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        End If

        Next_Card_2.Enabled = True
        Next_Axis_2.Enabled = True
        Frame8.Enabled = True
        cmd_GO_UP_2.Enabled = True
        cmd_GO_DOWN_2.Enabled = True
        Save_Config.Enabled = True
        Me.Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Slot 2 forward, with the same lock as the other GO handlers.
    ''' </summary>
    Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(1, 1)
    End Sub

    ''' <summary>
    ''' Card version of Next_Axis_2_Click. NextChoiceCardNo does the stepping, with the same guard,
    ''' para_flag bracket and skip over slots 1, 3 and 4.
    ''' </summary>
    Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextChoiceCardNo(CARDS_PCI_8158_Status)

        For i = 0 To 3 - 1
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            End If
        Next i

        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Order matters here: the chart range needs the loaded configuration, and IsInitializing must
    ''' become True last.
    ''' </summary>
    Private Sub fouraxisoperate58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Index 1 makes every slot start out with relative moves in stratmove.
        cbo_Operation_Mode_1.SelectedIndex = 1
        cbo_Operation_Mode_2.SelectedIndex = 1
        cbo_Operation_Mode_3.SelectedIndex = 1
        cbo_Operation_Mode_4.SelectedIndex = 1
        ' Axis numbers are card * 8 + local axis, so the four slots start on local axes 0 to 3 of
        ' the last card. For example, MAX_CARDS_PCI_8158 = 2 gives card 1 with axes 8, 9, 10 and
        ' 11, four distinct picks.
        intChoiceCardNo1 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8158 - 1) * 8
        intChoiceCardNo2 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8158 - 1) * 8 + 1
        intChoiceCardNo3 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo3 = (MAX_CARDS_PCI_8158 - 1) * 8 + 2
        intChoiceCardNo4 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo4 = (MAX_CARDS_PCI_8158 - 1) * 8 + 3

        ' The configuration is loaded before DisplayData, so the text boxes compared below hold
        ' loaded values.
        Load_Config58()
        para_flag = 1
        DisplayData()

        ' Picks the slot whose Maximum_Velocity text is largest, with the earliest slot winning
        ' ties. The chart is then sized from that slot axis's Single_axis_move_speed_max array
        ' value, not from the text. For example, texts 100, 250, 250 and 50 fail the first test
        ' (100 < 250) and pass the second, so slot 2's axis is used.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If

        para_flag = 0
        ' The four threads start here, once per Load. In this file stratmove reaches them only
        ' through the ThreadN_go and ThreadN_plus flags.
        Thread_0.Start()
        Thread_1.Start()
        Thread_2.Start()
        Thread_3.Start()
        ' Set last, so the Next handlers do nothing until every step above has run.
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' Index 0 to 3 names slots 1 to 4, and in this first block any other value is treated as slot
    ''' 4. plus 1 means forward; any other value means backward. The slot's axis and mode are copied
    ''' into intChoiceAxisNoa and intSelectedIndexa. The move is then chosen by mode (0 absolute, 1
    ''' relative, any other value starts nothing), then by the axis's repeat mode, then by its
    ''' profile.
    ''' </summary>
    Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
        If Index = 0 Then
            intChoiceAxisNoa(Index) = intChoiceAxisNo1
            intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
        ElseIf Index = 1 Then
            intChoiceAxisNoa(Index) = intChoiceAxisNo2
            intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
        ElseIf Index = 2 Then
            intChoiceAxisNoa(Index) = intChoiceAxisNo3
            intSelectedIndexa(Index) = cbo_Operation_Mode_3.SelectedIndex
        Else
            intChoiceAxisNoa(Index) = intChoiceAxisNo4
            intSelectedIndexa(Index) = cbo_Operation_Mode_4.SelectedIndex
        End If

        Dim feedbackPos As Double
        ' The completion code is read before any move command is sent, and the I/O check at the
        ' end compares against this earlier value.
        Dim motionDone As Integer = B_8158_motion_done(intChoiceAxisNoa(Index))
        Dim targetPos As Double

        ' A slot already running in repeat mode refuses a new start until its STOP handler clears
        ' in_move. The controls its GO handler locked stay locked until then.
        If in_move(Index) <> 0 Then
            MsgBox("In repreat mode moving")
            Exit Sub
        End If

        ' Forward: absolute moves go to Single_axis_move_position_abs1, and relative moves use the
        ' distance as configured.
        If plus = 1 Then ' 前进
            If intSelectedIndexa(Index) = 0 Then
                ' Repeat mode 0 sends one move directly; any other value hands the slot to its
                ' thread instead.
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then ' 单次运动
                    ' Profile 0 uses start_ta_move with min and max speed and the acceleration and
                    ' deceleration times. Any other profile uses start_sa_move, which also takes
                    ' the s_vsacc and s_vsdec values.
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8158_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        ' Direction is taken from target against feedback position after the start:
                        ' +1 if the target is above, otherwise -1. Equal positions give -1.
                        B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        B_8158_get_position(intChoiceAxisNoa(Index), feedbackPos)

                        If targetPos > feedbackPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8158_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        ' Same target-against-feedback direction rule as the branch above.
                        B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        B_8158_get_position(intChoiceAxisNoa(Index), feedbackPos)

                        If targetPos > feedbackPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    End If
                Else ' 重复运动
                    ' in_move is cleared before the flags are set and set to 1 only afterwards, so
                    ' the slot shows as busy once ThreadN_go and ThreadN_plus hold this request.
                    ' For an Index outside 0 to 3, no flag is set, but in_move still becomes 1.
                    in_move(Index) = 0

                    If Index = 0 Then
                        Thread0_go = 1
                        Thread0_plus = plus
                    ElseIf Index = 1 Then
                        Thread1_go = 1
                        Thread1_plus = plus
                    ElseIf Index = 2 Then
                        Thread2_go = 1
                        Thread2_plus = plus
                    ElseIf Index = 3 Then
                        Thread3_go = 1
                        Thread3_plus = plus
                    End If

                    in_move(Index) = 1
                End If
            ElseIf intSelectedIndexa(Index) = 1 Then ' 相对运动 
                ' Relative mode takes the direction from the sign of the configured distance
                ' instead of reading positions: a positive distance gives 1, zero or a negative
                ' distance gives -1.
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8158_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8158_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))

                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    End If
                Else
                    ' Same hand-off to the slot's thread as in absolute repeat mode, with the same
                    ' plus value.
                    in_move(Index) = 0

                    If Index = 0 Then
                        Thread0_go = 1
                        Thread0_plus = plus
                    ElseIf Index = 1 Then
                        Thread1_go = 1
                        Thread1_plus = plus
                    ElseIf Index = 2 Then
                        Thread2_go = 1
                        Thread2_plus = plus
                    ElseIf Index = 3 Then
                        Thread3_go = 1
                        Thread3_plus = plus
                    End If

                    in_move(Index) = 1
                End If
            End If
        Else ' 后退
            ' Backward: absolute moves go to Single_axis_move_position_abs2, so forward and
            ' backward travel between the two configured targets.
            If intSelectedIndexa(Index) = 0 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then ' 单次运动
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8158_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        ' The direction again comes from target against feedback, so it shows
                        ' where abs2 lies from the axis, not which button was pressed.
                        B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        B_8158_get_position(intChoiceAxisNoa(Index), feedbackPos)

                        If targetPos > feedbackPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8158_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        B_8158_get_position(intChoiceAxisNoa(Index), feedbackPos)

                        If targetPos > feedbackPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    End If
                Else ' 重复运动
                    ' Repeat mode passes plus = 0 to the slot's thread, and that value is how the
                    ' backward request reaches it.
                    in_move(Index) = 0

                    If Index = 0 Then
                        Thread0_go = 1
                        Thread0_plus = plus
                    ElseIf Index = 1 Then
                        Thread1_go = 1
                        Thread1_plus = plus
                    ElseIf Index = 2 Then
                        Thread2_go = 1
                        Thread2_plus = plus
                    ElseIf Index = 3 Then
                        Thread3_go = 1
                        Thread3_plus = plus
                    End If

                    in_move(Index) = 1
                End If
            ElseIf intSelectedIndexa(Index) = 1 Then ' 相对运动
                ' The distance is negated and the direction rule flipped to match. For example,
                ' rel = 500 moves by -500 with direction -1, and rel = -200 moves by +200 with
                ' direction 1. rel = 0 gives direction 1 here but -1 going forward.
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8158_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))

                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        End If
                    Else
                        B_8158_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))

                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        End If
                    End If
                Else
                    in_move(Index) = 0

                    If Index = 0 Then
                        Thread0_go = 1
                        Thread0_plus = plus
                    ElseIf Index = 1 Then
                        Thread1_go = 1
                        Thread1_plus = plus
                    ElseIf Index = 2 Then
                        Thread2_go = 1
                        Thread2_plus = plus
                    ElseIf Index = 3 Then
                        Thread3_go = 1
                        Thread3_plus = plus
                    End If

                    in_move(Index) = 1
                End If
            End If
        End If

        ' Reads the axis I/O status into io_sts after the move commands have been sent.
        B_8158_get_io_status(intChoiceAxisNoa(Index), io_sts)

        ' VB evaluates And before Or, so this means (bit 5 clear and code 17) or (bit 5 set and
        ' code 18). io_sts And 2 ^ 5 is either 0 or 32, so > 1 means the bit is set. Because the
        ' check comes after the move commands, a match shows the message after the move was
        ' already sent.
        If (io_sts And 2 ^ 5) = 0 And motionDone = 17 Or (io_sts And 2 ^ 5) > 1 And motionDone = 18 Then
            MsgBox("Axis " & Str(intChoiceAxisNoa(Index)) & " is Not Ready or In moving:" & Check_io_sts(motionDone))
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 (index 2) forward; its navigation and Frame10 stay locked until cmd_STOP_3_Click.
    ''' </summary>
    Private Sub cmd_GO_UP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_3.Click
        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(2, 1)
    End Sub

    ''' <summary>
    ''' Slot 3 backward, with the same lock as cmd_GO_UP_3_Click.
    ''' </summary>
    Private Sub cmd_GO_DOWN_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_3.Click
        Next_Card_3.Enabled = False
        Next_Axis_3.Enabled = False
        Frame10.Enabled = False
        cmd_GO_UP_3.Enabled = False
        cmd_GO_DOWN_3.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(2, 0)
    End Sub

    Private Sub cmd_STOP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_3.Click
        Dim motionDone As Short
        ' Same as cmd_STOP_1_Click, for slot 3.
        in_move(2) = 0
        Thread2_go = 0
        motionDone = B_8158_motion_done(intChoiceAxisNo3)

        If motionDone = 14 Then
            B_8158_emg_stop(intChoiceAxisNo3)
        Else
            B_8158_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
        End If

        Next_Card_3.Enabled = True
        Next_Axis_3.Enabled = True
        Frame10.Enabled = True
        cmd_GO_UP_3.Enabled = True
        cmd_GO_DOWN_3.Enabled = True
        Save_Config.Enabled = True
        Me.Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Slot 4 (index 3) forward; Frame12 and slot 4's navigation stay locked until
    ''' cmd_STOP_4_Click.
    ''' </summary>
    Private Sub cmd_GO_UP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_4.Click
        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(3, 1)
    End Sub

    ''' <summary>
    ''' Slot 4 backward, with the same lock as cmd_GO_UP_4_Click.
    ''' </summary>
    Private Sub cmd_GO_DOWN_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_4.Click
        Next_Card_4.Enabled = False
        Next_Axis_4.Enabled = False
        Frame12.Enabled = False
        cmd_GO_UP_4.Enabled = False
        cmd_GO_DOWN_4.Enabled = False
        Save_Config.Enabled = False
        Me.Close_Renamed.Enabled = False
        stratmove(3, 0)
    End Sub

    Private Sub cmd_STOP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_4.Click
        Dim motionDone As Short
        ' Same as cmd_STOP_1_Click, for slot 4.
        in_move(3) = 0
        Thread3_go = 0
        motionDone = B_8158_motion_done(intChoiceAxisNo4)

        If motionDone = 14 Then
            B_8158_emg_stop(intChoiceAxisNo4)
        Else
            B_8158_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))
        End If

        Next_Card_4.Enabled = True
        Next_Axis_4.Enabled = True
        Frame12.Enabled = True
        cmd_GO_UP_4.Enabled = True
        cmd_GO_DOWN_4.Enabled = True
        Save_Config.Enabled = True
        Me.Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Next Card and Next Axis of slot 3, as Next_Card_4_Click and Next_Axis_4_Click do for slot 4:
    ''' one step of the card or the axis, then one more for each of three passes that finds the pick
    ''' held by slot 1, 2 or 4.
    ''' </summary>
    Private Sub Next_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_3.Click, Next_Axis_3.Click
        ' Same Load guard and para_flag bracket as the other Next handlers.
        If Not DefInstance.IsInitializing Then Exit Sub

        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo3
        intChoiceAxisNo = intChoiceAxisNo3
        ' Pass 0 always steps, and passes 1 to 3 step only on a match, which gives the same limit
        ' of four steps as the separate slot 2 and slot 4 handlers.
        For i = 0 To 3
            ' And binds tighter than Or, so each other slot's card and axis are compared as a
            ' pair.
            If i = 0 Or intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Or intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Or intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                ' One handler serves both buttons, so the sender decides whether the card or the
                ' axis is stepped.
                If eventSender Is Next_Card_3 Then NextChoiceCardNo(CARDS_PCI_8158_Status) Else NextCoiceAxisNo(CARDS_PCI_8158_Status)
            End If
        Next i

        intChoiceCardNo3 = intChoiceCardNo
        intChoiceAxisNo3 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    Private Sub Next_Card_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_4.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo4
        intChoiceAxisNo = intChoiceAxisNo4
        ' The first card step does not depend on any match, so each press moves the pick at least
        ' once.
        NextChoiceCardNo(CARDS_PCI_8158_Status)

        ' Same skip as in Next_Card_2_Click, against slots 1, 2 and 3.
        For i = 0 To 3 - 1
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8158_Status)
            End If
        Next i

        ' Slot 4 takes the pick only after all skip passes, then DisplayData shows it with
        ' para_flag still 1.
        intChoiceCardNo4 = intChoiceCardNo
        intChoiceAxisNo4 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    Private Sub Next_Axis_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_4.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        Dim i As Integer
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo4
        intChoiceAxisNo = intChoiceAxisNo4
        ' The first axis step does not depend on any match; the loop below then steps past picks
        ' held by slots 1, 2 and 3.
        NextCoiceAxisNo(CARDS_PCI_8158_Status)

        ' Same skip as in Next_Axis_2_Click, against slots 1, 2 and 3.
        For i = 0 To 3 - 1
            If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextCoiceAxisNo(CARDS_PCI_8158_Status)
            End If
        Next i

        ' Written back only after the skip passes, so the stored pick is the one DisplayData
        ' shows.
        intChoiceCardNo4 = intChoiceCardNo
        intChoiceAxisNo4 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub
End Class
