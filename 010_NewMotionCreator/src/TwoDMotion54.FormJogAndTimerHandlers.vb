' Handles the two-axis motion form's controls. Jog buttons, keys and the Run/Stop indicators write
' shared flags and direction codes (Jog, JogType, RunButton, StopButton, OpMode), and issue
' PCI_8154 stop, home and position calls on the two axes chosen at load. The Load handler picks
' the axes and loads the configuration while bolInRWData and para_flag hold off the timer and the
' text handlers. It then starts two worker threads and only afterwards sets IsInitializing, which
' many handlers check before acting. Timer1 polls both axes, shows their values, records positions
' for the scope plot, and locks the mode and close controls while either axis moves.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class TwoDMotion54
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	'UPGRADE_NOTE: DefInstance 陳述式已被升級。按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
	Public Shared Property DefInstance() As TwoDMotion54
		Get
			' Builds a new form when none exists or the last one was disposed, so callers get a
			' live instance; m_InitializingDefInstance is raised only for the duration of the
			' constructor call.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New TwoDMotion54()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As TwoDMotion54)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	'UPGRADE_NOTE: IsInitializing 已被升級。按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Public Property IsInitializing() As Boolean
		Get
			' Load sets this True as its last step, and closing sets it False, so handlers that
			' test DefInstance.IsInitializing act only while the form is fully loaded, not during
			' Load itself.
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' JogType 2 is the code for which releasing a jog button or key sends a 0.1 slowdown stop to
	''' the axis; T_Step is disabled because StepSize is not edited in this type.
	''' </summary>
	Private Sub B_CJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_CJog.CheckedChanged
		If eventSender.Checked Then
			JogType = 2
			T_Step.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' JogType 1 enables T_Step so StepSize can be edited; with this type the jog release handlers
	''' send no stop.
	''' </summary>
	Private Sub B_IJog_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles B_IJog.CheckedChanged
		If eventSender.Checked Then
			JogType = 1
			T_Step.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Zeroes the position of both chosen axes and resets the recorded point count, so the next
	''' timer tick starts storing plot points again from index 1 on an empty plot.
	''' </summary>
	Private Sub C_Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear.Click
		Call PCI_8154.B_8154_set_position(CShort(intChoiceAxisNo1), 0)
		Call PCI_8154.B_8154_set_position(CShort(intChoiceAxisNo2), 0)
		PPdataCount = 0
		Scope.ClearPlots()
	End Sub
	
	Private Sub Home_Forward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Forward.Click
		Dim motionDone As Short
		
		' Ignored until Load has finished, and the home move is refused unless the selected axis
		' reports motion_done 0.
		If Not DefInstance.IsInitializing Then Exit Sub
		' HomeSel is 0 (O_HX) or 1 (O_HY), and the second axis is the first plus one, so this
		' picks the axis to home; with the first axis at 4 and HomeSel 1, axis 5 is homed.
		motionDone = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1 + HomeSel))
		If motionDone <> 0 Then Exit Sub
		' Homing reuses the card's circular-move speeds and acceleration time; Math.Abs makes the
		' direction depend only on the sign given here, positive for forward.
		Call PCI_8154.B_8154_home_move(CShort(intChoiceAxisNo1 + HomeSel), Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
	End Sub
	
	Private Sub Home_Backward_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Home_Backward.Click
		Dim motionDone As Short
		
		If Not DefInstance.IsInitializing Then Exit Sub
		motionDone = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1 + HomeSel))
		If motionDone <> 0 Then Exit Sub
		' Same as the forward home, but both speeds are negated, so the move runs the other way
		' whatever sign the stored speeds have.
		Call PCI_8154.B_8154_home_move(CShort(intChoiceAxisNo1 + HomeSel), -Math.Abs(Two_axis_circular_move_speed_min(intChoiceCardNo1)), -Math.Abs(Two_axis_circular_move_speed_max(intChoiceCardNo1)), Two_axis_circular_move_time_acc(intChoiceCardNo1))
	End Sub
	
	Private Sub DBoolean1_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean1.MouseDownEvent
		' A further press while RunButton is already set does nothing.
		If RunButton Then Exit Sub
		
		' The start point comes from CurPosX/CurPosY, which Timer1_Tick last filled with the
		' feedback positions.
		StartX = CurPosX
		StartY = CurPosY
		If OpMode < 2 Then
		End If
		' RunButton is raised only when both axes report motion_done 0. The indicator shows
		' pressed either way, and the mouse-up handler clears both.
		If PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0 Then
			RunButton = True
		End If
		DBoolean1.SetState(0, True)
	End Sub
	
	Private Sub DBoolean1_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean1.MouseUpEvent
		RunButton = False
		DBoolean1.SetState(0, False)
	End Sub
	
	Private Sub DBoolean2_MouseDownEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean2.MouseDownEvent
		' StopButton latches the press, so a repeated mouse-down before release does not send the
		' stops again.
		If StopButton = False Then
			' Clearing Jog drops any pending jog direction code.
			Jog = 0
			' An axis whose status reads 10 gets an emergency stop; otherwise it gets a slowdown
			' stop timed by T_Tdec. CDbl raises an error if that box is not numeric.
			If PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 10 Then
				Call PCI_8154.B_8154_emg_stop(CShort(intChoiceAxisNo1))
			Else
				Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), CDbl(T_Tdec.Text))
			End If
			If PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 10 Then
				Call PCI_8154.B_8154_emg_stop(CShort(intChoiceAxisNo2))
			Else
				Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), CDbl(T_Tdec.Text))
			End If
			StopButton = True
			DBoolean2.SetState(0, True)
		End If
	End Sub
	
	Private Sub DBoolean2_MouseUpEvent(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_MouseUpEvent) Handles DBoolean2.MouseUpEvent
		StopButton = False
		DBoolean2.SetState(0, False)
	End Sub
	
	Private Sub TwoDMotion54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Uses the last card and its first two axes, counting four axes per card. With
		' MAX_CARDS_PCI_8154 = 2, the card is 1 and the axes are 4 and 5.
		intChoiceCardNo1 = MAX_CARDS_PCI_8154 - 1
		intChoiceAxisNo1 = (MAX_CARDS_PCI_8154 - 1) * 4
		intChoiceCardNo2 = MAX_CARDS_PCI_8154 - 1
		intChoiceAxisNo2 = (MAX_CARDS_PCI_8154 - 1) * 4 + 1
		Call Load_Config54()
		' para_flag 1 keeps the speed and acceleration text handlers from writing back while
		' DisplayData fills the boxes. bolInRWData keeps Timer1_Tick from polling during
		' Button1_Click. Both are cleared once those calls return.
		para_flag = 1
		Call DisplayData()
		bolInRWData = True
		Button1_Click(eventSender, eventArgs)
		bolcenter = False
		bolInRWData = False
		para_flag = 0
		
		Call DBoolean1.InternalTest(&H8959334)
		Call DBoolean2.InternalTest(&H8959334)
		DBoolean1.Caption = "Run"
		DBoolean2.Caption = "Stop"
		XRatio = 0.5
		YRatio = 0.5
		
		StepSize = 5
		
		Page = 0
		
		' Starts in jog mode with the same frame states that O_Mode2_CheckedChanged sets; the
		' operation-mode combo is preset to index 1, which gives the distance labels in modes 0
		' and 1.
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
		
		' HomeSel 0 homes the first axis until O_HY is checked.
		HomeSel = 0
		'UPGRADE_WARNING: Couldn't resolve default property of object CmdX. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		CmdX = CDbl(T_CmdX.Text)
		'UPGRADE_WARNING: Couldn't resolve default property of object CmdY. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		CmdY = CDbl(T_CmdX.Text)
		' The Run/Stop latches and the interpolation start flag begin cleared, and JogType starts
		' at 2, the code B_CJog sets.
		StopButton = False
		RunButton = False
		InterStart = False
		JogType = 2
		'UPGRADE_WARNING: Couldn't resolve default property of object CmdX. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		CmdX = CDbl(T_CmdX.Text)
		'UPGRADE_WARNING: Couldn't resolve default property of object CmdY. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		CmdY = CDbl(T_CmdY.Text)
		
		
		' The worker threads start before IsInitializing is raised, and raising it is what lets
		' the timer and the guarded handlers begin acting.
		Thread_InterThread32.Start() 'aborted by form1-unloaD
		Thread_JogThread32.Start() 'aborted by form1-unloaD
		DefInstance.IsInitializing = True
	End Sub
	
	Private Sub TwoDMotion54_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		' Both axes get a 0.1 slowdown stop before the worker threads are aborted. The flags are
		' then cleared so the timer and guarded handlers stop acting on this form.
		Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
		Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
		Thread_InterThread32.Abort()
		Thread_JogThread32.Abort()
		bolTwoDMotion54a = False
		DefInstance.IsInitializing = False
	End Sub
	
	Private Sub O_HX_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HX.CheckedChanged
		' HomeSel selects the axis that Home_Forward and Home_Backward move: 0 for the first axis,
		' 1 for the second.
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            HomeSel = 0
        End If
	End Sub
	
	Private Sub O_HY_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_HY.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then HomeSel = 1
	End Sub
	
	Private Sub O_Mode0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode0.CheckedChanged
		' Mode 0 enables the homing, velocity profile, interpolation and distance frames and
		' disables jogging; combo index 0 gives position labels, any other index gives distance
		' labels.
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
		' Mode 1 enables the same frames as mode 0 plus DIR and Pos_Dist. Combo index 0 labels the
		' end point and the centre as absolute values; other indexes label them as distances.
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
	
	Private Sub O_Mode2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles O_Mode2.CheckedChanged
		' Mode 2 enables only the jog frames; the jog button and key handlers set direction codes
		' only when OpMode is 2.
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
		' Each tab change toggles Page between 0 and 1; changes made before Load finishes are not
		' counted.
		If Not DefInstance.IsInitializing Then Exit Sub
		Static PrevSelectTab As Integer = SSTab1.SelectedIndex
		
		If Page = 0 Then
			Page = 1
		Else
			Page = 0
		End If
		
		PrevSelectTab = SSTab1.SelectedIndex
	End Sub
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' The flags are cleared before Close, so the timer and the handlers that fire while
		' closing exit early; the Closed handler then stops the axes and the threads.
		bolTwoDMotion54a = False
		DefInstance.IsInitializing = False
		Close()
	End Sub
	
	
	Private Sub C_XB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseDown
        ' In jog mode, a press with any mouse button stores code 7 in Jog, the same code as the A
        ' key; a right press also opens this button's help text.
        If OpMode = 2 Then
            Jog = 7
        End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XB")
        End If
	End Sub
	
	Private Sub C_XF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseDown
        ' Code 5, the same as the D key; a right press also shows help.
        If OpMode = 2 Then
            Jog = 5
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("C_XF")
         End If
    End Sub
	
	Private Sub C_YB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseDown
        ' Code 8, the same as the X key.
        If OpMode = 2 Then
            Jog = 8
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_YB")
    End Sub
	
	Private Sub C_YF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseDown
        ' Code 6, the same as the W key.
        If OpMode = 2 Then
            Jog = 6
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_YF")
        End If
    End Sub
	
	Private Sub C_XF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XF.MouseUp
		' Releasing any jog button clears Jog. With JogType 2 the button's axis also gets a 0.1
		' slowdown stop: X buttons stop the first axis, Y buttons the second.
		Jog = 0
        If JogType = 2 Then
            Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
        End If
	End Sub
	
	Private Sub C_YF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YF.MouseUp
		Jog = 0
        If JogType = 2 Then
            Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
        End If
	End Sub
	
	Private Sub C_XB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
		End If
	End Sub
	
	Private Sub C_YB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_YB.MouseUp
		Jog = 0
		If JogType = 2 Then
			Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
		End If
	End Sub
	
	Private Sub TwoDMotion54_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Jog is cleared on every key press, even outside jog mode.
		Jog = 0
		Dim KeyCode As Integer = eventArgs.KeyCode
        If OpMode <> 2 Then
            Exit Sub
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object Jog. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Jog <> 0 Then
			Exit Sub
		End If
        ' E, Q, Z and C set codes 1 to 4, which the key-up handler stops on both axes. D, W, A and
        ' X set 5 to 8, the same codes as the jog buttons. Escape and any other key leave Jog at
        ' 0.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.E
                Jog = 1
            Case System.Windows.Forms.Keys.Q
                Jog = 2
            Case System.Windows.Forms.Keys.Z
                Jog = 3
            Case System.Windows.Forms.Keys.C
                Jog = 4
            Case System.Windows.Forms.Keys.D
                Jog = 5
            Case System.Windows.Forms.Keys.W
                Jog = 6
            Case System.Windows.Forms.Keys.A
                Jog = 7
            Case System.Windows.Forms.Keys.X
                Jog = 8
            Case System.Windows.Forms.Keys.Escape
            Case Else
        End Select
	End Sub
	
	Private Sub TwoDMotion54_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode
		
        'UPGRADE_WARNING: Couldn't resolve default property of object Jog. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Jog = 0 And OpMode <> 2 Then
			Exit Sub
		End If
		Jog = 0
        ' Stops are sent only for JogType 2, each with a 0.1 slowdown time. E, Q, Z and C stop
        ' both axes; D and A stop the first axis, and W and X stop the second.
        If JogType <> 2 Then
            Exit Sub
        End If
        Select Case KeyCode
            Case System.Windows.Forms.Keys.E
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case System.Windows.Forms.Keys.Q
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case System.Windows.Forms.Keys.Z
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case System.Windows.Forms.Keys.C
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case System.Windows.Forms.Keys.D
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
            Case System.Windows.Forms.Keys.W
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case System.Windows.Forms.Keys.A
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo1), 0.1)
            Case System.Windows.Forms.Keys.X
                Call PCI_8154.B_8154_sd_stop(CShort(intChoiceAxisNo2), 0.1)
            Case Else
        End Select
	End Sub
	
	Private Sub T_CmdX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdX.TextChanged
		' Timer1_Tick writes the command position here on each tick, so CmdX follows the axis;
		' text that is not numeric is ignored and CmdX keeps its last value.
		If IsNumeric(T_CmdX.Text) Then
			'UPGRADE_WARNING: Couldn't resolve default property of object CmdX. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			CmdX = CDbl(T_CmdX.Text)
		End If
	End Sub
	
	Private Sub T_CmdY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_CmdY.TextChanged
		If IsNumeric(T_CmdY.Text) Then
			'UPGRADE_WARNING: Couldn't resolve default property of object CmdY. 按一下以取得詳細資訊: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			CmdY = CDbl(T_CmdY.Text)
		End If
	End Sub
	
	Private Sub T_MVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_MVel.TextChanged
        ' The max speed for the chosen card is written only after Load and outside the para_flag
        ' window. Text that is not numeric is replaced by the stored value, which fires this
        ' handler again with numeric text. Any runtime error shows a message box instead.
        If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Fvel_chk
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_MVel.Text) Then
			Two_axis_circular_move_speed_max(intChoiceCardNo1) = VB.Val(T_MVel.Text)
		Else
			T_MVel.Text = Two_axis_circular_move_speed_max(intChoiceCardNo1)
		End If
		Exit Sub
		
Fvel_chk: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Step_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Step.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
		' Text that is not numeric is reset to the current StepSize, which is 5 after Load.
		If IsNumeric(T_Step.Text) Then
			StepSize = CDbl(T_Step.Text)
		Else
			T_Step.Text = StepSize
		End If
	End Sub
	
	Private Sub T_SVel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_SVel.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Fvel_chk
		If para_flag = 1 Then Exit Sub
		' Same scheme as T_MVel. The value goes to Two_axis_circular_move_speed_min, which the
		' home handlers pass as their first speed.
		If IsNumeric(T_SVel.Text) Then
			Two_axis_circular_move_speed_min(intChoiceCardNo1) = VB.Val(T_SVel.Text)
		Else
			T_SVel.Text = Two_axis_circular_move_speed_min(intChoiceCardNo1)
		End If
		Exit Sub
		
Fvel_chk: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Tacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tacc.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Fvel_chk
		If para_flag = 1 Then Exit Sub
		' Same scheme for the acceleration time passed to the home moves.
		If IsNumeric(T_Tacc.Text) Then
			Two_axis_circular_move_time_acc(intChoiceCardNo1) = VB.Val(T_Tacc.Text)
		Else
			T_Tacc.Text = Two_axis_circular_move_time_acc(intChoiceCardNo1)
		End If
		Exit Sub
		
Fvel_chk: 
		MsgBox("Float Number required ")
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim i As Integer
		Dim DriveSpeed As Integer
		' Polling runs only for the PCI-8154 card type, only after Load, and not while bolInRWData
		' is set.
		If ChoiceCardType <> "PCI-8154" Then Exit Sub
        If Not DefInstance.IsInitializing Then Exit Sub
        If Not bolInRWData Then
            Dim currentPos(1) As Double
            ' CurPosX/Y first receive the command positions, shown in T_CmdX/T_CmdY, which also
            ' updates CmdX/CmdY. They are then overwritten with the feedback positions, and that
            ' is the value the Run press reads.
            Call PCI_8154.B_8154_get_command(CShort(intChoiceAxisNo1), CurPosX)
            Call PCI_8154.B_8154_get_command(CShort(intChoiceAxisNo2), CurPosY)
            T_CmdX.Text = Str(CurPosX)
            T_CmdY.Text = Str(CurPosY)
            Call PCI_8154.B_8154_get_position(CShort(intChoiceAxisNo1), CurPosX)
            Call PCI_8154.B_8154_get_position(CShort(intChoiceAxisNo2), CurPosY)
            T_CurX.Text = Str(CurPosX)
            T_CurY.Text = Str(CurPosY)
            Call PCI_8154.B_8154_get_current_speed(CShort(intChoiceAxisNo1), DriveSpeed)
            Speed_X.Text = CStr(DriveSpeed)
            Call PCI_8154.B_8154_get_current_speed(CShort(intChoiceAxisNo2), DriveSpeed)
            Speed_Y.Text = CStr(DriveSpeed)
            ' The status text comes from Check_io_sts on each axis's motion_done value.
            io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1))
            txtMostat1.Text = Check_io_sts(io_sts)
            io_sts = PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2))
            txtMostat2.Text = Check_io_sts(io_sts)
            ' Points are recorded and plotted only while the second tab is shown.
            If SSTab1.SelectedIndex = 1 Then
                currentPos(0) = CurPosX
                currentPos(1) = CurPosY
                If Not bolcenter Then
                    ' Positions are scaled by 1/1000 for the plot, so 12345 becomes 12.345. A
                    ' point is stored only when it differs from the last one, so an axis at rest
                    ' adds nothing. The index runs 1 to 255, then wraps back to 1 and overwrites
                    ' the oldest points.
                    If PPdataX(PPdataCount) <> currentPos(0) / 1000 Or PPdataY(PPdataCount) <> currentPos(1) / 1000 Then
                        PPdataCount = PPdataCount + 1
                        If PPdataCount > 255 Then
                            PPdataCount = 1
                        End If
                        PPdataX(PPdataCount) = currentPos(0) / 1000
                        PPdataY(PPdataCount) = currentPos(1) / 1000
                        ' Points outside the scope's current axis ranges are stored but not drawn.
                        If ((currentPos(0) / 1000) >= Scope.XAxis.Minimum) And ((currentPos(0) / 1000) <= Scope.XAxis.Maximum) And ((currentPos(1) / 1000) >= Scope.YAxis.Minimum) And (currentPos(1) / 1000 <= Scope.YAxis.Maximum) Then
                            Scope.AppendXY(currentPos(0) / 1000, currentPos(1) / 1000)
                        End If
                    End If
                Else
                    ' When bolcenter is set, stored points are redrawn from RunPPdataCount onward.
                    ' The first tick draws up to 6 and sets bolcenter2; later ticks loop
                    ' PPdataCount-5 times. With 20 points and RunPPdataCount 0, the first tick
                    ' draws 1-6, the next draws 7-20, and its fifteenth pass clears both flags so
                    ' live recording resumes.
                    If bolcenter2 Then
                        For i = 0 To PPdataCount - 6 Step 1
                            If RunPPdataCount < PPdataCount Then
                                RunPPdataCount = RunPPdataCount + 1
                                If ((PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum) And (PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum) And (PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum) And (PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum)) Then
                                    ' Application.DoEvents after each point lets pending window
                                    ' messages, including repaints, be handled between points.
                                    Scope.AppendXY(PPdataX(RunPPdataCount), PPdataY(RunPPdataCount), 1)
                                    Application.DoEvents()
                                End If
                            Else
                                bolcenter = False
                                bolcenter2 = False
                            End If
                        Next
                    Else
                        For i = 0 To 5 Step 1
                            If RunPPdataCount < PPdataCount Then
                                RunPPdataCount = RunPPdataCount + 1
                                If ((PPdataX(RunPPdataCount) >= Scope.XAxis.Minimum) And (PPdataX(RunPPdataCount) <= Scope.XAxis.Maximum) And (PPdataY(RunPPdataCount) >= Scope.YAxis.Minimum) And (PPdataY(RunPPdataCount) <= Scope.YAxis.Maximum)) Then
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
            ' Mode, card, save and close controls are unlocked only while both axes report
            ' motion_done 0, so settings cannot change and the form cannot be closed during a
            ' move.
            If (PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo1)) = 0 And PCI_8154.B_8154_motion_done(CShort(intChoiceAxisNo2)) = 0) Then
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
    End Sub
End Class
