' Drives two single axes on PCI-8158 motion cards from one form, each panel bound to a card/axis
' pair held in the shared variables intChoiceCardNo1/intChoiceAxisNo1 and
' intChoiceCardNo2/intChoiceAxisNo2. The GO buttons lock their panel and call stratmove. In
' non-repeat mode stratmove issues a one-shot absolute or relative move through PCI_8158; in
' repeat mode it raises Thread0_go or Thread1_go for the two threads started in Load. Timer1 polls
' both axes for io status, speed, position and motion status, feeds the chart, and unlocks a panel
' once a non-repeat move ends; the STOP buttons stop the axis and unlock at once. para_flag stays
' at 1 while DisplayData fills the text boxes, so TextChanged handlers do not write those values
' back, and IsInitializing, set last in Load, holds the handlers off until loading is done.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate58
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default form instance: the getter builds a new form when none exists or the old one
	''' was disposed, so callers always receive a live instance.
	''' </summary>
	Public Shared Property DefInstance() As twoaxisoperate58
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' m_InitializingDefInstance is True only while the constructor runs inside this
				' getter.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New twoaxisoperate58()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As twoaxisoperate58)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Only Load sets this, as its last step, and the gated handlers exit while it is False, so
	''' True here means Load has completed.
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
	''' Locks panel 1's selection controls plus Save and Close before the move starts. Timer1
	''' unlocks them when a non-repeat move ends, and cmd_STOP_1 unlocks them in any mode.
	''' </summary>
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' Panel 0, plus = 1: moves to Position1 in absolute mode or by +Distance in relative mode.
		stratmove(0, 1)
	End Sub

	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
        ' Skipped until Load has finished.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Keeps the TextChanged handlers from storing the values that DisplayData writes into the
        ' boxes.
        para_flag = 1
        ' NextCoiceAxisNo works on the shared intChoiceCardNo/intChoiceAxisNo, so panel 2's
        ' selection is copied in, advanced, then copied back.
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextCoiceAxisNo(CARDS_PCI_8158_Status)
        ' Advances a second time when the result equals panel 1's card and axis, so both panels do
        ' not drive the same axis. Only one retry is made.
        If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then NextCoiceAxisNo(CARDS_PCI_8158_Status)
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
	End Sub

	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		' Clearing in_move lets stratmove accept a new start for this panel, and Thread0_go = 0
		' withdraws the repeat request for thread 0.
		in_move(0) = 0
		Thread0_go = 0
        ' When motion_done returns 14 the axis is stopped with B_8158_emg_stop. Any other value
        ' uses B_8158_sd_stop with that axis's stored deceleration time.
        If PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 14 Then
            PCI_8158.B_8158_emg_stop(intChoiceAxisNo1)
		Else
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
		End If
		' Unlocks panel 1 immediately, whatever the repeat setting.
		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub

	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' Panel 0, plus = 0: moves to Position2 in absolute mode or by −Distance in relative mode.
		stratmove(0, 0)
	End Sub

	Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
        ' Panel 1, plus = 0: moves to panel 2's Position2 or by its negated Distance.
        stratmove(1, 0)
	End Sub

	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		' Same stop sequence as cmd_STOP_1, applied to panel 2's axis and thread 1's flag.
		in_move(1) = 0
		Thread1_go = 0
        ' Value 14 selects B_8158_emg_stop; otherwise B_8158_sd_stop uses this axis's deceleration
        ' time.
        If PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 14 Then
            PCI_8158.B_8158_emg_stop(intChoiceAxisNo2)
		Else
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
		End If
		Next_Card_2.Enabled = True
		Next_Axis_2.Enabled = True
		Frame8.Enabled = True
		cmd_GO_UP_2.Enabled = True
		cmd_GO_DOWN_2.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub

	Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
        ' Panel 1, plus = 1: moves to panel 2's Position1 or by +Distance.
        stratmove(1, 1)
	End Sub

	Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        para_flag = 1
        ' Same copy-in, advance and copy-back scheme as Next_Axis_2, but it steps the card number
        ' through NextChoiceCardNo.
        intChoiceCardNo = intChoiceCardNo2
        intChoiceAxisNo = intChoiceAxisNo2
        NextChoiceCardNo(CARDS_PCI_8158_Status)
        ' Advances again if the new pair equals panel 1's, so the two panels never end up on the
        ' same card and axis after one collision.
        If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then NextChoiceCardNo(CARDS_PCI_8158_Status)
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
	End Sub

	Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Index 1 is the relative-distance branch in stratmove, so both panels start in relative
		' mode.
		cbo_Operation_Mode_1.SelectedIndex = 1
		cbo_Operation_Mode_2.SelectedIndex = 1
        ' Both panels start on the last card. Panel 1 gets that card's first axis and panel 2 the
        ' next one; for example, with MAX_CARDS_PCI_8158 = 2 they get card 1, axes 8 and 9.
        intChoiceCardNo1 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8158 - 1) * 8
        intChoiceCardNo2 = MAX_CARDS_PCI_8158 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8158 - 1) * 8 + 1

        ' The configuration is loaded before DisplayData, so the boxes show the loaded values and
        ' not defaults.
        Load_Config58()

		' Held at 1 through DisplayData so the TextChanged handlers leave the stored parameters
		' alone.
		para_flag = 1
		DisplayData()
		' Scales the chart to the larger of the two maximum velocities. For example, 5000 on panel
		' 1 and 8000 on panel 2 gives a range based on 8000.
		If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
		Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
		End If
		para_flag = 0
		' The worker threads start here, before IsInitializing is set; they act only when
		' stratmove raises Thread0_go or Thread1_go.
		Thread_0.Start()
		Thread_1.Start()
		' Set on the shared default instance, which the handlers check, and on this instance. The
		' gated handlers and Timer1 come alive only from this point.
		DefInstance.IsInitializing = True
		IsInitializing = True
	End Sub

	''' <summary>
	''' Index selects the panel (0 or 1) and plus the direction (1 or 0). The move type comes from
	''' the panel's combo: index 0 is absolute, index 1 is relative, and any other index starts
	''' nothing. Repeat mode nonzero hands the move to a worker thread through Thread0_go/Thread1_go
	''' and Thread0_plus/Thread1_plus. Otherwise profile 0 uses the ta/tr calls and any other
	''' profile uses the sa/sr calls, which also pass the S-curve parameters.
	''' </summary>
	Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		Dim currentPos As Double
		Dim ioStatus As Integer
		Dim targetPos As Double
		Dim motionDone As Integer

        If Index = 0 Then
            ' Copies the panel's axis and mode into per-panel slots, so the code below is the same
            ' for both panels.
            intChoiceAxisNoa(Index) = intChoiceAxisNo1
            intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
        Else
            intChoiceAxisNoa(Index) = intChoiceAxisNo2
            intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
		End If
		' Read before any start call; the readiness warning at the end tests this earlier value.
		motionDone = PCI_8158.B_8158_motion_done(intChoiceAxisNoa(Index))
		' While a repeat move is running on this panel, a new start is refused.
		If (in_move(Index) <> 0) Then
            MsgBox("In repreat mode moving")
			Exit Sub
		End If
		If plus = 1 Then
			If intSelectedIndexa(Index) = 0 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        Call PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        PCI_8158.B_8158_get_position(intChoiceAxisNoa(Index), currentPos)
                        ' move_direction gives Timer1 the sign for the speed it plots. Direction
                        ' comes from the target compared with the current position, and equal
                        ' positions count as −1.
                        If targetPos > currentPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        Call PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        PCI_8158.B_8158_get_position(intChoiceAxisNoa(Index), currentPos)
                        If targetPos > currentPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    End If
                Else
                    ' in_move is set to 1 only after the thread flags are raised; it stays 1 until
                    ' a STOP button clears it.
                    in_move(Index) = 0
                    If Index = 0 Then
                        Thread0_go = 1
                        Thread0_plus = plus
                    Else
                        Thread1_go = 1
                        Thread1_plus = plus
                    End If
                    in_move(Index) = 1
                End If
			ElseIf intSelectedIndexa(Index) = 1 Then
				If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        Call PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        ' Direction follows the sign of the stored distance. For example, 500
                        ' gives +1, while −200 or 0 gives −1.
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        Call PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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
                    Else
                        Thread1_go = 1
                        Thread1_plus = plus
                    End If
                    in_move(Index) = 1
				End If
			End If
        Else
            If intSelectedIndexa(Index) = 0 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        ' plus = 0 in absolute mode targets Position2 where plus = 1 targets
                        ' Position1.
                        Call PCI_8158.B_8158_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        PCI_8158.B_8158_get_position(intChoiceAxisNoa(Index), currentPos)
                        If targetPos > currentPos Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If
                    Else
                        Call PCI_8158.B_8158_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                        PCI_8158.B_8158_get_target_pos(intChoiceAxisNoa(Index), targetPos)
                        PCI_8158.B_8158_get_position(intChoiceAxisNoa(Index), currentPos)
                        If targetPos > currentPos Then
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
                    Else
                        Thread1_go = 1
                        Thread1_plus = plus
                    End If
                    in_move(Index) = 1
                End If
            ElseIf intSelectedIndexa(Index) = 1 Then
                If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
                        ' The distance is negated for plus = 0, and so is the direction. For
                        ' example, a stored 500 moves by −500 with direction −1, while a stored
                        ' −200 moves by +200 with direction +1.
                        Call PCI_8158.B_8158_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                        If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        End If
                    Else
                        Call PCI_8158.B_8158_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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
                    Else
                        Thread1_go = 1
                        Thread1_plus = plus
                    End If
                    in_move(Index) = 1
                End If
            End If
        End If
        ' Runs after the start call but tests the status in motionDone, captured before the move
        ' began. VB binds And tighter than Or, so this warns when (io bit 32 clear And motionDone =
        ' 17) Or (io bit 32 set And motionDone = 18); "> 1" holds when the bit is set, since the
        ' masked value is then 32.
        PCI_8158.B_8158_get_io_status(intChoiceAxisNoa(Index), ioStatus)
        ' Example: motionDone 17 with io bit 32 clear warns, while 17 with the bit set does not.
        If (((ioStatus And 32) = 0) And (motionDone = 17) Or _
        ((ioStatus And 32) > 1) And (motionDone = 18)) Then
            ' Check_io_sts turns the motion status code into the text added to the message.
            MsgBox("Axis " & Str(intChoiceAxisNoa(Index)) & " is Not Ready or In moving:" & Check_io_sts(motionDone))
        End If
	End Sub

	''' <summary>
	''' Polls both selected axes on each tick and refreshes the io lamps, speeds, chart, positions,
	''' status text and panel locks.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim position As Integer
		Dim ists As Integer
		Dim feedrate As Double
        ' Any error jumps to the handler, which clears timer1go so later ticks are not blocked.
        On Error GoTo expErrHandler
        If ChoiceCardType <> "PCI-8158" Then Exit Sub
        If Not DefInstance.IsInitializing Then Exit Sub
		' Skips the tick while bolInRWData is set.
		If bolInRWData Then Exit Sub
		' Guard against overlapping ticks; timer1go stays True from here to the end or to the
		' error handler.
		If timer1go = True Then Exit Sub
		timer1go = True
        PCI_8158.B_8158_get_io_status(intChoiceAxisNo1, ists)
        ' The io bits are laid out in reverse: bit value 1 goes to state 14 and 16384 to state 0.
        ' Each call passes the masked value, so ists = 33 gives 1 to state 14, 32 to state 9 and 0
        ' to the rest.
        DBoolean5.SetState(14, 1 And ists)
        DBoolean5.SetState(13, 2 And ists)
        DBoolean5.SetState(12, 4 And ists)
        DBoolean5.SetState(11, 8 And ists)
        DBoolean5.SetState(10, 16 And ists)
        DBoolean5.SetState(9, 32 And ists)
        DBoolean5.SetState(8, 64 And ists)
        DBoolean5.SetState(7, 128 And ists)
        DBoolean5.SetState(6, 256 And ists)
        DBoolean5.SetState(5, 512 And ists)
        DBoolean5.SetState(4, 1024 And ists)
        DBoolean5.SetState(3, 2048 And ists)
        DBoolean5.SetState(2, 4096 And ists)
        DBoolean5.SetState(1, 8192 And ists)
        DBoolean5.SetState(0, 16384 And ists)
        ' Same bit layout for panel 2's axis, shown on DBoolean8.
        PCI_8158.B_8158_get_io_status(intChoiceAxisNo2, ists)
        DBoolean8.SetState(14, 1 And ists)
        DBoolean8.SetState(13, 2 And ists)
        DBoolean8.SetState(12, 4 And ists)
        DBoolean8.SetState(11, 8 And ists)
        DBoolean8.SetState(10, 16 And ists)
        DBoolean8.SetState(9, 32 And ists)
        DBoolean8.SetState(8, 64 And ists)
        DBoolean8.SetState(7, 128 And ists)
        DBoolean8.SetState(6, 256 And ists)
        DBoolean8.SetState(5, 512 And ists)
        DBoolean8.SetState(4, 1024 And ists)
        DBoolean8.SetState(3, 2048 And ists)
        DBoolean8.SetState(2, 4096 And ists)
        DBoolean8.SetState(1, 8192 And ists)
        DBoolean8.SetState(0, 16384 And ists)
        PCI_8158.B_8158_get_current_speed(intChoiceAxisNo1, feedrate)
        ' The speed is given the sign stored in move_direction by stratmove. For example, a speed
        ' of 1000 with direction −1 is plotted as −1000.
        velcityarray(0) = feedrate * move_direction(intChoiceAxisNo1)
        Show_Vel_1.Text = velcityarray(0)
        PCI_8158.B_8158_get_current_speed(intChoiceAxisNo2, feedrate)
        velcityarray(1) = feedrate * move_direction(intChoiceAxisNo2)
        Show_Vel_2.Text = velcityarray(1)

        ' Both signed speeds are sent to the chart as one two-value sample.
        DChart1.PlotCharts(velcityarray, 2)

        ' position is an Integer, so the value read into it is whole.
        PCI_8158.B_8158_get_position(intChoiceAxisNo1, position)
        Command_Position_1.Text = Str(position)
        PCI_8158.B_8158_get_position(intChoiceAxisNo2, position)
        Command_Position_2.Text = Str(position)
		ists = PCI_8158.B_8158_motion_done(intChoiceAxisNo1)
		txtMostat1.Text = Check_io_sts(ists)
		ists = PCI_8158.B_8158_motion_done(intChoiceAxisNo2)
		txtMostat2.Text = Check_io_sts(ists)
        ' Only non-repeat moves are unlocked here; repeat moves stay locked until a STOP button is
        ' pressed.
        If Repeat_Mode_OFF_1.Checked = True Then
            ists = PCI_8158.B_8158_motion_done(intChoiceAxisNo1)
            ' Unlocks when the status is 0 or from 16 to 21 and the panel is still locked. For
            ' example, 18 unlocks it and 14 leaves it locked; the Frame6 test stops the unlock
            ' from repeating on later ticks.
            If ((ists = (0) Or 16 <= ists And ists <= 21) And (Frame6.Enabled = False)) Then
                Next_Card_1.Enabled = True
                Next_Axis_1.Enabled = True
                Frame6.Enabled = True
                cmd_GO_UP_1.Enabled = True
                cmd_GO_DOWN_1.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            End If
        End If
        If Repeat_Mode_OFF_2.Checked = True Then
            ists = PCI_8158.B_8158_motion_done(intChoiceAxisNo2)
            ' Same status test for panel 2, keyed on Frame8.
            If ((ists = (0) Or 16 <= ists And ists <= 21) And (Frame8.Enabled = False)) Then
                Next_Card_2.Enabled = True
                Next_Axis_2.Enabled = True
                Frame8.Enabled = True
                cmd_GO_UP_2.Enabled = True
                cmd_GO_DOWN_2.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            End If
        End If
        timer1go = False
        Exit Sub
expErrHandler:
        timer1go = False
        Exit Sub
	End Sub

	''' <summary>
	''' Fills both panels from the per-axis arrays for the currently selected axes and retitles the
	''' captions. Callers set para_flag to 1 around it so the TextChanged handlers ignore the
	''' writes.
	''' </summary>
	Private Sub DisplayData()
		' With Option Strict Off, a stored nonzero value checks the box and the paired radio
		' button gets the inverse.
		Repeat_Mode_ON_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo1)
        Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
        Vel_S_Curve_1.Checked = Single_axis_move_profile(intChoiceAxisNo1)
        Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
        grp_SVON_logic_A_1.Checked = SVON_logic(intChoiceAxisNo1)
        grp_SVON_logic_A_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo1))
        Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
        Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))
        Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))
        Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
        S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
        ' The stored delay is divided by 1000 for display. For example, 1500 is shown as 1.5.
        Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)
        ' The S-curve boxes can be edited only when the profile is nonzero, the only case where
        ' stratmove passes them to the move call.
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If
        Repeat_Mode_ON_2.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo2)
        Repeat_Mode_OFF_2.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))
        Vel_S_Curve_2.Checked = Single_axis_move_profile(intChoiceAxisNo2)
        Vel_T_Curve_2.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo2))
        grp_SVON_logic_B_1.Checked = SVON_logic(intChoiceAxisNo2)
        grp_SVON_logic_B_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo2))
        Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))
        Position2_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo2))
        Position2_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo2))
        Start_Velocity_2.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo2))
        Maximum_Velocity_2.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo2))
        T_Acceleration_2.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo2))
        T_Deceleration_2.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo2))
        S_Acceleration_2.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo2))
        S_Deceleration_2.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo2))
        Move_Delay_2.Text = Str(Single_axis_move_delay(intChoiceAxisNo2) / 1000)
        If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If
        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
        Label52.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1 & " Motion status:"
        Label53.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2 & " Motion status:"
        Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
        Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"
        Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
        Label21.Text = "Axis " & intChoiceAxisNo2 & ":"
        Frame9.Text = "Axis " & intChoiceAxisNo1
        Frame2.Text = "Axis " & intChoiceAxisNo2
	End Sub

	''' <summary>
	''' Stores a numeric entry as panel 1's start velocity. Non-numeric text is replaced by the
	''' stored value, which raises this event again with numeric text and stores the same number.
	''' </summary>
	Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo expErrHandler
		' Ignores text written by DisplayData.
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Start_Velocity_1.Text) = True Then
            Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
		Else
            Start_Velocity_1.Text = Single_axis_move_speed_min(intChoiceAxisNo1)
		End If
		Exit Sub
' Reached when the conversion fails, for example on a number too large for Double; the stored
' value is left unchanged.
expErrHandler:
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
End Class
