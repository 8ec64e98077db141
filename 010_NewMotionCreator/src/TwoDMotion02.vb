' Drives two axes of a PCI-8102 motion card from a Windows form that offers three operation modes,
' jogging by mouse or keyboard, homing, Run/Stop buttons and a live X/Y plot. TwoDMotion02_Load
' picks the last card and its two axes, loads and displays settings, starts two worker threads,
' and only then sets IsInitializing, so most handlers ignore events raised while the form is
' filled in. Handlers publish intent through shared variables such as Jog, JogType, OpMode,
' RunButton, StopButton, CmdX and CmdY, and issue stop calls directly. Timer1 polls the card,
' updates the read-outs and buffers points for the plot.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports AxADUILib.AxADUI

Partial Friend Class TwoDMotion02
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Lazily creates the single shared form, and creates it again if the previous one was
	''' disposed. m_InitializingDefInstance is True only while the constructor runs. The setter
	''' replaces the shared instance without any check.
	''' </summary>
	Public Shared Property DefInstance() As TwoDMotion02
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New TwoDMotion02()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As TwoDMotion02)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' True only from the end of TwoDMotion02_Load until close, so handlers that check it ignore
	''' events raised while the form is being filled in.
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
	''' Continuous jog: JogType 2 makes the mouse-up and key-up handlers issue a slow-down stop, and
	''' disables the step box because no step size is used.
	''' </summary>
	Private Sub B_CJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_CJog.CheckedChanged
		If eventSender.Checked Then
			JogType = 2
			T_Step.Enabled = False
		End If
	End Sub
	
	
	''' <summary>
	''' Incremental jog: JogType 1 enables the step box. With this type, releasing a jog button or
	''' key only clears Jog and sends no stop.
	''' </summary>
	Private Sub B_IJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_IJog.CheckedChanged
		If eventSender.Checked Then
			JogType = 1
			T_Step.Enabled = True
		End If
	End Sub
	
	
	''' <summary>
	''' Zeroes the position of both axes and sets PPdataCount to 0, so the next point Timer1 records
	''' goes to slot 1 of the point buffers. The plot is cleared to match.
	''' </summary>
	Private Sub C_Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear.Click
		Call B_8102_set_position(intChoiceAxisNo1, 0)
		Call B_8102_set_position(intChoiceAxisNo2, 0)
		
		PPdataCount = 0
		Call Scope.ClearPlots()
	End Sub
	
	
	Private Sub Home_Forward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Forward.Click
		' Ignored until TwoDMotion02_Load has finished.
		If Not DefInstance.IsInitializing Then Exit Sub
		' The home move starts only when B_8102_motion_done returns 0 for the chosen axis. HomeSel
		' 0 homes intChoiceAxisNo1. HomeSel 1 gives intChoiceAxisNo1 + 1, which Load makes equal
		' to intChoiceAxisNo2. Speeds and acceleration always come from the entries for
		' intChoiceCardNo1.
		If B_8102_motion_done(intChoiceAxisNo1 + HomeSel) = 0 Then
			Call B_8102_home_move(intChoiceAxisNo1 + HomeSel, Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
	End Sub
	
	Private Sub Home_Backward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Backward.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		If B_8102_motion_done(intChoiceAxisNo1 + HomeSel) = 0 Then
			' Same as the forward home, except that both speeds are negated after Math.Abs, so the
			' sign of the speed carries the direction. For example, a stored speed of 500 or -500
			' becomes -500.
			Call B_8102_home_move(intChoiceAxisNo1 + HomeSel, -Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), -Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
		End If
	End Sub
	Private Sub DBoolean1_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean1.MouseDownEvent
		' Run button. While RunButton is already True, repeated mouse-down events do nothing.
		' StartX/StartY take the positions Timer1 read last.
		If RunButton = False Then
			StartX = CurPosX
			StartY = CurPosY
			If OpMode < 2 Then
			End If
			
			' RunButton is latched only when both axes report 0 from B_8102_motion_done. The
			' button is still drawn pressed when that check fails.
			If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then
				RunButton = True
			End If
			DBoolean1.SetState(0, -1)
		End If
	End Sub
	
	
	''' <summary>
	''' Releasing the Run button always clears the latch and redraws the button, even if the press
	''' never set RunButton.
	''' </summary>
	Private Sub DBoolean1_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean1.MouseUpEvent
		RunButton = False
		DBoolean1.SetState(0, 0)
	End Sub
	
	
	Private Sub DBoolean2_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean2.MouseDownEvent
		' Stop button. Jog is cleared first, so no jog command stays pending. StopButton latches
		' so that stops are issued once per press.
		If StopButton = False Then
			Jog = 0
			
			' If B_8102_motion_done returns 10 for the axis, it gets an emergency stop. Any other
			' value gets a slow-down stop, and the T_Tdec text is passed as the deceleration time
			' through implicit conversion under Option Strict Off.
			If B_8102_motion_done(intChoiceAxisNo1) = 10 Then
				Call B_8102_emg_stop(intChoiceAxisNo1)
			Else
				Call B_8102_sd_stop(intChoiceAxisNo1, T_Tdec.Text)
			End If
			
			If B_8102_motion_done(intChoiceAxisNo2) = 10 Then
				Call B_8102_emg_stop(intChoiceAxisNo2)
			Else
				Call B_8102_sd_stop(intChoiceAxisNo2, T_Tdec.Text)
			End If
			
			StopButton = True
			DBoolean2.SetState(0, -1)
		End If
	End Sub
	
	
	Private Sub DBoolean2_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean2.MouseUpEvent
		StopButton = False
		DBoolean2.SetState(0, 0)
	End Sub
	
	Private Sub TwoDMotion02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Both axes are on the last card, as axes 2n and 2n+1. For example, with
		' MAX_CARDS_PCI_8102 = 2, card 1 gives axes 2 and 3.
		intChoiceCardNo1 = MAX_CARDS_PCI_8102 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8102 - 1) * 2
		
		intChoiceCardNo2 = MAX_CARDS_PCI_8102 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8102 - 1) * 2 + 1
		
        Call Load_Config02()
		
		' para_flag = 1 makes the parameter TextChanged handlers return early while DisplayData
		' writes the text boxes.
		para_flag = 1
		Call DisplayData()
		
		' While bolInRWData is True, Timer1 skips its polling, so it does not overwrite the boxes
		' while Button1_Click runs.
		bolInRWData = True
		Call Button1_Click(eventSender, eventArgs)
		bolcenter = False
		bolInRWData = False
		
		para_flag = 0
		
		DBoolean1.InternalTest(144020276)
		DBoolean2.InternalTest(144020276)
		DBoolean1.Caption = "Run"
		DBoolean2.Caption = "Stop"
		
		' Load then sets defaults matching mode 2 (jog). The frames enabled here are the same as
		' in O_Mode2_CheckedChanged, and JogType 2 below selects continuous jog.
		XRatio = 0.5
		YRatio = 0.5
		
		StepSize = 5
		
		Page = 0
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
		
		' Reads CmdX and CmdY from their own boxes. Under Option Strict Off, non-numeric text here
		' would raise a conversion error.
		CmdX = T_CmdX.Text
		CmdY = T_CmdY.Text

        ' Both threads are aborted in TwoDMotion02_Closed.
        Thread_InterThread32.Start()
        ' Both threads start before IsInitializing is set, so they can run while handlers still
        ' ignore UI events.
        Thread_JogThread32.Start()

        ' Set last, so handlers that check IsInitializing ignore every event raised during the
        ' setup above.
        DefInstance.IsInitializing = True
    End Sub
	
	Private Sub TwoDMotion02_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Both axes get a 0.1 slow-down stop before the worker threads are aborted.
		Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
		Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
		
		Thread_InterThread32.Abort()
		Thread_JogThread32.Abort()
		
		bolTwoDMotion02a = False
		DefInstance.IsInitializing = False
	End Sub
	
	
	Private Sub O_HX_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HX.CheckedChanged
		' HomeSel picks the axis offset used by Home_Forward_Click and Home_Backward_Click. Here 0
		' selects axis 1.
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			HomeSel = 0
		End If
	End Sub
	
	
	Private Sub O_HY_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HY.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			' HomeSel 1 makes the home buttons act on intChoiceAxisNo1 + 1, the second axis.
			HomeSel = 1
		End If
	End Sub
	
	
	Private Sub O_Mode0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode0.CheckedChanged
		' CheckedChanged also fires for the button being unchecked, so each mode handler acts only
		' on the newly checked one. Mode 0 enables homing, velocity profile and distance inputs,
		' and disables the jog frames.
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
			
			' SelectedIndex 0 gives "Position" labels. Any other index gives "Distance" labels.
			If cbo_Operation_Mode.SelectedIndex = 0 Then
				labDistance1.Text = "Position X:"
				labDistance2.Text = "Position Y:"
			Else
				labDistance1.Text = "Distance X:"
				labDistance2.Text = "Distance Y:"
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Mode 1 enables the same frames as mode 0, plus the direction and center frames. Its labels
	''' describe end point and center, in absolute or distance form.
	''' </summary>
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
	
	
	''' <summary>
	''' Mode 2 is the jog mode: only in this mode do the C_XB/C_XF/C_YB/C_YF buttons and
	''' TwoDMotion02_KeyDown set Jog.
	''' </summary>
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
		' Page flips between 0 and 1 on every tab change, whatever the new index is. It stays in
		' step with the tabs only because Load sets Page = 0 and only two states are tracked.
		Static prevTabIndex As Integer = SSTab1.SelectedIndex
		
		If Page = 0 Then
			Page = 1
		Else
			Page = 0
		End If
		prevTabIndex = SSTab1.SelectedIndex
	End Sub
	
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' TwoDMotion02_Closed clears the same two flags again.
		bolTwoDMotion02a = False
		DefInstance.IsInitializing = False
		Me.Close()
	End Sub
	
	Private Sub C_XB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseDown
		' Jog codes for single-axis moves: 5 X forward, 6 Y forward, 7 X backward, 8 Y backward.
		' TwoDMotion02_KeyDown and TwoDMotion02_KeyUp use the same values. A right click also
		' opens help for this button.
		If OpMode = 2 Then Jog = 7
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_XB")
		End If
	End Sub
	
	Private Sub C_XF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseDown
		If OpMode = 2 Then Jog = 5
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_XF")
		End If
	End Sub
	
	Private Sub C_YB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseDown
		If OpMode = 2 Then Jog = 8
		If e.Button = Windows.Forms.MouseButtons.Right Then Call frmhelp_txt("C_YB")
	End Sub
	
	
	Private Sub C_YF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseDown
		If OpMode = 2 Then Jog = 6
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("C_YF")
		End If
	End Sub
	
	Private Sub C_XF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseUp
		' Releasing a jog button always clears Jog. Only continuous jog (JogType 2) also sends a
		' 0.1 slow-down stop to the axis this button moves.
		Jog = 0
		If JogType = 2 Then
			Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
		End If
	End Sub
	
	Private Sub C_YF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
		End If
	End Sub
	
	Private Sub C_XB_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
		End If
	End Sub
	
	Private Sub C_YB_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
		End If
	End Sub
	
	Private Sub TwoDMotion02_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' KeyCode is compared with Asc of capital letters, which match the Keys values for letter
		' keys, so Shift state does not matter.
		Dim KeyCode As Integer = eventArgs.KeyCode
		
		' Because Jog is cleared first, a key press always replaces any jog already requested.
		' Keys E, Q, Z and C map to codes 1–4, while D, W, A and X map to the single-axis codes
		' 5–8.
		Jog = 0
		
		If OpMode = 2 Then
			If Jog = 0 Then
				Select Case KeyCode
					Case Asc("E")
						Jog = 1
					Case Asc("Q")
						Jog = 2
					Case Asc("Z")
						Jog = 3
					Case Asc("C")
						Jog = 4
					Case Asc("D")
						Jog = 5
					Case Asc("W")
						Jog = 6
					Case Asc("A")
						Jog = 7
					Case Asc("X")
						Jog = 8
				End Select
			End If
		End If
	End Sub
	
	Private Sub TwoDMotion02_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode
		
		' In mode 2 a released jog key stops its axes even when another key press has cleared Jog.
		If Jog <> 0 Or OpMode = 2 Then
			Jog = 0
			If JogType = 2 Then
				' Codes 1–4 (E, Q, Z, C) stop both axes. D and A stop only axis 1, and W and X
				' stop only axis 2, which matches the axis each key jogs.
				Select Case KeyCode
					Case Asc("E")
						Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
						Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                    Case Asc("Q")
                        Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
                        Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                    Case Asc("Z")
                        Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
                        Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                    Case Asc("C")
                        Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
                        Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                    Case Asc("D")
                        Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
                    Case Asc("W")
                        Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                    Case Asc("A")
                        Call B_8102_sd_stop(intChoiceAxisNo1, 0.1)
                    Case Asc("X")
                        Call B_8102_sd_stop(intChoiceAxisNo2, 0.1)
                End Select
            End If
        End If
    End Sub

    Private Sub T_CmdX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdX.TextChanged
        ' Timer1 rewrites T_CmdX every tick, so CmdX follows the polled command position.
        ' Non-numeric text leaves CmdX unchanged.
        If IsNumeric(T_CmdX.Text) Then
            CmdX = T_CmdX.Text
        End If
    End Sub

    Private Sub T_CmdY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdY.TextChanged
        If IsNumeric(T_CmdY.Text) Then
            CmdY = T_CmdY.Text
        End If
    End Sub


    Private Sub T_MVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_MVel.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Any error raised after this point, such as a failed conversion on assignment, shows the
        ' message instead of propagating.
        On Error GoTo ErrHandler
        If para_flag Then Exit Sub
        If IsNumeric(T_MVel.Text) Then
            Two_axis_circular_move_speed_max(intChoiceCardNo1) = T_MVel.Text
        Else
            ' Non-numeric input is replaced with the stored value. That assignment raises
            ' TextChanged again, and this time it passes IsNumeric and writes back the same value.
            T_MVel.Text = Two_axis_circular_move_speed_max(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Step_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Step.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Unlike the velocity and acceleration boxes, this box has no para_flag check and no error
        ' handler.
        If IsNumeric(T_Step.Text) Then
            StepSize = T_Step.Text
        Else
            T_Step.Text = StepSize
        End If
    End Sub

    Private Sub T_SVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_SVel.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag Then Exit Sub
        If IsNumeric(T_SVel.Text) Then
            ' Updates the start speed used by both home buttons. It is stored only under
            ' intChoiceCardNo1.
            Two_axis_circular_move_speed_min(intChoiceCardNo1) = T_SVel.Text
        Else
            T_SVel.Text = Two_axis_circular_move_speed_min(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub


    Private Sub T_Tacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tacc.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag Then Exit Sub
        ' Updates the acceleration time passed as the last argument of B_8102_home_move.
        If IsNumeric(T_Tacc.Text) Then
            Two_axis_circular_move_time_acc(intChoiceCardNo1) = T_Tacc.Text
        Else
            T_Tacc.Text = Two_axis_circular_move_time_acc(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim res As Integer
        Dim Cur_Pos(1) As Double
        '========================================

        If ChoiceCardType = "PCI-8102" Then
            If Not DefInstance.IsInitializing Then Exit Sub
            If Not bolInRWData Then

                ' CurPosX/CurPosY first receive the command position for the Cmd boxes, and are
                ' then overwritten with the actual position. After each tick they hold the actual
                ' position, which DBoolean1_MouseDownEvent copies into StartX/StartY.
                Call B_8102_get_command(intChoiceAxisNo1, CurPosX)
                Call B_8102_get_command(intChoiceAxisNo2, CurPosY)

                T_CmdX.Text = Str(CurPosX)
                T_CmdY.Text = Str(CurPosY)

                Call B_8102_get_position(intChoiceAxisNo1, CurPosX)
                Call B_8102_get_position(intChoiceAxisNo2, CurPosY)

                T_CurX.Text = Str(CurPosX)
                T_CurY.Text = Str(CurPosY)

                Call B_8102_get_current_speed(intChoiceAxisNo1, res)
                Speed_X.Text = res
                Call B_8102_get_current_speed(intChoiceAxisNo2, res)
                Speed_Y.Text = res


                ' The raw B_8102_motion_done value is kept in io_sts and turned into status text
                ' by Check_io_sts.
                io_sts = B_8102_motion_done(intChoiceAxisNo1)
                txtMostat1.Text = Check_io_sts(io_sts)

                io_sts = B_8102_motion_done(intChoiceAxisNo2)
                txtMostat2.Text = Check_io_sts(io_sts)

                ' Points are recorded and plotted only while the second tab (index 1) is shown.
                If SSTab1.SelectedIndex = 1 Then

                    Cur_Pos(0) = CurPosX
                    Cur_Pos(1) = CurPosY

                    If bolcenter = False Then
                        ' Positions are divided by 1000 for the plot. A new point is stored only
                        ' when it differs from the last stored one, so a stationary machine adds
                        ' nothing.
                        If PPdataX(PPdataCount) <> Cur_Pos(0) / 1000 Or PPdataY(PPdataCount) <> Cur_Pos(1) / 1000 Then
                            PPdataCount = PPdataCount + 1
                            ' PPdataX/PPdataY act as a ring of slots 1–255. After slot 255 the
                            ' count wraps to 1, so slot 0 is used only as the starting comparison
                            ' value after a reset.
                            If PPdataCount > 255 Then PPdataCount = 1
                            PPdataX(PPdataCount) = Cur_Pos(0) / 1000
                            PPdataY(PPdataCount) = Cur_Pos(1) / 1000

                            ' Points are stored even when they fall outside the current X or Y
                            ' axis range, but only points inside the range are sent to the plot.
                            If Cur_Pos(0) / 1000 >= Scope.XAxis.Minimum And Cur_Pos(0) / 1000 <= Scope.XAxis.Maximum And _
                               Cur_Pos(1) / 1000 >= Scope.YAxis.Minimum And Cur_Pos(1) / 1000 <= Scope.YAxis.Maximum Then
                                Scope.AppendXY(Cur_Pos(0) / 1000, Cur_Pos(1) / 1000, 0)
                            End If

                        End If
                    Else

                        ' While bolcenter is True, stored points are replayed instead of recorded,
                        ' starting after RunPPdataCount. The first tick draws up to 6 points and
                        ' sets bolcenter2. Later ticks run PPdataCount - 5 iterations, or none
                        ' when PPdataCount is 5 or less.
                        If bolcenter2 Then
                            For i As Integer = 0 To PPdataCount - 6
                                ' Example: with PPdataCount 20 and RunPPdataCount 6, the 15
                                ' iterations draw points 7 to 20, and the 15th finds nothing left
                                ' and clears both flags.
                                If RunPPdataCount < PPdataCount Then

                                    RunPPdataCount = RunPPdataCount + 1

                                    If PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum And _
                                       PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum Then
                                        Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
                                        ' DoEvents lets the plot repaint between points, but it
                                        ' also lets other UI handlers run in the middle of this
                                        ' tick.
                                        Application.DoEvents()
                                    End If
                                Else
                                    bolcenter = False
                                    bolcenter2 = False
                                End If
                            Next
                        Else
                            For i As Integer = 0 To 5


                                If RunPPdataCount < PPdataCount Then
                                    RunPPdataCount = RunPPdataCount + 1

                                    If PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum And PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum And _
                                       PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum And PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum Then
                                        Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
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
                ' Mode selection, card switching, saving and closing are enabled only while both
                ' axes report 0 from B_8102_motion_done. This is re-evaluated on every tick.
                If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then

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
