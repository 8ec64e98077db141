' Drives two motion axes side by side from one form: each panel picks a card and axis, shows and
' edits that axis's stored move parameters, and starts or stops moves on it. The GO buttons lock
' their panel and call stratmove, which either commands a single move through the B_8102 calls or,
' in repeat mode, only raises the Thread0/Thread1 go flags. Timer1_Tick polls both axes for I/O
' bits, speed, position and motion status, and unlocks a panel once a non-repeat move is done. The
' form-level flags order these steps: para_flag = 1 stops field handlers from writing back while
' DisplayData fills the fields, and IsInitializing only turns True at the end of Load, so handlers
' that test it do nothing before then.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate02
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    ''' <summary>
    ''' Returns one shared form instance. It builds a new one when none exists or the old one has
    ''' been disposed, so callers always get a live form.
    ''' </summary>
    Public Shared Property DefInstance() As twoaxisoperate02
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' m_InitializingDefInstance stays True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New twoaxisoperate02()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As twoaxisoperate02)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Load sets this to True as its last step. Click handlers, the timer and the field handlers
    ''' all exit while it is False, so in effect it means "load has finished".
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property
#End Region

	''' <summary>
	''' Locks every control of panel 1 that could change the axis or the config before the move
	''' starts. Timer1_Tick or cmd_STOP_1 unlocks them again.
	''' </summary>
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' Index 0 selects panel 1's axis, and plus 1 selects the positive target (abs1 or
		' +distance).
		stratmove(0, 1)
	End Sub
	
	''' <summary>
	''' Steps panel 2 to the next axis. It works through the shared intChoiceCardNo/intChoiceAxisNo
	''' pair, because NextCoiceAxisNo reads and updates those variables.
	''' </summary>
	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		
		' Holds the field TextChanged handlers off while DisplayData rewrites every field.
		para_flag = 1
		
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextCoiceAxisNo(CARDS_PCI_8102_Status)
		
		' If the step lands on the axis that panel 1 already shows, it steps once more, so the two
		' panels do not drive the same axis.
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then NextCoiceAxisNo(CARDS_PCI_8102_Status)
		
		' Copies the result back, since the shared pair is reused by panel 1 and by the card
		' stepping handlers.
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Stops panel 1. Clearing in_move(0) and Thread0_go first lets stratmove accept a new start on
	''' this panel.
	''' </summary>
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		in_move(0) = 0 'if STOP then in_move(Index) = 0
		Thread0_go = 0
		
		' When motion_done reports 14, the axis gets an emergency stop. Any other value gets a
		' slowing stop that uses the axis's stored deceleration time.
		If B_8102_motion_done(intChoiceAxisNo1) = 14 Then
			B_8102_emg_stop(intChoiceAxisNo1)
		Else
			B_8102_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
		End If
		
		' Unlocks panel 1 right away, whether the stop was an emergency stop or a slowing one.
		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	''' <summary>
	''' Same locking as GO UP. plus = 0 selects the abs2 target, or the negated distance.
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
	''' Locks panel 2 and starts its axis in the negative direction.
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
	''' Panel 2 version of the stop: it clears in_move(1) and Thread1_go, then chooses between an
	''' emergency stop and a slowing stop.
	''' </summary>
	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		in_move(1) = 0 'if STOP then in_move(Index) = 0
		Thread1_go = 0
		
		If B_8102_motion_done(intChoiceAxisNo2) = 14 Then
			B_8102_emg_stop(intChoiceAxisNo2)
		Else
			B_8102_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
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
		
		stratmove(1, 1)
	End Sub
	
	''' <summary>
	''' Steps panel 2 to the next card. It uses the same shared variable handoff and the same
	''' collision skip as Next_Axis_2_Click.
	''' </summary>
	Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		
		para_flag = 1
		'Second axis of two axes operate
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextChoiceCardNo(CARDS_PCI_8102_Status)
		
		' A second step is taken only when the new card and axis match panel 1 exactly.
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then NextChoiceCardNo(CARDS_PCI_8102_Status)
		
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
    ''' <summary>
    ''' Picks the default axes, loads the config, fills the form, sets the chart range and starts
    ''' both worker threads. Only after that does it enable the handlers through IsInitializing.
    ''' </summary>
    Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Index 1 puts both panels in relative (distance) mode. stratmove treats index 0 as
        ' absolute.
        cbo_Operation_Mode_1.SelectedIndex = 1
        cbo_Operation_Mode_2.SelectedIndex = 1
        ' Both panels start on the last card, on its two adjacent axes. For example, with the
        ' constant at 2 the panels show card 1, axes 2 and 3.
        intChoiceCardNo1 = MAX_CARDS_PCI_8102 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8102 - 1) * 2
        intChoiceCardNo2 = MAX_CARDS_PCI_8102 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8102 - 1) * 2 + 1
        Call Load_Config02()
        ' The field handlers exit while this is 1, so filling the fields does not write back into
        ' the stored settings.
        para_flag = 1
        Call DisplayData()
        ' Sizes the chart to the larger maximum velocity of the two axes, so both speed traces
        ' fit.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        para_flag = 0
        Thread_0.Start()  'Create 1st thread to motion and caintuslly check io status
        Thread_1.Start()  'Create 2nd thread to motion

        ' Set last so that no click, timer tick or field handler runs before setup is complete.
        DefInstance.IsInitializing = True

    End Sub

    ''' <summary>
    ''' Starts one move for a panel. Index 0 or 1 picks the panel's axis and mode combo, and plus 1
    ''' or 0 picks the direction. A mode index other than 0 or 1 does nothing. intChoiceAxisNoa and
    ''' intSelectedIndexa keep the axis and mode per panel so that the repeat-mode flags refer to
    ''' the right entries.
    ''' </summary>
    Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		'Index--> 0=The command of Axis(ChoiceAxisNo1) from Card(ChoiceCardNo1)
		'Index--> 1=The command of Axis(ChoiceAxisNo2) from Card(ChoiceCardNo2)
		'plus---->the Move direction  1=Positive  0=Negative
		
		If Index = 0 Then
			intChoiceAxisNoa(Index) = intChoiceAxisNo1
			intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
		Else
			intChoiceAxisNoa(Index) = intChoiceAxisNo2
			intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
		End If
		
		' Any non-zero motion_done result means the axis is busy or not ready. The move is refused
		' and the decoded status is shown.
		io_sts = B_8102_motion_done(intChoiceAxisNoa(Index))
		
		If io_sts Then
			MsgBox("Axis " & CStr(intChoiceAxisNoa(Index)) & " is Not Ready or In moving:" & Check_io_sts(io_sts))
			Exit Sub
		End If
		
		' A repeat run still active on this panel also blocks a new start, until Stop clears
		' in_move.
		If in_move(Index) Then
			MsgBox("In repreat mode moving")
			Exit Sub
		End If
		
		Dim Cur_pos As Double
		Dim Targ_pos As Double
		
		' Every branch below records move_direction for the axis. Timer1_Tick multiplies the
		' unsigned speed by it to plot a signed velocity.
		If plus = 1 Then
			If intSelectedIndexa(Index) = 0 Then '0 is absolute
				If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then 'repeat mode 1=true  0=false
					If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
						B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
						' In absolute mode the direction is not known beforehand. Target and
						' current position are read after the start and compared, so a target
						' equal to the current position counts as -1.
						B_8102_get_target_pos(intChoiceAxisNoa(Index), Targ_pos)
						B_8102_get_position(intChoiceAxisNoa(Index), Cur_pos)
						If Targ_pos > Cur_pos Then
							move_direction(intChoiceAxisNoa(Index)) = 1
						Else
							move_direction(intChoiceAxisNoa(Index)) = -1
						End If
					Else
						B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
						B_8102_get_target_pos(intChoiceAxisNoa(Index), Targ_pos)
						B_8102_get_position(intChoiceAxisNoa(Index), Cur_pos)
						If Targ_pos > Cur_pos Then
							move_direction(intChoiceAxisNoa(Index)) = 1
						Else
							move_direction(intChoiceAxisNoa(Index)) = -1
						End If
					End If
				Else '...............................................Repeat mode is enabled
					' In repeat mode nothing is sent to the card here. Only the go flag and
					' direction for this panel's thread are set, and in_move ends at 1 to block
					' further starts.
					in_move(Index) = 0
					
					If Index = 0 Then ' Axis selected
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
						B_8102_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
						' In relative mode the direction follows the sign of the distance. For
						' example, a distance of 500 gives 1, while 0 or a negative distance gives
						' -1.
						If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
							move_direction(intChoiceAxisNoa(Index)) = 1
						Else
							move_direction(intChoiceAxisNoa(Index)) = -1
						End If
					Else
						B_8102_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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
		Else 'Plus=0
			' The negative direction uses the second absolute target, abs2, in place of abs1.
			If intSelectedIndexa(Index) = 0 Then
				If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
					If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
						B_8102_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
						B_8102_get_target_pos(intChoiceAxisNoa(Index), Targ_pos)
						B_8102_get_position(intChoiceAxisNoa(Index), Cur_pos)
						If Targ_pos > Cur_pos Then
							move_direction(intChoiceAxisNoa(Index)) = 1
						Else
							move_direction(intChoiceAxisNoa(Index)) = -1
						End If
					Else
						B_8102_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
						B_8102_get_target_pos(intChoiceAxisNoa(Index), Targ_pos)
						B_8102_get_position(intChoiceAxisNoa(Index), Cur_pos)
						If Targ_pos > Cur_pos Then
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
						' The negative direction negates the stored distance. For example, 1000
						' moves by -1000 and records -1, and -200 moves by +200 and records 1.
						B_8102_start_tr_move(intChoiceAxisNoa(Index), - 1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
						If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
							move_direction(intChoiceAxisNoa(Index)) = -1
						Else
							move_direction(intChoiceAxisNoa(Index)) = 1
						End If
					Else
						B_8102_start_sr_move(intChoiceAxisNoa(Index), - 1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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
		
	End Sub
	
    ''' <summary>
    ''' Polls both selected axes on every tick and updates the I/O lamps, speed readouts, chart,
    ''' positions and motion status.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim pos As Integer
        Dim sts As Integer
        Dim vel As Double

        On Error GoTo ErrHandler

        ' Does nothing unless the selected card type is PCI-8102.
        If Not ChoiceCardType = "PCI-8102" Then Exit Sub

        If DefInstance.IsInitializing Then

            ' Skips the tick while bolInRWData is set. timer1go stops a tick from overlapping with
            ' one that is still running.
            If Not bolInRWData Then
                If timer1go Then
                    Exit Sub
                Else
                    timer1go = True
                    'The IO status of 1st axis
                    B_8102_get_io_status(intChoiceAxisNo1, sts)
                    ' The I/O bits map to lamps in reverse order: value 1 goes to state 14, and
                    ' 16384 goes to state 0. For example, sts = 33 lights states 14 and 9.
                    DBoolean5.SetState(14, 1 And sts)
                    DBoolean5.SetState(13, 2 And sts)
                    DBoolean5.SetState(12, 4 And sts)
                    DBoolean5.SetState(11, 8 And sts)
                    DBoolean5.SetState(10, 16 And sts)
                    DBoolean5.SetState(9, 32 And sts) 'EZ
                    DBoolean5.SetState(8, 64 And sts) 'Alarm
                    DBoolean5.SetState(7, 128 And sts)
                    DBoolean5.SetState(6, 256 And sts)
                    DBoolean5.SetState(5, 512 And sts)
                    DBoolean5.SetState(4, 1024 And sts)
                    DBoolean5.SetState(3, 2048 And sts)
                    DBoolean5.SetState(2, 4096 And sts)
                    DBoolean5.SetState(1, 8192 And sts)
                    DBoolean5.SetState(0, 16384 And sts)
                    'The IO status of 2nd axis
                    B_8102_get_io_status(intChoiceAxisNo2, sts)
                    DBoolean8.SetState(14, 1 And sts)
                    DBoolean8.SetState(13, 2 And sts)
                    DBoolean8.SetState(12, 4 And sts)
                    DBoolean8.SetState(11, 8 And sts)
                    DBoolean8.SetState(10, 16 And sts)
                    DBoolean8.SetState(9, 32 And sts) 'EZ
                    DBoolean8.SetState(8, 64 And sts) 'Alarm
                    DBoolean8.SetState(7, 128 And sts)
                    DBoolean8.SetState(6, 256 And sts)
                    DBoolean8.SetState(5, 512 And sts)
                    DBoolean8.SetState(4, 1024 And sts)
                    DBoolean8.SetState(3, 2048 And sts)
                    DBoolean8.SetState(2, 4096 And sts)
                    DBoolean8.SetState(1, 8192 And sts)
                    DBoolean8.SetState(0, 16384 And sts)

                    'The velocity of 1st/2nd  axis
                    B_8102_get_current_speed(intChoiceAxisNo1, vel)
                    ' The unsigned speed is multiplied by the direction that stratmove recorded.
                    ' For example, speed 5000 with direction -1 is shown and plotted as -5000.
                    velcityarray(0) = vel * move_direction(intChoiceAxisNo1)

                    Show_Vel_1.Text = velcityarray(0)

                    B_8102_get_current_speed(intChoiceAxisNo2, vel)
                    velcityarray(1) = vel * move_direction(intChoiceAxisNo2)

                    Show_Vel_2.Text = velcityarray(1)

                    ' Sends both signed speeds as one two-value sample to the chart.
                    DChart1.PlotCharts(velcityarray, 2)

                    'The position of 1st/2nd  axis
                    B_8102_get_position(intChoiceAxisNo1, pos)
                    Command_Position_1.Text = Str(pos)

                    B_8102_get_position(intChoiceAxisNo2, pos)
                    Command_Position_2.Text = Str(pos)

                    ' Reads the motion status again for display. Values are decoded into text
                    ' through Check_io_sts.
                    sts = B_8102_motion_done(intChoiceAxisNo1)
                    txtMostat1.Text = Check_io_sts(sts)

                    sts = B_8102_motion_done(intChoiceAxisNo2)
                    txtMostat2.Text = Check_io_sts(sts)

                    'Enable Next button after Axis is stop (Repeatly Mode)
                    If Repeat_Mode_OFF_1.Checked AndAlso (B_8102_motion_done(intChoiceAxisNo1) = 0 And Not Frame6.Enabled) Then
                        ' Panel 1 is unlocked only in non-repeat mode, only once the axis reports
                        ' 0, and only if the panel is still locked. This is how a single move
                        ' releases the controls that the GO button disabled.
                        Next_Card_1.Enabled = True
                        Next_Axis_1.Enabled = True
                        Frame6.Enabled = True
                        cmd_GO_UP_1.Enabled = True
                        cmd_GO_DOWN_1.Enabled = True
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If

                    'Enable Next button after Axis is stop (Repeatly Mode)
                    If Repeat_Mode_OFF_2.Checked AndAlso (B_8102_motion_done(intChoiceAxisNo2) = 0 And Not Frame8.Enabled) Then
                        ' Same unlock rule for panel 2, tied to Frame8 being disabled.
                        Next_Card_2.Enabled = True
                        Next_Axis_2.Enabled = True
                        Frame8.Enabled = True
                        cmd_GO_UP_2.Enabled = True
                        cmd_GO_DOWN_2.Enabled = True
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If

                    ' Clears the guard so the next tick can poll.
                    timer1go = False
                End If

            End If

        End If

        Exit Sub

ErrHandler:

        ' A failed call also clears the guard. Without this, every later tick would exit at the
        ' timer1go check.
        timer1go = False

    End Sub

    ''' <summary>
    ''' Copies the stored settings of both selected axes into the form's fields, radio buttons and
    ''' captions. Callers set para_flag to 1 around it so the field handlers do not store the values
    ''' back.
    ''' </summary>
    Private Sub DisplayData()
        ' The numeric flags are assigned to Checked directly. Option Strict Off allows this: 0
        ' means unchecked and any non-zero value means checked.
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
        ' The stored delay is divided by 1000 for display. For example, 1500 shows as 1.5.
        Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)

        ' The S-curve acceleration fields are editable only when profile is non-zero. Profile 0 is
        ' the T-curve, which ignores them.
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then 'T=0, S=1
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If

        '^^^^^^^^^^^^^^^^^^^^ Tab2   Start ^^^^^^^^^^^^^^^^^^^^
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

        If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then 'T=0, S=1
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If
        '^^^^^^^^^^^^^^^^^^^^^^  Tab2 End ^^^^^^^^^^^^^^^^^^^^

        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        ' The captions carry the current card and axis numbers, so they must be refreshed whenever
        ' the selection changes.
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
    ''' Stores a typed start velocity for panel 1's axis. It ignores changes made before load
    ''' finishes and changes made by DisplayData.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        ' When para_flag is 1 the change comes from DisplayData, not from the user, so nothing is
        ' stored.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity_1.Text) = True Then
            Single_axis_move_speed_min(intChoiceAxisNo1) = Start_Velocity_1.Text
        Else
            ' Non-numeric text such as "abc" is replaced by the stored value. That replacement
            ' raises TextChanged again, which then stores the same value.
            Start_Velocity_1.Text = Single_axis_move_speed_min(intChoiceAxisNo1)
        End If
        Exit Sub
ErrHandler:
        ' Reached when the numeric text cannot be converted into the stored value. The stored
        ' setting keeps its previous value.
        MsgBox("Float Number required ")
    End Sub

End Class
