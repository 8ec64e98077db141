' Drives a four-panel single-axis operation form in which each panel holds a card and axis
' selection. Each panel's up and down buttons lock that panel's controls and call stratmove.
' stratmove either starts one move through the B_8154 calls or hands the job to the panel's worker
' thread through the ThreadN_go and ThreadN_plus flags. The stop buttons clear those flags and
' in_move, halt the axis and unlock the controls. Load picks default axes, reads the
' configuration, scales the chart, starts the four threads and only then sets IsInitializing,
' which the Next card and Next axis handlers require before they change a selection.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Up and down buttons of panels 1 and 2; their Click handlers below lock the panel and call
	''' stratmove with plus 1 for up and 0 for down.
	''' </summary>
	Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_UP_2 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_DOWN_2 As System.Windows.Forms.Button
	#Region "Upgrade Support "
	''' <summary>
	''' Returns the shared form instance, creating a new one when none exists or the previous one
	''' was disposed, so the getter never returns Nothing or a disposed form;
	''' m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As fouraxisoperate54
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New fouraxisoperate54
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As fouraxisoperate54)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	#End Region
	
	''' <summary>
	''' Set True at the end of the Load handler on both DefInstance and this form; the Next card and
	''' Next axis handlers exit while DefInstance's value is False, so selection changes are ignored
	''' until loading, configuration reading and thread start are done.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Locks panel 1's selection, frame, direction, save and close controls before starting, so the
	''' axis cannot be changed and the form cannot be closed mid-move; in this file only
	''' cmd_STOP_1_Click enables them again.
	''' </summary>
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
        ' Panel index 0 with plus 1 selects the abs1 target in absolute mode or the positive
        ' relative distance in relative mode.
        stratmove(0, 1)
	End Sub
	
	''' <summary>
	''' Moves panel 2 to another axis while keeping it off the axes held by panels 1, 3 and 4.
	''' </summary>
	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
		Dim Cnt As Integer

        ' Ignored until Load has finished and set IsInitializing.
        If Not (DefInstance.IsInitializing) Then Exit Sub

		para_flag = 1
		' NextCoiceAxisNo works on the shared pair intChoiceCardNo and intChoiceAxisNo, so panel
		' 2's pair is copied in first and copied back after the loop.
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		NextCoiceAxisNo(CARDS_PCI_8154_Status)
		' Calls NextCoiceAxisNo again whenever the working pair equals another panel's pair; the
		' loop checks at most three times, giving at most three extra calls.
		For Cnt = 0 To 2
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then 
				NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then 
				NextCoiceAxisNo(CARDS_PCI_8154_Status)
			End If
		Next Cnt
		
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		' DisplayData runs with para_flag still 1; the flag returns to 0 only afterwards.
		DisplayData()
		para_flag = 0
	End Sub

	''' <summary>
	''' Stops panel 1's axis and restores the controls its up and down buttons disabled.
	''' </summary>
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		
		' Clearing in_move(0) and Thread0_go first ends any repeat job for panel 0 and lets
		' stratmove accept a new start.
		in_move(0) = 0
		Thread0_go = 0
		' A motion_done value of 14 gets an emergency stop; any other value gets a slowdown stop
		' using the axis's configured deceleration time.
		If B_8154_motion_done(intChoiceAxisNo1) = 14 Then
			B_8154_emg_stop(intChoiceAxisNo1)
		Else 
			B_8154_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
		End If
		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	''' <summary>
	''' Same locking as the up button, but plus 0 selects the abs2 target or the negated relative
	''' distance.
	''' </summary>
	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
        Next_Card_1.Enabled = False
        Next_Axis_1.Enabled = False
        Frame6.Enabled = False
        cmd_GO_UP_1.Enabled = False
        cmd_GO_DOWN_1.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(0, 0)
	End Sub

    ''' <summary>
    ''' Panel 2's down move: locks panel 2's controls and calls stratmove with index 1 and plus 0.
    ''' </summary>
    Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(1, 0)
    End Sub

    ''' <summary>
    ''' Panel 2's stop: clears in_move(1) and Thread1_go, halts intChoiceAxisNo2 with the same 14
    ''' test as panel 1, and re-enables panel 2's controls.
    ''' </summary>
    Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
        in_move(1) = 0
        Thread1_go = 0
        If B_8154_motion_done(intChoiceAxisNo2) = 14 Then
            B_8154_emg_stop(intChoiceAxisNo2)
        Else
            B_8154_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        End If
        Next_Card_2.Enabled = True
        Next_Axis_2.Enabled = True
        Frame8.Enabled = True
        cmd_GO_UP_2.Enabled = True
        cmd_GO_DOWN_2.Enabled = True
        Save_Config.Enabled = True
        Close_Renamed.Enabled = True
    End Sub

    ''' <summary>
    ''' Panel 2's up move: same locking as its down button, with plus 1.
    ''' </summary>
    Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
        Next_Card_2.Enabled = False
        Next_Axis_2.Enabled = False
        Frame8.Enabled = False
        cmd_GO_UP_2.Enabled = False
        cmd_GO_DOWN_2.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False
        stratmove(1, 1)
    End Sub

    ''' <summary>
    ''' Same collision-avoiding loop as Next_Axis_2_Click, but steps through NextChoiceCardNo so the
    ''' card changes rather than only the axis.
    ''' </summary>
    Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
		Dim Cnt As Integer

        If Not (DefInstance.IsInitializing) Then Exit Sub

		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		NextChoiceCardNo(CARDS_PCI_8154_Status)
		For Cnt = 0 To 2
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then 
				NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then 
				NextChoiceCardNo(CARDS_PCI_8154_Status)
			End If
		Next Cnt
		
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		DisplayData()
		para_flag = 0
	End Sub

    ''' <summary>
    ''' Sets defaults and loads configuration before the worker threads start and the selection
    ''' handlers are enabled.
    ''' </summary>
    Private Sub fouraxisoperate54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cbo_Operation_Mode_1.SelectedIndex = 1
        cbo_Operation_Mode_2.SelectedIndex = 1
        cbo_Operation_Mode_3.SelectedIndex = 1
        cbo_Operation_Mode_4.SelectedIndex = 1
        ' All four panels start on the last card, one axis each: with MAX_CARDS_PCI_8154 = 2 the
        ' cards are all 1 and the axes 4, 5, 6 and 7, that is card * 4 plus 0 to 3.
        intChoiceCardNo1 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8154 - 1) * 4
        intChoiceCardNo2 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8154 - 1) * 4 + 1
        intChoiceCardNo3 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo3 = (MAX_CARDS_PCI_8154 - 1) * 4 + 2
        intChoiceCardNo4 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo4 = (MAX_CARDS_PCI_8154 - 1) * 4 + 3
        ' The default selections are set before Load_Config54 and DisplayData run, so both see the
        ' chosen axes.
        Load_Config54()
        para_flag = 1
        DisplayData()
        ' Picks the panel whose Maximum_Velocity text is largest, ties going to the lower-numbered
        ' panel, then scales the chart with that panel axis's Single_axis_move_speed_max array
        ' value rather than the text; texts 500, 800, 800, 300 choose panel 2. CDbl throws on
        ' non-numeric text.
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

        ' The worker threads start only after configuration is loaded; stratmove signals them
        ' through the ThreadN_go and ThreadN_plus fields.
        Thread_0.Start()
        Thread_1.Start()
        Thread_2.Start()
        Thread_3.Start()

        ' Set last, so the selection handlers ignore clicks during all of the setup above.
        DefInstance.IsInitializing = True
        IsInitializing = True
    End Sub

    ''' <summary>
    ''' Starts a move for panel Index, where 0 to 2 choose panels 1 to 3 and any other value panel
    ''' 4's axis and mode, in the up direction when plus is 1 and down otherwise. Neither parameter
    ''' is assigned, so ByRef changes nothing for callers.
    ''' </summary>
    Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
        Dim position As Double
        Dim new_target_pos As Double
        If Index = 0 Then
            ' Stores the panel's axis and combo index in the Index slot of per-panel arrays that
            ' every branch below reads.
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

        Dim motionDone As Integer
        ' Read before any move command is issued; the readiness check at the end tests this
        ' earlier value, not the state after the start.
        motionDone = B_8154_motion_done(intChoiceAxisNoa(Index))
        ' A running repeat job for this panel blocks a new start, and the stop handlers clear
        ' in_move.
        If in_move(Index) <> 0 Then
            MsgBox("In repreat mode moving")
            Exit Sub
        End If

        ' plus 1 uses Single_axis_move_position_abs1 or the relative distance as is; otherwise
        ' abs2 or the negated distance.
        If plus = 1 Then
            ' Combo index 0 takes the absolute target and 1 the relative distance; any other index
            ' starts nothing but still runs the I/O check at the end.
            If intSelectedIndexa(Index) = 0 Then
                ' Repeat mode 0 issues one move here; any other value passes the job to this
                ' panel's worker thread.
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    ' Profile 0 calls the ta and tr functions with acceleration and deceleration
                    ' times; any other profile calls sa and sr, which also take s_vsacc and
                    ' s_vsdec.
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8154_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        B_8154_get_target_pos(intChoiceAxisNoa(Index), new_target_pos)
                        B_8154_get_position(intChoiceAxisNoa(Index), position)
                        ' Direction compares the card's target with the position read just after
                        ' the start: a target of 1000 read at 0 gives 1, and equal values give -1.
                        If new_target_pos > position Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8154_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        B_8154_get_target_pos(intChoiceAxisNoa(Index), new_target_pos)
                        B_8154_get_position(intChoiceAxisNoa(Index), position)
                        If new_target_pos > position Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    End If
                Else
                    ' in_move goes to 0 while the go and plus flags are written, then to 1,
                    ' marking the panel busy until a stop handler clears it; only Index values 0
                    ' to 3 have flags.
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
            ElseIf intSelectedIndexa(Index) = 1 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        B_8154_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        ' For relative moves the sign of the distance sets the direction: +200
                        ' gives 1, while -200 and 0 give -1.
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8154_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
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
        Else
            If intSelectedIndexa(Index) = 0 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        ' Down in absolute mode targets the second stored position, abs2, with the
                        ' same direction test as up.
                        B_8154_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        B_8154_get_target_pos(intChoiceAxisNoa(Index), new_target_pos)
                        B_8154_get_position(intChoiceAxisNoa(Index), position)
                        If new_target_pos > position Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        B_8154_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        B_8154_get_target_pos(intChoiceAxisNoa(Index), new_target_pos)
                        B_8154_get_position(intChoiceAxisNoa(Index), position)
                        If new_target_pos > position Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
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
            ElseIf intSelectedIndexa(Index) = 1 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        ' Down negates the relative distance and inverts the direction: rel 200
                        ' moves by -200 and records -1.
                        B_8154_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        End If
                    Else
                        B_8154_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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

        ' io_sts is filled by reference and then tested together with the pre-move motionDone
        ' value.
        B_8154_get_io_status(intChoiceAxisNoa(Index), io_sts)
        ' And binds tighter than Or, so the warning appears when bit &H20 is clear and motionDone
        ' is &H11, or when that bit is set (masked value 32) and motionDone is &H12; Check_io_sts
        ' turns motionDone into the message text.
        If (io_sts And &H20) = 0 And motionDone = &H11 Or ((io_sts And &H20) > 1 And motionDone = &H12) Then
            MsgBox("Axis " & Str(intChoiceAxisNoa(Index)) & " is Not Ready or In moving:" & Check_io_sts(motionDone))
        End If

    End Sub

End Class
