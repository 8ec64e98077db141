' Starts and stops moves on two separately chosen motion axes from a Windows form, either one axis
' at a time or as a combined XY move. Each side's Up and Down buttons lock that side's controls
' and call stratmove with the side index (0 or 1) and a direction flag (1 for Up, 0 for Down).
' Each side's Stop button halts that side's axis and unlocks the controls again. stratmove reads
' the per-axis Single_axis_move_* settings and either starts a B_8164 move directly or, when the
' axis has a nonzero repeat mode, sets go flags that Thread_0 and Thread_1 read; Load starts both
' threads. intChoiceCardNo and intChoiceAxisNo are shared scratch values that the Next_ handlers
' and the XY branch overwrite before they use them. The Next_ handlers do nothing until Load has
' finished and set IsInitializing to True.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate64
	Inherits System.Windows.Forms.Form

#Region "Windows Form 設計工具產生的程式碼 "
	''' <summary>
	''' Side 2 controls, declared apart from side 1's; each side has its own Up, Down, Next_Axis and
	''' Next_Card buttons, its own mode combo and its own velocity box, while cbo_Operation_Mode,
	''' Save_Config and Close_Renamed are shared by both sides.
	''' </summary>
	Public WithEvents cmd_GO_UP_2 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_DOWN_2 As System.Windows.Forms.Button
	Public WithEvents Next_Axis_2 As System.Windows.Forms.Button
	Public WithEvents Next_Card_2 As System.Windows.Forms.Button
	Public WithEvents cbo_Operation_Mode_2 As System.Windows.Forms.ComboBox
	Public WithEvents Maximum_Velocity_2 As System.Windows.Forms.TextBox
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
	Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
#End Region

#Region "Upgrade Support "
	''' <summary>
	''' Returns one shared form instance. A new form is built on first use or after the old one is
	''' disposed, and m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As twoaxisoperate64
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New twoaxisoperate64()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As twoaxisoperate64)
			' The setter replaces the cached instance as given, so a later Get returns it unless
			' it has been disposed.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	''' <summary>
	''' Load sets this to True only as its last step, after both threads have started. The Next_
	''' handlers test it and return at once while it is False.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			Return m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	''' <summary>
	''' Locks side 1's selection buttons, the shared mode combo, Save_Config and Close_Renamed so
	''' that the axis choice and configuration cannot change while the move starts. Only
	''' cmd_STOP_1_Click enables them again, and this also holds when stratmove returns early with a
	''' message box.
	''' </summary>
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' Side 0, plus = 1: a single-axis move to abs1, or by +rel, on intChoiceAxisNo1; in XY
		' mode the combined positive move.
		stratmove(0, 1)
	End Sub
	
	''' <summary>
	''' Moves side 2 to another axis. The side 2 choice is copied into the shared intChoiceCardNo
	''' and intChoiceAxisNo, which NextCoiceAxisNo advances, and the result is written back into the
	''' side 2 variables.
	''' </summary>
	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
		If (Not DefInstance.IsInitializing) Then
			Exit Sub
		End If
		' para_flag stays 1 while the choice changes and DisplayData refreshes, and is reset to 0
		' at the end, the same way Load and Next_Card_2_Click do it.
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextCoiceAxisNo(CARDS_PCI_8164_Status)
		' When the advance lands on the card and axis that side 1 already holds, it advances once
		' more so that the two sides do not start on the same axis.
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
			NextCoiceAxisNo(CARDS_PCI_8164_Status)
		End If
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		DisplayData()
		para_flag = 0
	End Sub
	
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		' Clears in_move and Thread0_go before stopping the axis, so that stratmove's "In repreat
		' mode moving" check no longer blocks side 0 and the repeat cycle's go flag is off.
		in_move(0) = 0
		Thread0_go = 0
		' A motion_done result of exactly 14 takes B_8164_emg_stop. Any other result takes
		' B_8164_sd_stop with the axis's configured deceleration time, so the axis ramps down over
		' Single_axis_move_time_dec.
		If B_8164_motion_done(intChoiceAxisNo1) = 14 Then
			B_8164_emg_stop(intChoiceAxisNo1)
		Else
			B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
		End If
		Next_Card_1.Enabled = True
		' Next_Axis_1 is enabled again only in single-axis mode (index 0). Every other control on
		' this side is enabled again in both modes.
		If cbo_Operation_Mode.SelectedIndex = 0 Then
			Next_Axis_1.Enabled = True
		End If
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		cbo_Operation_Mode.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	''' <summary>
	''' Mirrors cmd_GO_UP_1_Click with plus = 0, so stratmove uses abs2 or the negated relative
	''' distance.
	''' </summary>
	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
		
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		stratmove(0, 0)
	End Sub
	
	''' <summary>
	''' Side 1 Down: locks side 2's controls and the shared controls, then calls stratmove(1, 0);
	''' only cmd_STOP_2_Click enables them again.
	''' </summary>
	Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
		
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		stratmove(1, 0)
	End Sub
	
	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		' Same stop sequence as side 1, but for in_move(1), Thread1_go and intChoiceAxisNo2.
		' Unlike the side 1 stop, it enables Next_Axis_2 again whatever the operation mode.
		in_move(1) = 0
		Thread1_go = 0
		If B_8164_motion_done(intChoiceAxisNo2) = 14 Then
			B_8164_emg_stop(intChoiceAxisNo2)
		Else
			B_8164_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
		End If
		Next_Card_2.Enabled = True
		Next_Axis_2.Enabled = True
		Frame8.Enabled = True
		cmd_GO_UP_2.Enabled = True
		cmd_GO_DOWN_2.Enabled = True
		cbo_Operation_Mode.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	''' <summary>
	''' Side 1 Up: locks side 2's controls and the shared controls, then calls stratmove(1, 1).
	''' </summary>
	Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
		
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		cbo_Operation_Mode.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		stratmove(1, 1)
	End Sub
	
	''' <summary>
	''' Same steps as Next_Axis_2_Click, but it advances with NextChoiceCardNo. A result equal to
	''' side 1's card and axis is advanced once more.
	''' </summary>
	Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
		If (Not DefInstance.IsInitializing) Then
			Exit Sub
		End If
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextChoiceCardNo(CARDS_PCI_8164_Status)
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
			NextChoiceCardNo(CARDS_PCI_8164_Status)
		End If
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		DisplayData()
		para_flag = 0
	End Sub
	
	Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Blocks the UI thread for one second before any setup runs.
		System.Threading.Thread.Sleep(1000)
		' Both sides default to combo index 1, so stratmove takes the relative-distance branches.
		' The shared mode defaults to index 0, which is single-axis.
		cbo_Operation_Mode_1.SelectedIndex = 1
		cbo_Operation_Mode_2.SelectedIndex = 1
		cbo_Operation_Mode.SelectedIndex = 0
		' Both sides start on the last card. Side 1 takes that card's first axis and side 2 the
		' next one, because the axis number is the card index times four plus an offset. For
		' example, if MAX_CARDS_PCI_8164 were 2, the axes would be 4 and 5.
		intChoiceCardNo1 = MAX_CARDS_PCI_8164 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8164 - 1) * 4
		intChoiceCardNo2 = MAX_CARDS_PCI_8164 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8164 - 1) * 4 + 1
		' Load_Config64 runs after the defaults above and before DisplayData, so the display
		' reflects whatever it loads.
		Load_Config64()
		para_flag = 1
		DisplayData()
		' The chart range comes from the axis whose velocity box shows the larger value. For
		' example, with "300" in box 1 and "200" in box 2, axis 1's Single_axis_move_speed_max is
		' used; equal values choose axis 2. CDbl raises an exception if either box text is not
		' numeric.
		If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
			DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
		Else
			DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
		End If
		para_flag = 0
		' The threads start before IsInitializing is set, so they are already running when the
		' Next_ handlers become active.
		Thread_0.Start()
		Thread_1.Start()
		DefInstance.IsInitializing = True
	End Sub
	
	''' <summary>
	''' Index selects the side (0 = axis 1 controls, 1 = axis 2 controls) and plus selects the
	''' direction (1 = Up, anything else = Down). In single-axis mode the side's axis and mode are
	''' stored in intChoiceAxisNoa(Index) and intSelectedIndexa(Index); all other parameters come
	''' from the Single_axis_move_* arrays at that axis number.
	''' </summary>
	Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		Dim currentPos As Double
		Dim intSelectedMode As Integer
		Dim target_pos As Double
		If cbo_Operation_Mode.SelectedIndex = 0 Then
			If Index = 0 Then
				intChoiceAxisNoa(Index) = intChoiceAxisNo1
				intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
			Else
				intChoiceAxisNoa(Index) = intChoiceAxisNo2
				intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
			End If
			' Any nonzero motion_done result counts as not ready. The method then shows a message
			' and returns before any flag or move changes.
			If B_8164_motion_done(intChoiceAxisNoa(Index)) <> 0 Then
				MsgBox("Axis is Not Ready or In moving")
				Exit Sub
			End If
			' in_move(Index) stays 1 from the start of a repeat cycle until that side's Stop
			' handler clears it, so a second start on the same side is refused.
			If in_move(Index) <> 0 Then
				MsgBox("In repreat mode moving")
				Exit Sub
			End If
			' Up with mode 0 moves to the first absolute position, Single_axis_move_position_abs1.
			' Up with mode 1 moves by +Single_axis_move_position_rel.
			If plus = 1 Then
				If intSelectedIndexa(Index) = 0 Then
					' Repeat mode 0 starts one move here. Profile 0 uses the ta/tr calls, which
					' take only acceleration and deceleration times; any other profile uses the
					' sa/sr calls, which also take s_vsacc and s_vsdec.
					If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
							B_8164_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							' move_direction is derived after the start, from the target the
							' controller reports compared with the current position. For example,
							' target 1000 and current 0 give +1; a target equal to the current
							' position gives -1.
							B_8164_get_target_pos(intChoiceAxisNoa(Index), target_pos)
							B_8164_get_position(intChoiceAxisNoa(Index), currentPos)
							If target_pos > currentPos Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							B_8164_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs1(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
							B_8164_get_target_pos(intChoiceAxisNoa(Index), target_pos)
							B_8164_get_position(intChoiceAxisNoa(Index), currentPos)
							If target_pos > currentPos Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						' In repeat mode no move starts here. The go flag and plus for this side's
						' thread are written first, and in_move is set to 1 last, after both.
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
							B_8164_start_tr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							' For relative moves the direction follows the sign of the stored
							' distance. For example, rel 500 gives +1, and rel 0 or a negative
							' value gives -1.
							If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							B_8164_start_sr_move(intChoiceAxisNoa(Index), Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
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
				' Down with mode 0 moves to the second absolute position,
				' Single_axis_move_position_abs2. Otherwise the branches match the Up side.
				If intSelectedIndexa(Index) = 0 Then
					If Single_axis_move_repeat_mode(intChoiceAxisNoa(Index)) = 0 Then
						If Single_axis_move_profile(intChoiceAxisNoa(Index)) = 0 Then
							B_8164_start_ta_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							B_8164_get_target_pos(intChoiceAxisNoa(Index), target_pos)
							B_8164_get_position(intChoiceAxisNoa(Index), currentPos)
							If target_pos > currentPos Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							B_8164_start_sa_move(intChoiceAxisNoa(Index), Single_axis_move_position_abs2(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
							B_8164_get_target_pos(intChoiceAxisNoa(Index), target_pos)
							B_8164_get_position(intChoiceAxisNoa(Index), currentPos)
							If target_pos > currentPos Then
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
							' Down negates the relative distance, and the direction is flipped to
							' match. For example, rel 500 moves by -500 and records -1, while rel
							' 0 records +1.
							B_8164_start_tr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)))
							If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						Else
							B_8164_start_sr_move(intChoiceAxisNoa(Index), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(Index)), Single_axis_move_speed_min(intChoiceAxisNoa(Index)), Single_axis_move_speed_max(intChoiceAxisNoa(Index)), Single_axis_move_time_acc(intChoiceAxisNoa(Index)), Single_axis_move_time_dec(intChoiceAxisNoa(Index)), Single_axis_move_s_vsacc(intChoiceAxisNoa(Index)), Single_axis_move_s_vsdec(intChoiceAxisNoa(Index)))
							If Single_axis_move_position_rel(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						End If
					Else
						' The repeat path for Down matches Up, except that Thread0_plus or
						' Thread1_plus receives the Down value of plus.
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
		ElseIf cbo_Operation_Mode.SelectedIndex = 1 Then
			' XY mode needs both axes idle and neither side's repeat cycle running.
			If B_8164_motion_done(intChoiceAxisNo1) <> 0 Then
				MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
				Exit Sub
			End If
			If B_8164_motion_done(intChoiceAxisNo2) <> 0 Then
				MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
				Exit Sub
			End If
			If in_move(0) <> 0 Or in_move(1) <> 0 Then
				MsgBox("In repreat mode moving")
				Exit Sub
			End If
			' The XY move runs on side 1's card, and side 1's combo, profile, speeds and times
			' apply to both axes; side 2 adds only its axis's relative distance. The shared
			' intChoiceCardNo and intChoiceAxisNo are overwritten here. Repeat mode is not
			' consulted, so XY never raises the thread flags.
			intChoiceCardNo = intChoiceCardNo1
			intChoiceAxisNo = intChoiceAxisNo1
			intSelectedMode = cbo_Operation_Mode_1.SelectedIndex
			If plus = 1 Then
				If intSelectedMode = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						' Both axes' Single_axis_move_position_rel values are passed as the X and
						' Y arguments in this branch, and the Down branch for mode 0 passes the
						' same values. Each axis's direction is then derived from its reported
						' target and current position.
						B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						B_8164_get_target_pos(intChoiceAxisNo1, target_pos)
						B_8164_get_position(intChoiceAxisNo1, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = -1
						End If
						B_8164_get_target_pos(intChoiceAxisNo2, target_pos)
						B_8164_get_position(intChoiceAxisNo2, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = -1
						End If
					Else
						B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						B_8164_get_target_pos(intChoiceAxisNo1, target_pos)
						B_8164_get_position(intChoiceAxisNo1, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = -1
						End If
						B_8164_get_target_pos(intChoiceAxisNo2, target_pos)
						B_8164_get_position(intChoiceAxisNo2, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = -1
						End If
					End If
				ElseIf intSelectedMode = 1 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						' Up with mode 1 passes both relative distances unchanged. Each axis's
						' direction follows the sign of its own distance, so rel 300 and rel -200
						' give +1 and -1.
						B_8164_start_tr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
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
						B_8164_start_sr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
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
				' The Down XY branch for mode 0 issues the same calls with the same arguments as
				' the Up branch for mode 0, so only the measured target and current positions set
				' the directions.
				If intSelectedMode = 0 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						B_8164_get_target_pos(intChoiceAxisNo1, target_pos)
						B_8164_get_position(intChoiceAxisNo1, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = -1
						End If
						B_8164_get_target_pos(intChoiceAxisNo2, target_pos)
						B_8164_get_position(intChoiceAxisNo2, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = -1
						End If
					Else
						B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						B_8164_get_target_pos(intChoiceAxisNo1, target_pos)
						B_8164_get_position(intChoiceAxisNo1, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = -1
						End If
						B_8164_get_target_pos(intChoiceAxisNo2, target_pos)
						B_8164_get_position(intChoiceAxisNo2, currentPos)
						If target_pos > currentPos Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = -1
						End If
					End If
				ElseIf intSelectedMode = 1 Then
					If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
						' Down with mode 1 negates both distances, and each direction is flipped.
						' For example, rel 300 and rel -200 move by -300 and +200 and record -1
						' and +1.
						B_8164_start_tr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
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
						' Same negation and direction rule as the branch above, using the call
						' that also takes s_vsacc and s_vsdec.
						B_8164_start_sr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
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
End Class
