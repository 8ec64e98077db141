' Operator panel for jogging two motion axes at once, each shown in its own half of the form
' (panel 1 and panel 2). The GO buttons lock their panel's controls and call stratmove, which
' picks an absolute or relative, T- or S-profile move, or hands repeat moves to the worker-thread
' flags. Timer1 polls both axes for I/O bits, speed, position and motion status, and unlocks a
' panel once its move ends. The STOP buttons clear those flags and stop the axis. DisplayData
' copies the per-axis parameter arrays into the text boxes under para_flag = 1, so the TextChanged
' handlers do not write those values back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate54
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Public Shared Property DefInstance() As twoaxisoperate54
        Get
            ' The shared instance is created on first use, or again after the form has been
            ' disposed. m_InitializingDefInstance is True only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New twoaxisoperate54()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As twoaxisoperate54)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Event handlers here exit while this is False. Load sets it to True as its last step, so the
    ''' handlers only act once the form is fully set up.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property
#End Region
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		
		' Locks the selection, parameter frame, GO buttons, Save and Close while the axis moves.
		' Timer1_Tick (repeat mode off) or cmd_STOP_1 unlocks them again.
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
        ' Index 0 is panel 1 and plus = 1 is the up direction, so stratmove uses Position1_1
        ' (abs1) or +Distance.
        Call stratmove(0, 1)
	End Sub
	
	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click



        ' Ignores clicks that arrive before Load has finished.
        If DefInstance.IsInitializing = False Then Exit Sub


		' Keeps the TextChanged handlers from writing into the parameter arrays while DisplayData
		' refills the boxes.
		para_flag = 1
		' NextCoiceAxisNo works on the shared intChoiceCardNo/intChoiceAxisNo pair, so panel 2's
		' selection is loaded into it first.
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
        Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
		' If panel 2 landed on the axis panel 1 already shows, the step is taken once more so the
		' two panels do not drive the same axis.
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
            Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
		End If
		' Stores the result as panel 2's selection, which DisplayData and stratmove read.
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
        Call DisplayData()
		para_flag = 0

	End Sub
	
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		' Clearing in_move lets stratmove start a new move on this panel. Clearing Thread0_go
		' withdraws any repeat-mode request that stratmove set.
		in_move(0) = 0
		Thread0_go = 0
        ' When motion_done returns 14 the axis is stopped with emg_stop. Any other status gives a
        ' slowed stop using this axis's deceleration time.
        If (B_8154_motion_done(intChoiceAxisNo1) = 14) Then
            Call B_8154_emg_stop(intChoiceAxisNo1)
        Else
            Call B_8154_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        End If
		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		' Save_Config and Close_Renamed are shared with panel 2, so they are re-enabled here
		' whatever panel 2 is doing.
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
        ' Same lockout as GO UP; plus = 0 selects Position1_2 (abs2) or -Distance in stratmove.
        Call stratmove(0, 0)
	End Sub
	
	Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
		
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
        ' Index 1 selects panel 2's axis and mode combo; plus = 0 is the down direction.
        Call stratmove(1, 0)
	End Sub
	
	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		' Mirrors cmd_STOP_1 for panel 2, using in_move(1) and Thread1_go.
		in_move(1) = 0
		Thread1_go = 0
        If (B_8154_motion_done(intChoiceAxisNo2) = 14) Then
            Call B_8154_emg_stop(intChoiceAxisNo2)
        Else
            Call B_8154_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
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
        ' Panel 2, up direction.
        Call stratmove(1, 1)
	End Sub
	
	Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
		
		
        If DefInstance.IsInitializing = False Then Exit Sub


		' Same pattern as Next_Axis_2, but it calls NextChoiceCardNo on the shared selection and
		' repeats the call if the result collides with panel 1's card and axis.
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
        Call NextChoiceCardNo(CARDS_PCI_8154_Status)
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
            Call NextChoiceCardNo(CARDS_PCI_8154_Status)
		End If
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
        Call DisplayData()
		para_flag = 0
		
	End Sub
	
	Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Index 1 is the relative mode in stratmove, so both panels start in distance mode.
		cbo_Operation_Mode_1.SelectedIndex = 1
		cbo_Operation_Mode_2.SelectedIndex = 1
        ' Both panels start on the last card, on its first two axes. For example, if
        ' MAX_CARDS_PCI_8154 were 2, this gives card 1 with axes 4 and 5.
        intChoiceCardNo1 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo1 = (MAX_CARDS_PCI_8154 - 1) * 4
        intChoiceCardNo2 = MAX_CARDS_PCI_8154 - 1
        intChoiceAxisNo2 = (MAX_CARDS_PCI_8154 - 1) * 4 + 1
        ' The config has to be loaded before DisplayData, which reads the per-axis arrays for the
        ' chosen axes.
        Call Load_Config54()
		para_flag = 1



        Call DisplayData()
        ' Scales the chart to the larger of the two maximum velocities just shown, so both plotted
        ' traces fit.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
		para_flag = 0
		' The worker threads start only after selections and parameters are in place.
		Thread_0.Start()
		Thread_1.Start()

        ' Set last so handlers that fired while the boxes were filled above stayed inert.
        DefInstance.IsInitializing = True

	End Sub
	''' <summary>
	''' Index picks the panel (0 or 1) and plus the direction (1 up, 0 down). Both are passed ByRef
	''' but only read. Mode index 0 is absolute: abs1 for up, abs2 for down. Mode index 1 is
	''' relative: +rel for up, -rel for down. Profile 0 uses the T moves (ta/tr), and any other
	''' value uses the S moves (sa/sr) with the S-curve values added. A mode index other than 0 or 1
	''' starts nothing, but the status check at the end still runs.
	''' </summary>
	Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		Dim motionDone As Integer
		Dim CPosition As Double
		Dim TPosition As Double
		
		
		If (Index = 0) Then
			' The panel's axis and mode are copied into per-panel slots so the rest of the method
			' can use Index alone.
			intChoiceAxisNoa(Index) = intChoiceAxisNo1
			intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
		Else
			intChoiceAxisNoa(Index) = intChoiceAxisNo2
			intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
		End If
		
		' The status is read before any move is started, and is used only for the warning check at
		' the end.
		motionDone = B_8154_motion_done(intChoiceAxisNoa(Index))
		' A nonzero in_move means a repeat move is still flagged on this panel, so nothing is
		' started until STOP clears it.
		If (in_move(Index) = 0) Then
			If (plus = 1) Then
				If (intSelectedIndexa(Index) = 0) Then
					If (Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0) Then
						If (Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0) Then
                            B_8154_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            ' For an absolute move, the direction comes from comparing the target
                            ' with the position read just after the start. A target equal to the
                            ' current position gives -1.
                            B_8154_get_target_pos(intChoiceAxisNoa(Index), TPosition)
                            B_8154_get_position(intChoiceAxisNoa(Index), CPosition)
                            If TPosition > CPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
						Else
                            B_8154_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            B_8154_get_target_pos(intChoiceAxisNoa(Index), TPosition)
                            B_8154_get_position(intChoiceAxisNoa(Index), CPosition)
                            If TPosition > CPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
						End If
					Else
						' With repeat mode on, no move is started here. The go and plus flags are
						' set for the panel's thread, and in_move is set to 1, which blocks
						' further GO clicks on this panel.
						in_move(Index) = 0
						If (Index = 0) Then
							Thread0_go = 1
							Thread0_plus = plus
						Else
							Thread1_go = 1
							Thread1_plus = plus
						End If
						in_move(Index) = 1
					End If
					
				ElseIf (intSelectedIndexa(Index) = 1) Then 
					If (Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0) Then
						If (Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0) Then
							B_8154_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							
							' For a relative move, the sign of the distance gives the direction.
							' For example, rel = 500 gives +1, while rel = 0 or a negative value
							' gives -1.
							If (Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0) Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							B_8154_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
							
							If (Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0) Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						in_move(Index) = 0
						If (Index = 0) Then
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
				If (intSelectedIndexa(Index) = 0) Then
					If (Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0) Then
						If (Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0) Then
                            B_8154_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
                            B_8154_get_target_pos(intChoiceAxisNoa(Index), TPosition)
                            B_8154_get_position(intChoiceAxisNoa(Index), CPosition)
                            If TPosition > CPosition Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
						Else
                            B_8154_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
                            B_8154_get_target_pos(intChoiceAxisNoa(Index), TPosition)
							B_8154_get_position(intChoiceAxisNoa(Index), CPosition)
							If (TPosition > CPosition) Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						in_move(Index) = 0
						If (Index = 0) Then
							Thread0_go = 1
							Thread0_plus = plus
						Else
							Thread1_go = 1
							Thread1_plus = plus
						End If
						in_move(Index) = 1
					End If
					
				ElseIf (intSelectedIndexa(Index) = 1) Then 
					If (Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0) Then
						If (Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0) Then
                            ' Down in relative mode negates the distance, so the recorded
                            ' direction is flipped as well. For example, rel = 500 moves -500 and
                            ' records -1, while rel = 0 records +1.
                            B_8154_start_tr_move(intChoiceAxisNoa(Index), (-1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index))), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							If (Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0) Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						Else
                            B_8154_start_sr_move(intChoiceAxisNoa(Index), (-1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index))), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
							If (Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0) Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						End If
					Else
						in_move(Index) = 0
						If (Index = 0) Then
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
            ' After the move request, the I/O word is read into the shared io_sts.
            B_8154_get_io_status(intChoiceAxisNoa(Index), io_sts)
            ' A warning is shown in two cases: mask &H20 is clear while the earlier status was 17,
            ' or the mask is set while the status was 18. The status text comes from Check_io_sts.
            If ((((io_sts And &H20S) = 0) And (motionDone = 17)) Or (((io_sts And &H20S) > &H1S) And (motionDone = 18))) Then
                MsgBox("Axis " & Str(intChoiceAxisNoa(Index)) & " is Not Ready or In moving:" & Check_io_sts(motionDone)) 'stop occured, in moving, not enable
            End If
		Else
			MsgBox("In repreat mode moving") 'may no affect
			
		End If
	End Sub
	
	''' <summary>
	''' Refreshes both panels on each tick. It only runs for the PCI-8154 card type, after Load has
	''' finished, and while no config read or write is in progress (bolInRWData). timer1go blocks a
	''' tick from running while another is still in progress.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        Dim commandPos, t1_mostatus As Integer
        Dim vel As Double
        On Error GoTo ErrHandler

        If ChoiceCardType = "PCI-8154" Then

            If DefInstance.IsInitializing = False Then Exit Sub

			If bolInRWData = False Then 'If parameter data is(not) loading or saving , don nont read.
                ' timer1go must be reset on every exit from the guarded block. The normal path
                ' resets it at the end, and ErrHandler resets it after a failure. Without this,
                ' later ticks would never update the panel.
                If timer1go = False Then ' To protect on timer1 call on timer1               '6/dec/04
                    timer1go = True
					
					'2 card panel and panel 2

            B_8154_get_io_status(intChoiceAxisNo1, t1_mostatus)
            ' Lamp indexes run opposite to bit order: bit 0 lights lamp 14 and bit 14 lights lamp
            ' 0. SetState gets the masked value, so for t1_mostatus = 1024 only lamp 4 receives a
            ' nonzero value (1024), and every other lamp receives 0.
            DBoolean5.SetState(14, 1 And t1_mostatus) ' PIO Bit 7
            DBoolean5.SetState(13, 2 And t1_mostatus) ' PIO Bit 6
            DBoolean5.SetState(12, 4 And t1_mostatus) ' PIO Bit 5
            DBoolean5.SetState(11, 8 And t1_mostatus) ' PIO Bit 4
            DBoolean5.SetState(10, 16 And t1_mostatus) ' PIO Bit 3
            DBoolean5.SetState(9, 32 And t1_mostatus) ' PIO Bit 2
            DBoolean5.SetState(8, 64 And t1_mostatus) ' PIO Bit 1
            DBoolean5.SetState(7, 128 And t1_mostatus) ' PIO Bit 0
            DBoolean5.SetState(6, 256 And t1_mostatus) ' EL 
            DBoolean5.SetState(5, 512 And t1_mostatus) ' SD
            DBoolean5.SetState(4, 1024 And t1_mostatus) ' +LMT
            DBoolean5.SetState(3, 2048 And t1_mostatus) ' -LMT
            DBoolean5.SetState(2, 4096 And t1_mostatus) ' ALM
            DBoolean5.SetState(1, 8192 And t1_mostatus) ' IPOS
            DBoolean5.SetState(0, 16384 And t1_mostatus) ' ORG

            ' The t1_mostatus variable is reused for axis 2's I/O word and later for motion-status
            ' codes.
            B_8154_get_io_status(intChoiceAxisNo2, t1_mostatus)
            DBoolean8.SetState(14, 1 And t1_mostatus) ' PIO Bit 7
            DBoolean8.SetState(13, 2 And t1_mostatus) ' PIO Bit 6
            DBoolean8.SetState(12, 4 And t1_mostatus) ' PIO Bit 5
            DBoolean8.SetState(11, 8 And t1_mostatus) ' PIO Bit 4
            DBoolean8.SetState(10, 16 And t1_mostatus) ' PIO Bit 3
            DBoolean8.SetState(9, 32 And t1_mostatus) ' PIO Bit 2
            DBoolean8.SetState(8, 64 And t1_mostatus) ' PIO Bit 1
            DBoolean8.SetState(7, 128 And t1_mostatus) ' PIO Bit 0
            DBoolean8.SetState(6, 256 And t1_mostatus) ' EL 
            DBoolean8.SetState(5, 512 And t1_mostatus) ' SD
            DBoolean8.SetState(4, 1024 And t1_mostatus) ' +LMT
            DBoolean8.SetState(3, 2048 And t1_mostatus) ' -LMT
            DBoolean8.SetState(2, 4096 And t1_mostatus) ' ALM
            DBoolean8.SetState(1, 8192 And t1_mostatus) ' IPOS
            DBoolean8.SetState(0, 16384 And t1_mostatus) ' ORG

                    B_8154_get_current_speed(intChoiceAxisNo1, vel)
                    ' The driver's speed is multiplied by the move_direction that stratmove
                    ' recorded, so the chart shows moves in the down direction as negative.
                    velcityarray(0) = vel * move_direction(intChoiceAxisNo1)
                    Show_Vel_1.Text = CStr(velcityarray(0))
                    B_8154_get_current_speed(intChoiceAxisNo2, vel)
                    velcityarray(1) = vel * move_direction(intChoiceAxisNo2)
                    Show_Vel_2.Text = CStr(velcityarray(1))
                    ' Both panel speeds are plotted together as one sample of the two-trace chart.
                    DChart1.PlotCharts(velcityarray, 2)

                    ' Position is read into an Integer here, while stratmove reads it into a
                    ' Double.
                    B_8154_get_position(intChoiceAxisNo1, commandPos)
                    Command_Position_1.Text = Str(commandPos)
                    B_8154_get_position(intChoiceAxisNo2, commandPos)
                    Command_Position_2.Text = Str(commandPos)

                    t1_mostatus = B_8154_motion_done(intChoiceAxisNo1)
                    txtMostat1.Text = Check_io_sts(t1_mostatus)
                    t1_mostatus = B_8154_motion_done(intChoiceAxisNo2)
                    txtMostat2.Text = Check_io_sts(t1_mostatus)


					' Auto-unlock only applies with repeat mode off. A status of 0, or 16 through
					' 21, counts as finished. Checking that the frame is still disabled means the
					' controls are re-enabled once per move, not on every tick.
					If Repeat_Mode_OFF_1.Checked = True Then
						t1_mostatus = B_8154_motion_done(intChoiceAxisNo1)
						If (((t1_mostatus = 0) Or ((16 <= t1_mostatus) And (t1_mostatus <= 21))) And (Frame6.Enabled = False)) Then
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
                        t1_mostatus = B_8154_motion_done(intChoiceAxisNo2)
						If (((t1_mostatus = 0) Or ((16 <= t1_mostatus) And (t1_mostatus <= 21))) And (Frame8.Enabled = False)) Then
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
                End If
			End If
            
		End If

        ' Skips ErrHandler on the normal path.
        Exit Sub

' Errors are swallowed. Only the reentrancy flag is reset, so the next tick tries again.
ErrHandler:
        timer1go = False

    End Sub

    ''' <summary>
    ''' Copies panel 1's and panel 2's per-axis parameters into their controls and relabels the
    ''' frames, labels and reset buttons with the current card and axis numbers. Callers set
    ''' para_flag = 1 around it so the TextChanged handlers do not treat these writes as user edits.
    ''' </summary>
    Private Sub DisplayData()

            ' With Option Strict Off, the stored integer converts to a Boolean, so any nonzero
            ' mode checks the ON button and the OFF button gets the inverse.
            Repeat_Mode_ON_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo1)
            Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
            Vel_S_Curve_1.Checked = Single_axis_move_profile(intChoiceAxisNo1)
            Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
            grp_SVON_logic_A_1.Checked = SVON_logic(intChoiceAxisNo1)
            grp_SVON_logic_A_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo1))
            ' Str puts a leading space before non-negative numbers, for example " 500".
            Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
            Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))
            Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))
            Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
            Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
            T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
            T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
            S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
            S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
            ' The stored delay is shown divided by 1000. For example, 1500 is displayed as " 1.5".
            Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)

            ' The S-curve acceleration and deceleration boxes can only be edited when the axis
            ' uses the S profile (profile not 0).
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
            ' Frame and label captions are rebuilt each call so they follow Next Card / Next Axis
            ' changes.
            Frame6.Text = "Card " & CStr(intChoiceCardNo1) & " Axis " & CStr(intChoiceAxisNo1)
            Frame8.Text = "Card " & CStr(intChoiceCardNo2) & " Axis " & CStr(intChoiceAxisNo2)

            Label52.Text = "Card " & CStr(intChoiceCardNo1) & " Axis " & CStr(intChoiceAxisNo1) & " Motion status:"
            Label53.Text = "Card " & CStr(intChoiceCardNo2) & " Axis " & CStr(intChoiceAxisNo2) & " Motion status:"


            Button1.Text = "Axis" & CStr(intChoiceAxisNo1) & " Reset"
            Button2.Text = "Axis" & CStr(intChoiceAxisNo2) & " Reset"

            Label20.Text = "Axis " & CStr(intChoiceAxisNo1) & ":"
            Label21.Text = "Axis " & CStr(intChoiceAxisNo2) & ":"
            Frame9.Text = "Axis " & CStr(intChoiceAxisNo1)
            Frame2.Text = "Axis " & CStr(intChoiceAxisNo2)

    End Sub

    ''' <summary>
    ''' Writes an edited start velocity back into panel 1's axis parameters. Edits are ignored
    ''' before Load finishes and while para_flag = 1.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler

        If para_flag = 1 Then
            Exit Sub
        End If

        If IsNumeric(Start_Velocity_1.Text) Then
            ' Numeric text is converted implicitly into the array element.
            Single_axis_move_speed_min(intChoiceAxisNo1) = Start_Velocity_1.Text
        Else
            ' Non-numeric text is replaced with the stored value. Setting Text fires this handler
            ' again, which then passes IsNumeric and stores the same value.
            Start_Velocity_1.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo1))
        End If
        Exit Sub

' A failed conversion or store lands here and only shows a message. The array keeps its previous
' value.
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
End Class
