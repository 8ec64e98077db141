' Drives one axis of a motion card from a form. A five-way mode selector (DBoolean1) picks home,
' pulser, velocity, relative or absolute motion. A two-button control (DBoolean2) starts a move in
' either direction through the B_8164_ calls, while a timer polls the axis to refresh position,
' speed, I/O and interrupt displays. Load reads the configuration, fills the controls under
' para_flag = 1, starts the worker threads and only then sets IsInitializing to True, so the
' guarded handlers act only between Load finishing and Closed clearing it. The flags DBoolean2go
' and timer1go keep the move handler and the timer tick from running over each other.
Option Strict Off
Option Explicit On
Partial Friend Class Operate64
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Lazily creates the shared form and creates a fresh one whenever the held instance is missing
	''' or disposed, so callers always get a usable form. m_InitializingDefInstance is True only
	''' while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As Operate64
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Operate64()
				m_InitializingDefInstance = False
			End If
			' The assignment to the property name is the VB-style return value of the getter.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Operate64)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' Load sets this to True as its last step and Closed sets it back to False. The handlers below
	''' exit while it is False, so it acts as an "events are live" switch rather than marking the
	''' start-up phase.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
Private Sub CMD_P_change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_P_change.Click
        ' Retargets the selected axis to its second absolute position. The timer enables this
        ' button only while the axis status is 12 and absolute mode is selected.
        Call B_8164_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))
    End Sub

Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click
        ' The button caption holds the toggle state, so the curve window is shown or closed
        ' depending on what the text currently says.
        If CMD_Show_Vel.Text = "Show Curve" Then
            Velocity64.DefInstance.Show()
            CMD_Show_Vel.Text = "Close Curve"
        Else
            Call Velocity64.DefInstance.Close()
            CMD_Show_Vel.Text = "Show Curve"
        End If
    End Sub

Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_V_Change.Click
        ' Changes the speed of the selected axis to its configured maximum, using the acceleration
        ' time for the transition. The timer enables this button only while the motion status is
        ' 12 and home mode is not selected.
        Call B_8164_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
    End Sub

Private Sub CMDClearINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDClearINT.Click
        ' Zeroes the three per-axis interrupt counters that Timer1_Tick shows in Text3_0, Text3_1
        ' and Text3_2, so the displays restart from 0 on the next tick.
        Int_count(intChoiceAxisNo) = 0
        Event_int_factor(intChoiceAxisNo) = 0
        Error_int_factor(intChoiceAxisNo) = 0
    End Sub

Private Sub DBoolean1_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        Dim pulserOn As Boolean
        Dim homeOn, velocityOn, relativeOn, absoluteOn As Boolean
        ' Ignores clicks until Load has finished and after the form has closed.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' para_flag is 1 while Load fills the controls, so state changes made by code during that
        ' fill do not run the mode logic.
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Selecting a mode makes the direction buttons operable. Clearing one turns them into grey
        ' indicators and stops here, so no mode is applied. The same colour pairs mark control and
        ' indicator states throughout the form.
        If e.state = 1 Then
            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
        Else
            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(12632256)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(12632256)
            Exit Sub
        End If
        ' DBoolean1 is set up in Load with five buttons, numbered 0 to 4; any higher number is
        ' ignored.
        If e.buttonNo > 4 Then
            Exit Sub
        End If
        ' Button order maps to modes: 0 home, 1 pulser, 2 velocity, 3 relative, 4 absolute. Each
        ' branch below needs exactly one of them set, which the radio-button setup enforces. If
        ' none matches, nothing changes.
        homeOn = DBoolean1.GetState(0)
        pulserOn = DBoolean1.GetState(1)
        velocityOn = DBoolean1.GetState(2)
        relativeOn = DBoolean1.GetState(3)
        absoluteOn = DBoolean1.GetState(4)
        ' Home is stored as mode 4 and opens the HomeMove64 dialog modally before the next line
        ' runs. Home, pulser and velocity modes all force single (non-repeat) moves by checking
        ' and locking the repeat option.
        If homeOn And Not pulserOn And Not velocityOn And Not relativeOn And Not absoluteOn Then
            CMD_Speed_Profile.Enabled = False
            Play_Key2.Text = "Home Move-"
            Play_Key1.Text = "Home Move+"
            Single_axis_move_mode(intChoiceAxisNo) = 4
            Call HomeMove64.DefInstance.ShowDialog()
            grp_Single_axis_move_repeat_mode_0.Enabled = False
            grp_Single_axis_move_repeat_mode_1.Enabled = False
            grp_Single_axis_move_repeat_mode_0.Checked = True
        ElseIf Not homeOn And pulserOn And Not velocityOn And Not relativeOn And Not absoluteOn Then
            CMD_Speed_Profile.Enabled = False
            Single_axis_move_mode(intChoiceAxisNo) = 3
            Call MPconfig64.DefInstance.ShowDialog()
            grp_Single_axis_move_repeat_mode_0.Enabled = False
            grp_Single_axis_move_repeat_mode_1.Enabled = False
            grp_Single_axis_move_repeat_mode_0.Checked = True
        ElseIf Not homeOn And Not pulserOn And velocityOn And Not relativeOn And Not absoluteOn Then
            CMD_Speed_Profile.Enabled = False
            Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            grp_Single_axis_move_repeat_mode_0.Enabled = False
            grp_Single_axis_move_repeat_mode_1.Enabled = False
            grp_Single_axis_move_repeat_mode_0.Checked = True
        ElseIf Not homeOn And Not pulserOn And Not velocityOn And relativeOn And Not absoluteOn Then
            CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
            grp_Single_axis_move_repeat_mode_0.Enabled = True
            grp_Single_axis_move_repeat_mode_1.Enabled = True
            grp_Single_axis_move_repeat_mode_0.Checked = True
        ElseIf Not homeOn And Not pulserOn And Not velocityOn And Not relativeOn And absoluteOn Then
            CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
            grp_Single_axis_move_repeat_mode_0.Enabled = True
            grp_Single_axis_move_repeat_mode_1.Enabled = True
            grp_Single_axis_move_repeat_mode_0.Checked = True
        End If
    End Sub

Private Sub DBoolean2_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        Dim Pulse_Position As Double
        Dim Target_Position As Double
        ' Clicks are ignored until Load has finished.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' DBoolean2go marks this handler as busy. A nested click returns at once, and Timer1_Tick
        ' skips its whole tick while the flag is set. Every exit path below must clear it again.
        If DBoolean2go Then
            Exit Sub
        End If
        DBoolean2go = True
        ' Only buttons 0 and 1 exist. Button 1 starts the forward or first-position move, and
        ' button 0 the backward or second-position move.
        If e.buttonNo > 1 Then
            DBoolean2go = False
            Exit Sub
        End If
        ' A release (state 0) ends the run. It clears in_move and unlocks navigation,
        ' configuration and the mode selector. Timer1_Tick sends this same release for both
        ' buttons when a single move completes.
        If e.state = 0 Then
            in_move = 0
            Next_Card.Enabled = True
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True
            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
            grp_Single_axis_move_repeat_mode_0.Enabled = True
            grp_Single_axis_move_repeat_mode_1.Enabled = True
            grp_Single_axis_move_profile_0.Enabled = True
            grp_Single_axis_move_profile_1.Enabled = True
            Move_Delay.Enabled = True
            Distance.Enabled = True
            Start_Velocity.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
            DBoolean2go = False
            Exit Sub
        Else
            ' A press locks every control that could change the axis or its parameters during the
            ' move, and turns the mode selector into an indicator.
            Next_Card.Enabled = False
            Next_Axis.Enabled = False
            Save_Config.Enabled = False
            Close_Renamed.Enabled = False
            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(12632256)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(12632256)
            grp_Single_axis_move_repeat_mode_0.Enabled = False
            grp_Single_axis_move_repeat_mode_1.Enabled = False
            grp_Single_axis_move_profile_0.Enabled = False
            grp_Single_axis_move_profile_1.Enabled = False
            Move_Delay.Enabled = False
            Distance.Enabled = False
            Start_Velocity.Enabled = False
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
            ' A nonzero motion status means the axis is still busy. The press is refused and both
            ' buttons are reset. Velocity64 is taken off TopMost while the message box is up and
            ' restored afterwards.
            If CBool(B_8164_motion_done(intChoiceAxisNo)) Then
                Velocity64.DefInstance.TopMost = False
                Call MsgBox("Axis is Not Ready or In moving")
                Velocity64.DefInstance.TopMost = True
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
                DBoolean2go = False
                Exit Sub
            End If
            ' in_move is 1 while a repeat run set up below is in progress, so a second press is
            ' refused until a release clears it.
            If in_move Then
                Velocity64.DefInstance.TopMost = False
                Call MsgBox("In repreat mode moving")
                Velocity64.DefInstance.TopMost = True
                DBoolean2go = False
                Exit Sub
            End If
            ' Copies the selected axis into the shared intChoiceAxisNoa before any move is
            ' started.
            intChoiceAxisNoa = intChoiceAxisNo
            If e.buttonNo = 1 Then
                ' Absolute mode with button 1 goes to the first absolute position. Profile 0 uses
                ' the T-curve call and any other value the S-curve call, which also passes the
                ' S-section values.
                If DBoolean1.GetState(4) = 1 Then
                    If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            Call B_8164_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            ' The direction is worked out after the start by comparing the card's
                            ' target with the current position. For example, target 5000 with the
                            ' axis at 1200 gives 1, and a target equal to the current position
                            ' gives -1.
                            Call B_8164_get_target_pos(intChoiceAxisNo, Target_Position)
                            Call B_8164_get_position(intChoiceAxisNo, Pulse_Position)
                            If Target_Position > Pulse_Position Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        Else
                            Call B_8164_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            Call B_8164_get_target_pos(intChoiceAxisNo, Target_Position)
                            Call B_8164_get_position(intChoiceAxisNo, Pulse_Position)
                            If Target_Position > Pulse_Position Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        ' In repeat mode no move is started here. The handler raises Thread0_go,
                        ' records the pressed button in Thread0_plus and sets intSelectedIndexa to
                        ' 0 for absolute (1 for relative). It then sets in_move to 1.
                        in_move = 0
                        Thread0_go = 1
                        Thread0_plus = e.buttonNo
                        intSelectedIndexa = 0
                        in_move = 1
                    End If
                ElseIf DBoolean1.GetState(3) = 1 Then
                    If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            ' The forward relative move passes the configured distance unchanged,
                            ' and the sign of that distance gives the direction. For example, 500
                            ' gives 1, while 0 or a negative distance gives -1.
                            Call B_8164_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        Else
                            Call B_8164_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        in_move = 0
                        Thread0_go = 1
                        Thread0_plus = e.buttonNo
                        intSelectedIndexa = 1
                        in_move = 1
                    End If
                ElseIf DBoolean1.GetState(2) = 1 Then
                    ' The forward velocity move runs with the configured signed speeds and always
                    ' records direction 1. Profile 0 uses the T-curve call and any other value the
                    ' S-curve call.
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        Call B_8164_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = 1
                    Else
                        Call B_8164_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = 1
                    End If
                ElseIf DBoolean1.GetState(1) = 1 Then
                    ' Both direction buttons start the same pulser move with the unsigned maximum
                    ' speed. Direction 0 records that neither direction applies.
                    Call B_8164_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = 0
                ElseIf DBoolean1.GetState(0) = 1 Then
                    ' With Check1 unchecked, home_move uses the maximum speed as configured. With
                    ' it checked, home_search forces a positive speed and takes its last argument
                    ' from the HomeMove64 dialog's Text3.
                    If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        Call B_8164_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                    Else
                        Call B_8164_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove64.DefInstance.Text3.Text))
                    End If
                    ' For the forward home move, the direction follows only the sign of the
                    ' configured maximum speed, whichever homing call was used.
                    If Single_axis_move_speed_max(intChoiceAxisNo) > 0 Then
                        move_direction(intChoiceAxisNo) = 1
                    Else
                        move_direction(intChoiceAxisNo) = -1
                    End If
                Else
                    ' No mode is selected, so the press is undone by clearing both buttons.
                    ' Nothing was sent to the card.
                    Velocity64.DefInstance.TopMost = False
                    Call MsgBox("Press 'Operation Mode' Button First")
                    Velocity64.DefInstance.TopMost = True
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
            Else    '*******************Backward *************************
                ' The backward branches mirror the forward ones. Absolute mode targets the second
                ' position, and relative and velocity moves negate the configured values.
                If DBoolean1.GetState(4) = 1 Then
                    If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                            Call B_8164_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            Call B_8164_get_target_pos(intChoiceAxisNo, Target_Position)
                            Call B_8164_get_position(intChoiceAxisNo, Pulse_Position)
                            If Target_Position > Pulse_Position Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        Else
                            Call B_8164_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            Call B_8164_get_target_pos(intChoiceAxisNo, Target_Position)
                            Call B_8164_get_position(intChoiceAxisNo, Pulse_Position)
                            If Target_Position > Pulse_Position Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        in_move = 0
                        Thread0_go = 1
                        Thread0_plus = e.buttonNo
                        intSelectedIndexa = 0
                        in_move = 1
                    End If
                ElseIf DBoolean1.GetState(3) = 1 Then
                    If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                            ' The relative distance is negated, and the recorded direction is the
                            ' reverse of its sign. For example, a distance of 500 moves by -500
                            ' and records -1; a distance of 0 records 1.
                            Call B_8164_start_tr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                move_direction(intChoiceAxisNo) = -1
                            Else
                                move_direction(intChoiceAxisNo) = 1
                            End If
                        Else
                            Call B_8164_start_sr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                            If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                                move_direction(intChoiceAxisNo) = -1
                            Else
                                move_direction(intChoiceAxisNo) = 1
                            End If
                        End If
                    Else
                        in_move = 0
                        Thread0_go = 1
                        Thread0_plus = e.buttonNo
                        intSelectedIndexa = 1
                        in_move = 1
                    End If
                ElseIf DBoolean1.GetState(2) = 1 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                        ' Both the start and maximum speeds are negated, so a positive configured
                        ' profile runs the axis in reverse. The direction is always -1.
                        Call B_8164_tv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = -1
                    Else
                        Call B_8164_sv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                        move_direction(intChoiceAxisNo) = -1
                    End If
                ElseIf DBoolean1.GetState(1) = 1 Then
                    Call B_8164_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = 0
                ElseIf DBoolean1.GetState(0) = 1 Then
                    If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        Call B_8164_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                    Else
                        ' Backward homing with Check1 checked forces a negative search speed. For
                        ' example, a configured maximum of 2000 or -2000 both search at -2000.
                        Call B_8164_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), -Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove64.DefInstance.Text3.Text))
                    End If
                    ' Direction is 1 only when the configured maximum speed is positive and Check1
                    ' is unchecked; every other combination records -1.
                    If Single_axis_move_speed_max(intChoiceAxisNo) > 0 And Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        move_direction(intChoiceAxisNo) = 1
                    Else
                        move_direction(intChoiceAxisNo) = -1
                    End If
                Else
                    Velocity64.DefInstance.TopMost = False
                    Call MsgBox("Press 'Operation Mode' Button First")
                    Velocity64.DefInstance.TopMost = True
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
            End If
            ' Clears the busy flag after every press path that reaches this point, including the
            ' no-mode path.
            DBoolean2go = False
        End If
    End Sub

Private Sub Operate64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Selects the last card and its first axis, with four axes per card. For example, if
        ' MAX_CARDS_PCI_8164 is 2, card 1 and axis 4 are chosen.
        intChoiceCardNo = MAX_CARDS_PCI_8164 - 1
        intChoiceAxisNo = (MAX_CARDS_PCI_8164 - 1) * 4
         Call Load_Config64()
        DBoolean1.ButtonNum = 5
        DBoolean1.RadioButton = True
        DBoolean3.Caption = "Stop"
        ' para_flag = 1 around DisplayData keeps TextChanged and DBoolean1 handlers inert while
        ' the controls are filled from the loaded configuration.
        para_flag = 1

        Call DisplayData()
        ' The change buttons start disabled; Timer1_Tick enables them once the axis status allows
        ' it.
        CMD_P_change.Enabled = False
        CMD_V_Change.Enabled = False
        para_flag = 0
        Thread_0.Start()
        INT_occur64 = False
        Call Create_Thread64()

        IntThread_0.Start()
        ' Set last, so every guarded handler and the timer start acting only after the threads
        ' have been started.
        DefInstance.IsInitializing = True

    End Sub

Private Sub Operate64_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' When Text7 reads "Wait INP" the axis gets an emergency stop. Otherwise it gets a slowed
        ' stop using the axis's deceleration time.
        If Text7.Text = "Wait INP" Then
            Call B_8164_emg_stop(intChoiceAxisNo)
        Else
            Call B_8164_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))
        End If
        Call Close_Error_Detect()
        Call Velocity64.DefInstance.Close()
        CMD_Show_Vel.Text = "Show Curve"
        ' The worker threads started in Load are aborted here, after the axis stop is issued.
        Thread_0.Abort()
        Call Close_Thread64()
        IntThread_0.Abort()
        bolOperate64a = False
        ' Cleared last so later events on this instance fall through their guards.
        DefInstance.IsInitializing = False
    End Sub

Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
        ' Writes the value typed in Text6 as the new feedback, command and target position and
        ' zeroes the error counter, so all four readings agree. The command value goes through
        ' CInt, which rounds halves to even. For example, 10.5 becomes 10 and 11.5 becomes 12.
        Call B_8164_set_position(intChoiceAxisNo, CDbl(Text6.Text))
        Call B_8164_set_command(intChoiceAxisNo, CInt(CDbl(Text6.Text)))
        Call B_8164_reset_error_counter(intChoiceAxisNo)
        Call B_8164_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))
    End Sub

Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
        Dim test As Double
        ' Ignored until Load has finished, and while para_flag shows the control is being filled
        ' by code.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' A text that CDbl cannot parse jumps to L0, which reports it and leaves the stored speed
        ' range unchanged.
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Stores the new speed range for the selected axis and sends it to the card on every valid
        ' edit.
        Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)
        Call B_8164_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub

Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged
        Dim test As Double
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Only checks that Text6 parses as a number; Set_Position_Bn_Click reads the text again
        ' when it is used.
        test = CDbl(Text6.Text)
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub

Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim errorCounter, motionDone As Integer
        Dim feedbackPos, targetPos As Double
        Dim commandPos As Integer
        Dim IO_status As Integer
        Dim Current_Vel As Double
        On Error GoTo L0
        ' The tick does nothing unless the selected card type matches the string checked here.
        If ChoiceCardType <> "PCI-8164" Then Exit Sub
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' timer1go stops a tick from re-entering itself, including through the
        ' DBoolean2_ButtonClick calls near the end. The tick is also skipped while a button press
        ' is still being handled.
        If timer1go Then
            Exit Sub
        End If
        If DBoolean2go Then
            Exit Sub
        End If
        timer1go = True
        '********** status check for commad=0 command***************************
        '*************when axis is not moving, enable change
        If B_8164_motion_done(intChoiceAxisNo) = 12 Then
            CMD_V_Change.Enabled = True
            If DBoolean1.GetState(4) = 1 Then
                CMD_P_change.Enabled = True
            Else
                CMD_P_change.Enabled = False
            End If
        Else
            CMD_P_change.Enabled = False
            CMD_V_Change.Enabled = False
        End If
        ' Home mode overrides the check above and always keeps both change buttons disabled.
        If DBoolean1.GetState(0) = 1 Then
            CMD_P_change.Enabled = False
            CMD_V_Change.Enabled = False
        End If
        '********** end of status check for commad=0 command***************************
        Call B_8164_get_io_status(intChoiceAxisNo, IO_status)

        ' Each indicator shows one bit of the I/O status word, from bit 0 for alm through bit 13
        ' for SSD3. Bits 5 to 7 and 10 are not displayed.
        DBoolean4.SetState(9, 1 And IO_status)   'alm
        DBoolean4.SetState(8, 2 And IO_status)   'PEL
        DBoolean4.SetState(7, 4 And IO_status)   'MEL
        DBoolean4.SetState(6, 8 And IO_status)   'Org
        DBoolean4.SetState(5, 16 And IO_status)  'EZ
        DBoolean4.SetState(4, 256 And IO_status)    'SPEL
        DBoolean4.SetState(3, 512 And IO_status)    'SMEL
        If errorCounter > 1 Then
            DBoolean4.SetState(2, 2048 And IO_status)  'SSD1
        End If
        DBoolean4.SetState(1, 4096 And IO_status)  'SSD2
        DBoolean4.SetState(0, 8192 And IO_status)  'SSD3

        ' Pulser mode (3) shows a speed of 0 instead of querying the card.
        If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then
            Call B_8164_get_current_speed(intChoiceAxisNo, Current_Vel)
        Else
            Current_Vel = 0
        End If
        Show_Vel.Text = Str(Current_Vel)
        ' The interrupt factors are shown in hexadecimal and the count in decimal.
        ' CMDClearINT_Click resets all three.
        Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))
        Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))
        Text3_0.Text = CStr(Int_count(intChoiceAxisNo))
        Call B_8164_get_command(intChoiceAxisNo, commandPos)
        Command_Position.Text = Str(commandPos)
        Call B_8164_get_position(intChoiceAxisNo, feedbackPos)
        Text5_1.Text = Str(feedbackPos)
        Call B_8164_get_error_counter(intChoiceAxisNo, errorCounter)
        Text5_2.Text = Str(errorCounter)
        Call B_8164_get_target_pos(intChoiceAxisNo, targetPos)
        Text5_3.Text = Str(targetPos)
        motionDone = B_8164_motion_done(intChoiceAxisNo)
        ' Text7 shows the raw motion status. Closed compares this text when choosing how to stop
        ' the axis.
        Text7.Text = Str(motionDone)

        ' In single-move mode, a status of 0 while Next_Card is disabled (locked by a button
        ' press) means the started move has finished.
        If grp_Single_axis_move_repeat_mode_0.Checked = True Then
            If B_8164_motion_done(intChoiceAxisNo) = 0 And Next_Card.Enabled = False Then
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
                ' Clears both direction buttons and sends a release for each to
                ' DBoolean2_ButtonClick. The release path unlocks every control the press
                ' disabled.
                Call DBoolean2.SetState(0, 0)
                Call DBoolean2.SetState(1, 0)
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))
            End If
        End If

        timer1go = False

        Exit Sub
L0:
        ' Any runtime error in the tick lands here and clears timer1go, so the next tick can still
        ' run.
        timer1go = False
    End Sub
End Class
