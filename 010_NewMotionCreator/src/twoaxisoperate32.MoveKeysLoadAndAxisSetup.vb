' Runs a two-sided motion form: side 1 and side 2 each keep their own chosen card and axis. On
' either side, the GO buttons lock that side's controls and start a move through stratmove, and
' STOP halts the axis and unlocks the controls. The load handler picks the two axes of the last
' card and loads the per-axis motion parameters from 8132.par, or sets defaults if the file is
' missing. It then pushes both axes' settings to the card through ConfigurateData1/2, sets the
' chart range and starts two worker threads. Every click handler does nothing until the load
' handler has set IsInitializing to True at its very end.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate32
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Shared Property DefInstance() As twoaxisoperate32
		Get
			' Creates the instance on first use, and again whenever the stored one has been
			' disposed. Otherwise every caller gets the same form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' m_InitializingDefInstance stays True only while the constructor runs, so code
				' reached from the constructor can tell it is being built through DefInstance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New twoaxisoperate32()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As twoaxisoperate32)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		' IsInitializing becomes True only as the last step of the load handler, so clicks before
		' loading has finished are ignored.
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If

		' Locks every side-1 control and the shared Save and Close buttons until cmd_STOP_1
		' unlocks them. Settings therefore cannot change while the axis moves.
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' The first argument picks the side (0 here, 1 in the side-2 handlers, matching the
		' in_move index). The second is 1 for the UP buttons and 0 for the DOWN buttons.
		stratmove(0, 1)
	End Sub

	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		para_flag = 1
		' NextCoiceAxisNo works on the shared intChoiceCardNo/intChoiceAxisNo, so side 2's
		' selection is copied in first and copied back out afterwards.
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		NextCoiceAxisNo(CARDS_PCI_8132_Status)
		' If the new choice equals side 1's card and axis, it advances once more, so the check
		' runs a single time.
		If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
			NextCoiceAxisNo(CARDS_PCI_8132_Status)
		End If
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo

		' Only side 2's axis is reprogrammed, and para_flag stays at 1 from before this call until
		' after the display refresh.
		ConfigurateData2()
		DisplayData()
		para_flag = 0
	End Sub

	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		' Clears side 1's moving flag and its repeat mode before the stop command, then re-enables
		' exactly the controls that the GO buttons disabled.
		in_move(0) = 0
		ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo1) = 0
		B_8132_v_stop(intChoiceAxisNo1, 0.1)
		switch1 = False
		switch2 = False

		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub

	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If

		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		stratmove(0, 0)
	End Sub

	Private Sub cmd_GO_DOWN_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_2.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If

		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		stratmove(1, 0)
	End Sub

	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		' Same as cmd_STOP_1 but for side 2: index 1 of in_move, side 2's axis, switch3/switch4
		' and the Frame8 group.
		in_move(1) = 0
		ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo2) = 0
		B_8132_v_stop(intChoiceAxisNo2, 0.1)
		switch3 = False
		switch4 = False

		Next_Card_2.Enabled = True
		Next_Axis_2.Enabled = True
		Frame8.Enabled = True
		cmd_GO_UP_2.Enabled = True
		cmd_GO_DOWN_2.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub

	Private Sub cmd_GO_UP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_2.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If

		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		stratmove(1, 1)
	End Sub

	Private Sub Next_Card_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_2.Click
		If Not (DefInstance.IsInitializing) Then
			Exit Sub
		End If
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		' Same pattern as Next_Axis_2_Click, but it steps the card instead of the axis. It also
		' skips one extra step if it lands on side 1's selection.
		NextChoiceCardNo(CARDS_PCI_8132_Status)
		If (intChoiceCardNo1 = intChoiceCardNo) And (intChoiceAxisNo1 = intChoiceAxisNo) Then
			NextChoiceCardNo(CARDS_PCI_8132_Status)
		End If
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo

		ConfigurateData2()
		DisplayData()
		para_flag = 0
	End Sub

	Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i, j As Byte
		cbo_Operation_Mode_1.SelectedIndex = 1
		cbo_Operation_Mode_2.SelectedIndex = 1
		' Both sides start on the last card, side 1 on its even axis and side 2 on the odd one.
		' For example, with 4 cards that is card 3, axes 6 and 7.
		intChoiceCardNo1 = MAX_CARDS_PCI_8132 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8132 - 1) * 2
		intChoiceCardNo2 = MAX_CARDS_PCI_8132 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8132 - 1) * 2 + 1
		' Load_Config32 runs before the parameter file is read, and ConfigurateData1/2 below use
		' the *_320 arrays.
		Load_Config32()
		DesFile = WinDir & "\8132.par"

		'UPGRADE_WARNING: Dir has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
		If Dir(DesFile) <> "" Then
			' Finally closes file 2 even if an Input fails. There is no Catch, so the error still
			' leaves the Load handler.
			FileOpen(2, DesFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
			Try
			' Each card holds 16 fields with two values each (axis i*2, then i*2+1). The read
			' order must match the order the file was written in, or every later value shifts.
			For i = 0 To MAX_PCI_CARDS - 1
				Input(2, Pos_Err_Range(i * 2 + 0))
				Input(2, Pos_Err_Range(i * 2 + 1))
				Input(2, Move_Mode(i * 2 + 0))
				Input(2, Move_Mode(i * 2 + 1))
				' Move_Mode is still read so the following fields stay aligned, but it is always
				' reset to 0 for both axes.
				Move_Mode(i * 2 + 0) = 0
				Move_Mode(i * 2 + 1) = 0
				Input(2, Repeat_Mode(i * 2 + 0))
				Input(2, Repeat_Mode(i * 2 + 1))
				Input(2, Curve_Mode(i * 2 + 0))
				Input(2, Curve_Mode(i * 2 + 1))
				Input(2, SVON_State(i * 2 + 0))
				Input(2, SVON_State(i * 2 + 1))
				Input(2, OM_Position1(i * 2 + 0))
				Input(2, OM_Position1(i * 2 + 1))
				Input(2, OM_Position2(i * 2 + 0))
				Input(2, OM_Position2(i * 2 + 1))
				Input(2, OM_Distance(i * 2 + 0))
				Input(2, OM_Distance(i * 2 + 1))
				Input(2, MP_Start_vel(i * 2 + 0))
				Input(2, MP_Start_vel(i * 2 + 1))
				Input(2, MP_Max_vel(i * 2 + 0))
				Input(2, MP_Max_vel(i * 2 + 1))
				Input(2, MP_Acceleration(i * 2 + 0))
				Input(2, MP_Acceleration(i * 2 + 1))
				Input(2, MP_Deceleration(i * 2 + 0))
				Input(2, MP_Deceleration(i * 2 + 1))
				Input(2, MP_S_Acceleration(i * 2 + 0))
				Input(2, MP_S_Acceleration(i * 2 + 1))
				Input(2, MP_S_Deceleration(i * 2 + 0))
				Input(2, MP_S_Deceleration(i * 2 + 1))
				Input(2, MP_Delay(i * 2 + 0))
				Input(2, MP_Delay(i * 2 + 1))
			Next i
			Finally
			FileClose(2)
			End Try
		Else
			' With no file, every axis gets zero motion values, cleared status, and SVON_State 1,
			' which makes ConfigurateData turn the servo on.
			For i = 0 To MAX_PCI_CARDS - 1
				For j = 0 To 1
					Pos_Err_Range(i * 2 + j) = 0.0#
					Move_Mode(i * 2 + j) = 0
					Repeat_Mode(i * 2 + j) = 0
					Curve_Mode(i * 2 + j) = 0
					SVON_State(i * 2 + j) = 1
					OM_Position1(i * 2 + j) = 0.0#
					OM_Position2(i * 2 + j) = 0.0#
					OM_Distance(i * 2 + j) = 0.0#
					MP_Start_vel(i * 2 + j) = 0.0#
					MP_Max_vel(i * 2 + j) = 0.0#
					MP_Acceleration(i * 2 + j) = 0.0#
					MP_Deceleration(i * 2 + j) = 0.0#
					MP_S_Acceleration(i * 2 + j) = 0.0#
					MP_S_Deceleration(i * 2 + j) = 0.0#
					MP_Delay(i * 2 + j) = 0.0#

					switch1 = False
					switch2 = False
					switch3 = False
					switch4 = False

					Motion_Status(i * 2 + j) = 0
					Interrupt_Status(i * 2 + j) = 0
				Next j
			Next i
		End If
		' para_flag is held at 1 while both axes are reprogrammed and displayed, and cleared once
		' the chart range is set.
		para_flag = 1
		ConfigurateData1()
		ConfigurateData2()
		DisplayData()

		' The chart is scaled to the axis whose text box shows the larger maximum velocity. For
		' example, 5000 against 3000 uses side 1's MP_Max_vel. CDbl throws if either box is not
		' numeric.
		If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
		Else
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
		End If
		para_flag = 0

		' The worker threads start before the flag is set, so they are running by the time the
		' buttons begin to respond.
		Thread_0.Start()
		Thread_1.Start()
		DefInstance.IsInitializing = True
	End Sub

	''' <summary>
	''' Writes side 1's stored settings to its axis: counter source, pulse modes, move ratio, home,
	''' slow-down, in-position, alarm, manual input and interrupt settings, then servo on/off.
	''' </summary>
	Private Sub ConfigurateData1()
		B_8132_set_cnt_src(intChoiceAxisNo1, CNT_src_320(intChoiceAxisNo1))
		B_8132_set_pls_iptmode(intChoiceAxisNo1, PLS_iptmode_320(intChoiceAxisNo1))
		B_8132_set_move_ratio(intChoiceAxisNo1, SCALING_factor_ratio_320(intChoiceAxisNo1))
		B_8132_set_home_config(intChoiceAxisNo1, HOME_mode_320(intChoiceAxisNo1), ORG_logic_320(intChoiceAxisNo1), ORG_Latch_320(intChoiceAxisNo1), EZ_logic_320(intChoiceAxisNo1))
		B_8132_set_sd_logic(intChoiceAxisNo1, SD_logic_320(intChoiceAxisNo1), 0, SD_Enable_320(intChoiceAxisNo1))
		B_8132_set_pls_outmode(intChoiceAxisNo1, PLS_outmode_320(intChoiceAxisNo1))
		B_8132_set_inp_logic(intChoiceAxisNo1, INP_logic_320(intChoiceAxisNo1), INP_Enable_320(intChoiceAxisNo1))
		B_8132_set_alm_logic(intChoiceAxisNo1, ALM_logic_320(intChoiceAxisNo1), ALM_mode_320(intChoiceAxisNo1))
		B_8132_set_manu_iptmode(intChoiceAxisNo1, MANU_iptmode_320(intChoiceAxisNo1), 1)
		B_8132_set_int_factor(intChoiceAxisNo1, INT_factor_320(intChoiceAxisNo1))
		If SVON_State(intChoiceAxisNo1) = 1 Then
			B_8132_Set_SVON(intChoiceAxisNo1, 1)
		Else
			B_8132_Set_SVON(intChoiceAxisNo1, 0)
		End If
		' Updates the axis's encoder ratio in place by multiplying it by the same scaling factor
		' passed to B_8132_set_move_ratio above.
		enc_ratio32(intChoiceAxisNo1) = enc_ratio32(intChoiceAxisNo1) * SCALING_factor_ratio_320(intChoiceAxisNo1)
	End Sub

	''' <summary>
	''' Mirrors ConfigurateData1 for side 2's axis. The Next_Card_2 and Next_Axis_2 handlers call it
	''' after every change of selection.
	''' </summary>
	Private Sub ConfigurateData2()
		B_8132_set_cnt_src(intChoiceAxisNo2, CNT_src_320(intChoiceAxisNo2))
		B_8132_set_pls_iptmode(intChoiceAxisNo2, PLS_iptmode_320(intChoiceAxisNo2))
		B_8132_set_move_ratio(intChoiceAxisNo2, SCALING_factor_ratio_320(intChoiceAxisNo2))
		B_8132_set_home_config(intChoiceAxisNo2, HOME_mode_320(intChoiceAxisNo2), ORG_logic_320(intChoiceAxisNo2), ORG_Latch_320(intChoiceAxisNo2), EZ_logic_320(intChoiceAxisNo2))
		B_8132_set_sd_logic(intChoiceAxisNo2, SD_logic_320(intChoiceAxisNo2), 0, SD_Enable_320(intChoiceAxisNo2))
		B_8132_set_pls_outmode(intChoiceAxisNo2, PLS_outmode_320(intChoiceAxisNo2))
		B_8132_set_inp_logic(intChoiceAxisNo2, INP_logic_320(intChoiceAxisNo2), INP_Enable_320(intChoiceAxisNo2))
		B_8132_set_alm_logic(intChoiceAxisNo2, ALM_logic_320(intChoiceAxisNo2), ALM_mode_320(intChoiceAxisNo2))
		B_8132_set_manu_iptmode(intChoiceAxisNo2, MANU_iptmode_320(intChoiceAxisNo2), 1)
		B_8132_set_int_factor(intChoiceAxisNo2, INT_factor_320(intChoiceAxisNo2))
		If SVON_State(intChoiceAxisNo2) = 1 Then
			B_8132_Set_SVON(intChoiceAxisNo2, 1)
		Else
			B_8132_Set_SVON(intChoiceAxisNo2, 0)
		End If
		enc_ratio32(intChoiceAxisNo2) = enc_ratio32(intChoiceAxisNo2) * SCALING_factor_ratio_320(intChoiceAxisNo2)
	End Sub
End Class
