' Drives a two-axis motion form: it picks two axes on the last card, loads and shows their
' settings, starts two worker threads, and lets the user home, jog by mouse or keyboard, run, stop
' and trace positions. The handlers share module-level state such as Jog, JogType, OpMode,
' HomeSel, RunButton, StopButton and the PPdata trace buffers. Timer1 polls the card for command
' and actual position, speed and motion status, plots the path, and locks the mode, card, save and
' close controls while either axis reports a nonzero motion_done. Most handlers do nothing until
' Load has set IsInitializing to True, and closing sets it back to False.
Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion58
	Inherits System.Windows.Forms.Form
	
	Public Shared Property DefInstance() As TwoDMotion58
		Get
			' Creates the shared form lazily, and creates a new one if the previous form was
			' closed and disposed; m_InitializingDefInstance is True only while the constructor
			' runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New TwoDMotion58()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Despite its name, this flag is True only after Load has finished and False again after
	''' close. The guards in the handlers below rely on that to ignore events raised while the form
	''' is being set up.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
	Private Sub B_CJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_CJog.CheckedChanged
		
		If eventSender.Checked Then
			' JogType 2 is the default set in Load; in this type the mouse and key release
			' handlers send a decelerating stop.
			JogType = 2
			T_Step.Enabled = False
		End If
	End Sub
	
	Private Sub B_IJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_IJog.CheckedChanged
		If eventSender.Checked Then
			' In JogType 1 the release handlers send no stop, and T_Step is editable only in this
			' type.
			JogType = 1
			T_Step.Enabled = True
		End If
	End Sub
	
	Private Sub C_Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear.Click
		' Zeroes the position counters of both axes, then restarts the trace so the next sample is
		' written to slot 1, and wipes the plot.
		Call PCI_8158.B_8158_set_position(intChoiceAxisNo1, 0)
		Call PCI_8158.B_8158_set_position(intChoiceAxisNo2, 0)
		PPdataCount = 0
		Call Scope.ClearPlots()
		
	End Sub
	
	Private Sub Home_Forward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Forward.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		' HomeSel is 0 or 1, so the homed axis is intChoiceAxisNo1 or the next axis, which Load
		' makes intChoiceAxisNo2. A nonzero motion_done skips the move.
		If PCI_8158.B_8158_motion_done(intChoiceAxisNo1 + HomeSel) Then Exit Sub
		' Forward homing passes positive start and maximum speeds. Both speeds and the
		' acceleration time come from the first card's entries, whichever axis is homed.
		Call PCI_8158.B_8158_home_move(intChoiceAxisNo1 + HomeSel, System.Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), System.Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
	End Sub
	
	Private Sub Home_Backward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Backward.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		' Runs under the same motion_done test as forward homing, but with both speeds negated so
		' the axis homes in the opposite direction.
		If PCI_8158.B_8158_motion_done(intChoiceAxisNo1 + HomeSel) = 0 Then
			Call PCI_8158.B_8158_home_move(intChoiceAxisNo1 + HomeSel, -System.Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), -System.Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
	End Sub
	
	Private Sub DBoolean1_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean1.MouseDownEvent
		If RunButton = True Then Exit Sub
		' CurPosX and CurPosY hold the last actual positions read by Timer1, so the run start
		' point is the position at press time.
		StartX = CurPosX
		StartY = CurPosY
		If OpMode < 2 Then
			
		End If
		If PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = False And PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = False Then
			RunButton = True
		End If
		DBoolean1.SetState(0, True)
	End Sub
	
	Private Sub DBoolean1_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean1.MouseUpEvent
		RunButton = False
		DBoolean1.SetState(0, False)
	End Sub
	
	Private Sub DBoolean2_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean2.MouseDownEvent
		' StopButton stays True while the button is held, so repeated mouse-down events send only
		' one set of stops.
		If StopButton = False Then
			Jog = 0
			' A motion_done value of 10 takes the emergency stop for the axis. Any other value
			' gets a decelerating stop using T_Tdec's text, converted implicitly under Option
			' Strict Off.
			If (PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 10) Then
				Call PCI_8158.B_8158_emg_stop(intChoiceAxisNo1)
			Else
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, T_Tdec.Text)
			End If
			If (PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 10) Then
				Call PCI_8158.B_8158_emg_stop(intChoiceAxisNo2)
			Else
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, T_Tdec.Text)
			End If
			StopButton = True
			DBoolean2.SetState(0, True)
		End If
	End Sub
	
	Private Sub DBoolean2_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean2.MouseUpEvent
		StopButton = False
		DBoolean2.SetState(0, False)
	End Sub
	
	Private Sub TwoDMotion58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Uses the last card and its first two axes. For example, with MAX_CARDS_PCI_8158 = 2 this
		' gives card 1 and axes 8 and 9. HomeSel depends on axis 2 being axis 1 plus one.
		intChoiceCardNo1 = MAX_CARDS_PCI_8158 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8158 - 1) * 8
		intChoiceCardNo2 = MAX_CARDS_PCI_8158 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8158 - 1) * 8 + 1
		
		Load_Config58()
		
		' para_flag = 1 makes the speed and acceleration TextChanged handlers return at once while
		' DisplayData fills the boxes, so filling them does not write back into the arrays.
		para_flag = 1
		DisplayData()
		' bolInRWData keeps Timer1 from polling the card while Button1_Click runs.
		bolInRWData = True
		
		Call Button1_Click(eventSender, eventArgs)
		
		bolcenter = False
		bolInRWData = False
		
		para_flag = 0
		
		DBoolean1.InternalTest(&H8959334)
		DBoolean2.InternalTest(&H8959334)
		DBoolean1.Caption = "Run"
		DBoolean2.Caption = "Stop"
		XRatio = 0.5
		YRatio = 0.5
		StepSize = 5
		Page = 0
		' Starts in OpMode 2 with the matching frames enabled, the same state O_Mode2 sets.
		' SelectedIndex 1 selects the distance label wording used by the other modes.
		OpMode = 2
		Frm_Home.Enabled = False
		Frm_Jog_Command.Enabled = True
		Frm_Jog_Type.Enabled = True
		Frm_Vel_Profile.Enabled = False
		Frm_DIR.Enabled = False
		Frm_Jog_Setting.Enabled = True
		Frm_Interpolation_Parameters.Enabled = False
		Frm_Distance.Enabled = False
		Frm_Pos_Dist.Enabled = False
		
		cbo_Operation_Mode.SelectedIndex = 1
		Frm_Operation_Mode.Enabled = False


		HomeSel = 0
		CmdX = T_CmdX.Text
		CmdY = T_CmdX.Text
		StopButton = False
		RunButton = False
		InterStart = False
		JogType = 2
		CmdX = T_CmdX.Text
		CmdY = T_CmdY.Text
		
		' Both threads start before IsInitializing becomes True, which is the last step, so the
		' guarded handlers and Timer1 only act after all state above is set.
		Thread_InterThread32.Start()
		Thread_JogThread32.Start()
		DefInstance.IsInitializing = True
	End Sub
	
	Private Sub TwoDMotion58_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Both axes get a short decelerating stop before the worker threads are aborted and the
		' shared flags are cleared.
		Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
		Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
		Thread_InterThread32.Abort()
		Thread_JogThread32.Abort()
		bolTwoDMotion58a = False
		DefInstance.IsInitializing = False
	End Sub
	
	Private Sub O_HX_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HX.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			HomeSel = 0
		End If
	End Sub
	
	Private Sub O_HY_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HY.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			HomeSel = 1
		End If
	End Sub
	
	Private Sub O_Mode0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode0.CheckedChanged
		If eventSender.Checked Then
			OpMode = 0
			Frm_Home.Enabled = True
			Frm_Jog_Command.Enabled = False
			Frm_Jog_Type.Enabled = False
			Frm_Vel_Profile.Enabled = True
			Frm_Operation_Mode.Enabled = True
			Frm_DIR.Enabled = False
			Frm_Jog_Setting.Enabled = False
			Frm_Interpolation_Parameters.Enabled = True
			Frm_Distance.Enabled = True
			Frm_Pos_Dist.Enabled = False
			' Index 0 of cbo_Operation_Mode selects position labels, and any other index selects
			' distance labels.
			If cbo_Operation_Mode.SelectedIndex = 0 Then
				labDistance1.Text = "Position X:"
				labDistance2.Text = "Position Y:"
			Else
				labDistance1.Text = "Distance X:"
				labDistance2.Text = "Distance Y:"
			End If
		End If
	End Sub
	
	Private Sub O_Mode1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode1.CheckedChanged
		If eventSender.Checked Then
			OpMode = 1
			Frm_Home.Enabled = True
			Frm_Jog_Command.Enabled = False
			Frm_Jog_Type.Enabled = False
			Frm_Vel_Profile.Enabled = True
			Frm_Operation_Mode.Enabled = True
			Frm_DIR.Enabled = True
			Frm_Jog_Setting.Enabled = False
			Frm_Interpolation_Parameters.Enabled = True
			Frm_Distance.Enabled = True
			Frm_Pos_Dist.Enabled = True
			' Index 0 gives absolute end and centre labels, and other indexes give distance labels
			' for the same fields.
			If cbo_Operation_Mode.SelectedIndex = 0 Then
				labDistance1.Text = "ABS EndPos X:"
				labDistance2.Text = "ABS EndPos Y:"
				labPos_Center_X.Text = "ABS Center X:"
				labPos_Center_Y.Text = "ABS Center Y:"
			Else
				labDistance1.Text = "Dis EndPos X:"
				labDistance2.Text = "Dis EndPos Y:"
				labPos_Center_X.Text = "Dis Center X:"
				labPos_Center_Y.Text = "Dis Center Y:"
			End If
			
		End If
	End Sub
	
	Private Sub O_Mode2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode2.CheckedChanged
		If eventSender.Checked Then
			OpMode = 2
			Frm_Home.Enabled = False
			Frm_Jog_Command.Enabled = True
			Frm_Jog_Type.Enabled = True
			Frm_Vel_Profile.Enabled = False
			Frm_Operation_Mode.Enabled = False
			Frm_DIR.Enabled = False
			Frm_Jog_Setting.Enabled = True
			Frm_Interpolation_Parameters.Enabled = False
			Frm_Distance.Enabled = False
			Frm_Pos_Dist.Enabled = False
		End If
	End Sub
	
	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		Static PreviousTab As Integer = SSTab1.SelectedIndex
		' Page flips between 0 and 1 on every tab change rather than copying the selected index,
		' so it stays in step only while there are two tabs.
		If Page = 0 Then
			Page = 1
		Else
			Page = 0
		End If
		PreviousTab = SSTab1.SelectedIndex
	End Sub
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' Flags are cleared before Close. Closing then raises Closed, which stops the axes, aborts
		' the threads and clears them again.
		bolTwoDMotion58a = False
		DefInstance.IsInitializing = False
		Me.Close()
	End Sub
	
	Private Sub C_XB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseDown
		' Any mouse button sets the jog code in OpMode 2, and the right button also opens help for
		' this control. The codes match the keys: 5 X forward, 6 Y forward, 7 X back, 8 Y back.
		If OpMode = 2 Then
			Jog = 7
		End If
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_XB")
		End If
	End Sub
	
	Private Sub C_XF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseDown
		If OpMode = 2 Then
			Jog = 5
		End If
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_XF")
		End If
	End Sub
	
	Private Sub C_YB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseDown
		If OpMode = 2 Then
			Jog = 8
		End If
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_YB")
		End If
	End Sub
	
	Private Sub C_YF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseDown
		If OpMode = 2 Then
			Jog = 6
		End If
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_YF")
		End If
	End Sub
	
	Private Sub C_XF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseUp
		' Clears the jog code, and in JogType 2 decelerates only the X axis over 0.1. The other
		' three release handlers follow the same pattern for their own axis.
		Jog = 0
		If JogType = 2 Then
			Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
		End If
	End Sub
	
	Private Sub C_YF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
		End If
	End Sub
	
	Private Sub C_XB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
		End If
	End Sub
	
	Private Sub C_YB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
		End If
	End Sub
	
	Private Sub TwoDMotion58_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		' Jog is cleared before the mode check, so any key press outside OpMode 2 also cancels a
		' running jog code.
		Jog = 0
		If OpMode <> 2 Then Exit Sub
		If Jog <> 0 Then Exit Sub
		Select Case KeyCode
			' E, Q, Z and C set codes 1 to 4, and on release KeyUp stops both axes for these. D,
			' W, A and X set the single-axis codes 5 to 8, as the mouse handlers do.
			Case Keys.E
				Jog = 1
			Case Keys.Q
				Jog = 2
			Case Keys.Z
				Jog = 3
			Case Keys.C
				Jog = 4
			Case Keys.D
				Jog = 5
			Case Keys.W
				Jog = 6
			Case Keys.A
				Jog = 7
			Case Keys.X
				Jog = 8
		End Select
	End Sub
	
	Private Sub TwoDMotion58_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode
		' No stop is sent outside mode 2 when no jog was active. In mode 2 a released jog key
		' stops its axes even when another key press has already cleared Jog.
		If Jog = 0 And OpMode <> 2 Then Exit Sub
		Jog = 0
		If JogType <> 2 Then Exit Sub
		Select Case KeyCode
			Case Keys.E
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
			Case Keys.Q
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
			Case Keys.Z
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
			Case Keys.C
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
			Case Keys.D
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
			Case Keys.W
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
			Case Keys.A
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
			Case Keys.X
				Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
		End Select
	End Sub
	
	Private Sub T_CmdX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdX.TextChanged
		' Timer1 rewrites T_CmdX with the command position on each tick, so CmdX follows the card
		' whenever the text parses.
		If IsNumeric(T_CmdX.Text) Then
			CmdX = CType(T_CmdX.Text, Double)
		End If
	End Sub
	
	Private Sub T_CmdY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdY.TextChanged
		If IsNumeric(T_CmdY.Text) Then
			CmdY = CType(T_CmdY.Text, Double)
		End If
	End Sub
	
	Private Sub T_MVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_MVel.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Err_
		' Non-numeric text is replaced with the stored value, which raises this handler again with
		' valid text. A conversion error, such as overflow, shows the message instead.
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_MVel.Text) Then
			Two_axis_circular_move_speed_max(intChoiceCardNo1) = CType(T_MVel.Text, Double)
		Else
			T_MVel.Text = CStr(Two_axis_circular_move_speed_max(intChoiceCardNo1))
		End If
		Exit Sub
		Err_: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Step_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Step.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If IsNumeric(T_Step.Text) Then
			' StepSize starts at 5 from Load. Invalid text is reverted the same way as in the
			' speed boxes, but this handler has no error trap.
			StepSize = CType(T_Step.Text, Double)
		Else
			T_Step.Text = CStr(StepSize)
		End If
	End Sub
	
	Private Sub T_SVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_SVel.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Err_
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_SVel.Text) Then
			Two_axis_circular_move_speed_min(intChoiceCardNo1) = CType(T_SVel.Text, Double)
		Else
			T_SVel.Text = CStr(Two_axis_circular_move_speed_min(intChoiceCardNo1))
		End If
		Exit Sub
		Err_: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Tacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tacc.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Err_
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_Tacc.Text) Then
			Two_axis_circular_move_time_acc(intChoiceCardNo1) = CType(T_Tacc.Text, Double)
		Else
			T_Tacc.Text = CStr(Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
		Exit Sub
		Err_: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim intVel As Integer
		' cur_pos stores the actual positions. It is divided by 1000 below, so the trace and the
		' scope work in thousandths of the card's units.
		Dim cur_pos(1) As Double
		Dim counter As Integer
		If ChoiceCardType = "PCI-8158" Then
			If Not DefInstance.IsInitializing Then Exit Sub
			If Not bolInRWData Then
				
				
				' CurPosX and CurPosY first receive the command positions for the Cmd boxes, then
				' are overwritten with actual positions, and the actual positions are the ones the
				' rest of the form sees.
				Call PCI_8158.B_8158_get_command(intChoiceAxisNo1, CurPosX)
				Call PCI_8158.B_8158_get_command(intChoiceAxisNo2, CurPosY)
				T_CmdX.Text = Str(CurPosX)
				T_CmdY.Text = Str(CurPosY)
				Call PCI_8158.B_8158_get_position(intChoiceAxisNo1, CurPosX)
				Call PCI_8158.B_8158_get_position(intChoiceAxisNo2, CurPosY)
				
				T_CurX.Text = Str(CurPosX)
				T_CurY.Text = Str(CurPosY)
				
				' intVel is an Integer, so the speed shown is whatever the driver call writes into
				' an integer.
				Call PCI_8158.B_8158_get_current_speed(intChoiceAxisNo1, intVel)
				Speed_X.Text = CStr(intVel)
				Call PCI_8158.B_8158_get_current_speed(intChoiceAxisNo2, intVel)
				Speed_Y.Text = CStr(intVel)
				
				io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo1)
				txtMostat1.Text = Check_io_sts(io_sts)
				io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo2)
				txtMostat2.Text = Check_io_sts(io_sts)
				
				If SSTab1.SelectedIndex = 1 Then
					cur_pos(0) = CurPosX
					cur_pos(1) = CurPosY
					If bolcenter = False Then
						' In live tracing a point is stored only when it differs from the last
						' stored one. The count wraps from 255 back to 1, so after a wrap slot 0
						' is never written again. For example, a count of 255 plus one new point
						' gives slot 1.
						If PPdataX(PPdataCount) <> cur_pos(0) / 1000 Or PPdataY(PPdataCount) <> cur_pos(1) / 1000 Then
							PPdataCount = PPdataCount + 1
							If PPdataCount > 255 Then
								PPdataCount = 1
							End If
							PPdataX(PPdataCount) = cur_pos(0) / 1000
							PPdataY(PPdataCount) = cur_pos(1) / 1000
							' Points outside the scope's current axis ranges are kept in the
							' buffer but are not drawn.
							If (cur_pos(0) / 1000 >= Scope.XAxis.Minimum And cur_pos(0) / 1000 <= Scope.XAxis.Maximum And cur_pos(1) / 1000 >= Scope.YAxis.Minimum And cur_pos(1) / 1000 <= Scope.YAxis.Maximum) Then Call Scope.AppendXY(cur_pos(0) / 1000, cur_pos(1) / 1000, 0)
						End If
					Else
						If bolcenter2 Then
							' Replay after the first tick draws up to PPdataCount - 5 points per
							' tick. For example, with 20 stored points that is up to 15 per tick.
							' DoEvents lets the form repaint between points.
							For counter = 0 To PPdataCount - 6
								If RunPPdataCount < PPdataCount Then
									RunPPdataCount = RunPPdataCount + 1
									If (PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum And PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum) Then
										Call Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
										Application.DoEvents()
									End If
								Else
									' Once every stored point has been replayed, both flags reset
									' and live tracing resumes on the next tick.
									bolcenter = False
									bolcenter2 = False
								End If
							Next 
						Else
							' The first replay tick draws at most 6 points and sets bolcenter2,
							' which switches later ticks to the larger batch above.
							For counter = 0 To 5
								If RunPPdataCount < PPdataCount Then
									RunPPdataCount = RunPPdataCount + 1
									If (PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum And PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum) Then
										Call Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
										Application.DoEvents()
									End If
									bolcenter2 = True
								Else
									bolcenter = False
									bolcenter2 = False
								End If
							Next 
						End If
					End If
				End If
				
				' Mode, card, save and close controls are enabled only while motion_done returns 0
				' for both axes, so they cannot be used during a move.
				If PCI_8158.B_8158_motion_done(intChoiceAxisNo1) = 0 And PCI_8158.B_8158_motion_done(intChoiceAxisNo2) = 0 Then
					Frm_Mode.Enabled = True
					Next_Card.Enabled = True
					Save_Config.Enabled = True
					Close_Renamed.Enabled = True
				Else
					Frm_Mode.Enabled = False
					Next_Card.Enabled = False
					Save_Config.Enabled = False
					Close_Renamed.Enabled = False
				End If
				
			End If
			
		End If
	End Sub
End Class
