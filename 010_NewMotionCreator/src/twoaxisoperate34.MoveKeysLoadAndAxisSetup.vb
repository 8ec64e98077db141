' Runs the two-axis jog form: each of two panels drives one motion axis, chosen by card and axis
' number, and the two choices are never left on the same axis. Load reads per-axis motion
' parameters from a parameter file in the Windows folder, or fills defaults. It then pushes both
' axes' settings to the card through ConfigurateData1 and ConfigurateData2, refreshes the display,
' and starts the two worker threads. Only after that does it set IsInitializing to True, and every
' button handler returns early until then. GO buttons lock a panel's controls plus the shared Save
' and Close buttons, and the matching STOP button unlocks them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Friend Class twoaxisoperate34
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' Lazily creates the form when there is no instance or the cached one has been disposed, so
	''' callers always get a live form.
	''' </summary>
	Public Shared Property DefInstance() As twoaxisoperate34
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag stays True only while the constructor runs, letting construction code
				' tell that it is building the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New twoaxisoperate34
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
	''' Despite its name, True here means loading has finished: the handlers below act only when it
	''' is True, and Load sets it as its last step.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set
			m_IsInitializing = Value
		End Set
	End Property
	
	Private Sub cmd_GO_UP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_1.Click
		' Ignores clicks that arrive before Load has finished setting up axes and threads.
		If DefInstance.IsInitializing = False Then
			Exit Sub
			
		End If
		
		' Locks every control that could change panel 1's axis, parameters or the saved
		' configuration while its move runs; cmd_STOP_1 unlocks exactly this set.
		Next_Card_1.Enabled = False
		Next_Axis_1.Enabled = False
		Frame6.Enabled = False
		cmd_GO_UP_1.Enabled = False
		cmd_GO_DOWN_1.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' The first argument is the panel (0 for panel 1), and the second is 1 for this button and
		' 0 for the DOWN button.
		stratmove(0, 1)
	End Sub
	
	Private Sub Next_Axis_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_2.Click
		If DefInstance.IsInitializing = False Then
			Exit Sub
			
		End If
		' Thread's owner choses next axis
		
		para_flag = 1
		' Loads panel 2's current choice into the shared working variables, which NextCoiceAxisNo
		' advances in place.
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextCoiceAxisNo(CARDS_PCI_8134_Status)
		' Avoid duplicate
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
			' If the next axis is the one panel 1 already drives, it steps once more so the two
			' panels never share an axis.
			NextCoiceAxisNo(CARDS_PCI_8134_Status)
		End If
		
		' Record the choice of the owner
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		
		' Both axes are pushed to the card again, and para_flag stays 1 throughout the
		' reconfiguration.
		ConfigurateData1()
		ConfigurateData2()
		DisplayData()
		para_flag = 0
	End Sub
	
	Private Sub cmd_STOP_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_1.Click
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		' Set manual stop
		
		in_move(0) = 0
		
		' Clears the repeat mode first so the stopped axis is not restarted, then decelerates it
		' to a stop with a 0.1 argument.
		ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo1) = 0
		v_stop(intChoiceAxisNo1, 0.1)
		
		' Clears both direction switches that belong to panel 1.
		switch1 = False
		switch2 = False
		
		' Restores the same controls the GO buttons disabled; Save_Config and Close_Renamed are
		' shared with panel 2.
		Next_Card_1.Enabled = True
		Next_Axis_1.Enabled = True
		Frame6.Enabled = True
		cmd_GO_UP_1.Enabled = True
		cmd_GO_DOWN_1.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
	End Sub
	
	Private Sub cmd_GO_DOWN_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_DOWN_1.Click
		If DefInstance.IsInitializing = False Then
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
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		Next_Card_2.Enabled = False
		Next_Axis_2.Enabled = False
		Frame8.Enabled = False
		cmd_GO_UP_2.Enabled = False
		cmd_GO_DOWN_2.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' Panel index 1 with direction 0, mirroring cmd_GO_DOWN_1.
		stratmove(1, 0)
	End Sub
	
	Private Sub cmd_STOP_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_STOP_2.Click
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		' Set manual stop
		
		in_move(1) = 0
		
		' Same stop sequence as panel 1, applied to panel 2's axis and its switch3 and switch4.
		ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo2) = 0
		v_stop(intChoiceAxisNo2, 0.1)
		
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
		If DefInstance.IsInitializing = False Then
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
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo2
		intChoiceAxisNo = intChoiceAxisNo2
		
		NextChoiceCardNo(CARDS_PCI_8134_Status)
		' Avoid duplicate
		If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
			' Advances a second time when the new card and axis match panel 1's selection.
			NextChoiceCardNo(CARDS_PCI_8134_Status)
		End If
		
		intChoiceCardNo2 = intChoiceCardNo
		intChoiceAxisNo2 = intChoiceAxisNo
		
		' Only panel 2's axis is reconfigured here, while Next_Axis_2 also reconfigures panel 1.
		ConfigurateData2()
		DisplayData()
		para_flag = 0
	End Sub
	
	Private Sub frmtwoaxesoperate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim varCardId As Byte
		Dim varAxisId As Byte
		
		Threading.Thread.Sleep(100)
		
		' Initial
		cbo_Operation_Mode_1.SelectedIndex = 1
		cbo_Operation_Mode_2.SelectedIndex = 1
		
		' Both panels start on the last card, on its first two axes; for example, with a value of
		' 2 both use card 1, with axes 4 and 5.
		intChoiceCardNo1 = (MAX_CARDS_PCI_8134 - 1)
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8134 - 1) * 4
		intChoiceCardNo2 = (MAX_CARDS_PCI_8134 - 1)
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8134 - 1) * 4 + 1
		
		Load_Config34()
		
		' With no parameter file, the Else branch fills defaults instead of reading.
		DesFile = WinDir & "\8134.par"
		If Dir(DesFile, vbNormal) <> "" Then
			' Reads the file through file number 2, which the Finally block always releases.
			FileOpen(2, DesFile, OpenMode.Input, OpenAccess.Read)
			Try
			' For each card, four values per array are read in this fixed order, so the file must
			' list the arrays in exactly this sequence; axis indexes are card*4+axis, so card 2
			' axis 3 is index 11.
			For varCardId = 0 To MAX_PCI_CARDS - 1
				Input(2, Pos_Err_Range(varCardId * 4 + 0))
				Input(2, Pos_Err_Range(varCardId * 4 + 1))
				Input(2, Pos_Err_Range(varCardId * 4 + 2))
				Input(2, Pos_Err_Range(varCardId * 4 + 3))
				
				Input(2, Move_Mode(varCardId * 4 + 0))
				Input(2, Move_Mode(varCardId * 4 + 1))
				Input(2, Move_Mode(varCardId * 4 + 2))
				Input(2, Move_Mode(varCardId * 4 + 3))
				
				' Saved move modes are read so the file position stays in step, then discarded so
				' every axis starts in mode 0.
				Move_Mode(varCardId * 4 + 0) = 0
				Move_Mode(varCardId * 4 + 1) = 0
				Move_Mode(varCardId * 4 + 2) = 0
				Move_Mode(varCardId * 4 + 3) = 0
				Input(2, Repeat_Mode(varCardId * 4 + 0))
				Input(2, Repeat_Mode(varCardId * 4 + 1))
				Input(2, Repeat_Mode(varCardId * 4 + 2))
				Input(2, Repeat_Mode(varCardId * 4 + 3))
				
				Input(2, Curve_Mode(varCardId * 4 + 0))
				Input(2, Curve_Mode(varCardId * 4 + 1))
				Input(2, Curve_Mode(varCardId * 4 + 2))
				Input(2, Curve_Mode(varCardId * 4 + 3))
				
				Input(2, SVON_State(varCardId * 4 + 0))
				Input(2, SVON_State(varCardId * 4 + 1))
				Input(2, SVON_State(varCardId * 4 + 2))
				Input(2, SVON_State(varCardId * 4 + 3))
				
				Input(2, OM_Position1(varCardId * 4 + 0))
				Input(2, OM_Position1(varCardId * 4 + 1))
				Input(2, OM_Position1(varCardId * 4 + 2))
				Input(2, OM_Position1(varCardId * 4 + 3))
				
				Input(2, OM_Position2(varCardId * 4 + 0))
				Input(2, OM_Position2(varCardId * 4 + 1))
				Input(2, OM_Position2(varCardId * 4 + 2))
				Input(2, OM_Position2(varCardId * 4 + 3))
				
				Input(2, OM_Distance(varCardId * 4 + 0))
				Input(2, OM_Distance(varCardId * 4 + 1))
				Input(2, OM_Distance(varCardId * 4 + 2))
				Input(2, OM_Distance(varCardId * 4 + 3))
				
				Input(2, MP_Start_vel(varCardId * 4 + 0))
				Input(2, MP_Start_vel(varCardId * 4 + 1))
				Input(2, MP_Start_vel(varCardId * 4 + 2))
				Input(2, MP_Start_vel(varCardId * 4 + 3))
				
				Input(2, MP_Max_vel(varCardId * 4 + 0))
				Input(2, MP_Max_vel(varCardId * 4 + 1))
				Input(2, MP_Max_vel(varCardId * 4 + 2))
				Input(2, MP_Max_vel(varCardId * 4 + 3))
				
				Input(2, MP_Acceleration(varCardId * 4 + 0))
				Input(2, MP_Acceleration(varCardId * 4 + 1))
				Input(2, MP_Acceleration(varCardId * 4 + 2))
				Input(2, MP_Acceleration(varCardId * 4 + 3))
				
				Input(2, MP_Deceleration(varCardId * 4 + 0))
				Input(2, MP_Deceleration(varCardId * 4 + 1))
				Input(2, MP_Deceleration(varCardId * 4 + 2))
				Input(2, MP_Deceleration(varCardId * 4 + 3))
				
				Input(2, MP_S_Acceleration(varCardId * 4 + 0))
				Input(2, MP_S_Acceleration(varCardId * 4 + 1))
				Input(2, MP_S_Acceleration(varCardId * 4 + 2))
				Input(2, MP_S_Acceleration(varCardId * 4 + 3))
				
				Input(2, MP_S_Deceleration(varCardId * 4 + 0))
				Input(2, MP_S_Deceleration(varCardId * 4 + 1))
				Input(2, MP_S_Deceleration(varCardId * 4 + 2))
				Input(2, MP_S_Deceleration(varCardId * 4 + 3))
				
				Input(2, MP_Delay(varCardId * 4 + 0))
				Input(2, MP_Delay(varCardId * 4 + 1))
				Input(2, MP_Delay(varCardId * 4 + 2))
				Input(2, MP_Delay(varCardId * 4 + 3))
				
			Next varCardId
			Finally
			' Closes the file even if an Input call throws, though the exception still leaves
			' Load.
			FileClose(2)
			End Try
		Else
			' Defaults are all zero except SVON_State, which is 1, so the servo is switched on by
			' ConfigurateData.
			For varCardId = 0 To MAX_PCI_CARDS - 1
				For varAxisId = 0 To 3
					
					Pos_Err_Range(varCardId * 4 + varAxisId) = 0
					
					Move_Mode(varCardId * 4 + varAxisId) = 0
					Repeat_Mode(varCardId * 4 + varAxisId) = 0
					Curve_Mode(varCardId * 4 + varAxisId) = 0
					SVON_State(varCardId * 4 + varAxisId) = 1
					OM_Position1(varCardId * 4 + varAxisId) = 0
					OM_Position2(varCardId * 4 + varAxisId) = 0
					OM_Distance(varCardId * 4 + varAxisId) = 0
					
					MP_Start_vel(varCardId * 4 + varAxisId) = 0
					MP_Max_vel(varCardId * 4 + varAxisId) = 0
					MP_Acceleration(varCardId * 4 + varAxisId) = 0
					MP_Deceleration(varCardId * 4 + varAxisId) = 0
					MP_S_Acceleration(varCardId * 4 + varAxisId) = 0
					MP_S_Deceleration(varCardId * 4 + varAxisId) = 0
					
					MP_Delay(varCardId * 4 + varAxisId) = 0
					
					' Motion and interrupt status are reset only in this branch, not when the file
					' exists.
					Motion_Status(varCardId * 4 + varAxisId) = 0
					Interrupt_Status(varCardId * 4 + varAxisId) = 0
					
				Next varAxisId
			Next varCardId
		End If
		
		switch1 = False
		switch2 = False
		
		switch3 = False
		switch4 = False
		' para_flag is held at 1 while both axes are configured and displayed, then dropped to 0.
		para_flag = 1
		
		ConfigurateData1()
		ConfigurateData2()
		DisplayData()
		
		' The chart range follows the panel whose maximum velocity text is larger, and a tie picks
		' panel 2; CDbl throws on text that is not a number.
		If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
		Else
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
		End If
		
		para_flag = 0
		' Threads start before IsInitializing becomes True, so button clicks stay ignored until
		' both are running.
		Thread_0.Start()
		Thread_1.Start()
		DefInstance.IsInitializing = True
	End Sub
	
	''' <summary>
	''' Pushes every stored setting for panel 1's axis to the card, one setter per feature, all read
	''' from the _340 arrays at that axis index.
	''' </summary>
	Private Sub ConfigurateData1()
		set_cnt_src(intChoiceAxisNo1, CNT_src_340(intChoiceAxisNo1))
		set_pls_iptmode(intChoiceAxisNo1, PLS_iptmode_340(intChoiceAxisNo1))
		
		set_move_ratio(intChoiceAxisNo1, SCALING_factor_ratio_340(intChoiceAxisNo1))
		
		set_home_config(intChoiceAxisNo1, HOME_mode_340(intChoiceAxisNo1), ORG_logic_340(intChoiceAxisNo1), ORG_Latch_340(intChoiceAxisNo1), EZ_logic_340(intChoiceAxisNo1))
		
		' The middle argument is fixed at 0 instead of coming from an array; likewise
		' set_manu_iptmode always receives 1.
		set_sd_logic(intChoiceAxisNo1, SD_logic_340(intChoiceAxisNo1), 0, SD_Enable_340(intChoiceAxisNo1))
		
		set_pls_outmode(intChoiceAxisNo1, PLS_outmode_340(intChoiceAxisNo1))
		
		set_inp_logic(intChoiceAxisNo1, INP_logic_340(intChoiceAxisNo1), INP_Enable_340(intChoiceAxisNo1))
		
		set_alm_logic(intChoiceAxisNo1, ALM_logic_340(intChoiceAxisNo1), ALM_mode_340(intChoiceAxisNo1))
		
		set_manu_iptmode(intChoiceAxisNo1, MANU_iptmode_340(intChoiceAxisNo1), 1)
		
		set_int_factor(intChoiceAxisNo1, INT_factor_340(intChoiceAxisNo1))
		
		' A value of 1 turns the servo on, and any other value turns it off.
		If SVON_State(intChoiceAxisNo1) = 1 Then
			W_8134_Set_SVON(intChoiceAxisNo1, 1)
		Else
			W_8134_Set_SVON(intChoiceAxisNo1, 0)
		End If
		
		' Multiplies the stored ratio in place, so repeated calls compound: a ratio of 1 with
		' factor 2 becomes 2 on the first call and 4 on the next.
		enc_ratio34(intChoiceAxisNo1) = enc_ratio34(intChoiceAxisNo1) * SCALING_factor_ratio_340(intChoiceAxisNo1)
	End Sub
	
	''' <summary>
	''' Same sequence as ConfigurateData1, applied to panel 2's axis.
	''' </summary>
	Private Sub ConfigurateData2()
		set_cnt_src(intChoiceAxisNo2, CNT_src_340(intChoiceAxisNo2))
		set_pls_iptmode(intChoiceAxisNo2, PLS_iptmode_340(intChoiceAxisNo2))
		
		set_move_ratio(intChoiceAxisNo2, SCALING_factor_ratio_340(intChoiceAxisNo2))
		
		set_home_config(intChoiceAxisNo2, HOME_mode_340(intChoiceAxisNo2), ORG_logic_340(intChoiceAxisNo2), ORG_Latch_340(intChoiceAxisNo2), EZ_logic_340(intChoiceAxisNo2))
		
		set_sd_logic(intChoiceAxisNo2, SD_logic_340(intChoiceAxisNo2), 0, SD_Enable_340(intChoiceAxisNo2))
		
		set_pls_outmode(intChoiceAxisNo2, PLS_outmode_340(intChoiceAxisNo2))
		
		set_inp_logic(intChoiceAxisNo2, INP_logic_340(intChoiceAxisNo2), INP_Enable_340(intChoiceAxisNo2))
		
		set_alm_logic(intChoiceAxisNo2, ALM_logic_340(intChoiceAxisNo2), ALM_mode_340(intChoiceAxisNo2))
		
		set_manu_iptmode(intChoiceAxisNo2, MANU_iptmode_340(intChoiceAxisNo2), 1)
		
		set_int_factor(intChoiceAxisNo2, INT_factor_340(intChoiceAxisNo2))
		
		If SVON_State(intChoiceAxisNo2) = 1 Then
			W_8134_Set_SVON(intChoiceAxisNo2, 1)
		Else
			W_8134_Set_SVON(intChoiceAxisNo2, 0)
		End If
		
		' Compounds in the same way as panel 1 on each call, including every Next_Card_2 and
		' Next_Axis_2 click.
		enc_ratio34(intChoiceAxisNo2) = enc_ratio34(intChoiceAxisNo2) * SCALING_factor_ratio_340(intChoiceAxisNo2)
	End Sub
End Class
