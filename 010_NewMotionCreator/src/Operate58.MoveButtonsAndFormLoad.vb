' Runs the single-axis operation window for the motion card. A five-button mode selector
' (DBoolean1) picks home, pulser, velocity, relative or absolute motion and records the choice for
' each axis. A two-button play control (DBoolean2) then starts that move on the current axis, in
' either direction. The play, mode, curve and Text6 handlers do nothing until the Load handler
' sets IsInitializing to True, and Closed clears it again after stopping the axis. Shared module
' state ties the parts together: intChoiceAxisNo picks the axis, the Single_axis_move_* arrays
' hold its parameters, move_direction keeps the sign of the last start, and in_move, Thread0_go
' and DBoolean2go flag repeat runs and a press in progress.
Option Strict Off
Option Explicit On

Imports AxADUILib
Partial Friend Class Operate58
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives one shared form instance. A new Operate58 is built when none exists or the last one
    ''' was disposed, so closing the window and asking again yields a fresh form.
    ''' m_InitializingDefInstance is True only while that constructor runs. The setter replaces the
    ''' instance outright.
    ''' </summary>
    Public Shared Property DefInstance() As Operate58
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Operate58()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Operate58)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Wraps m_IsInitializing. The handlers in this class carry on only while it is True. Load sets
    ''' it True as its last step and Closed sets it False, so clicks and text changes made before
    ''' loading completes, or after closing, are ignored.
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
    ''' Empty body, so a click routed here has no effect.
    ''' </summary>
    Private Sub CMD_P_change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click


        ' The button caption doubles as the toggle state. "Show Curve" opens the curve window, and
        ' any other caption closes it. Closed resets the caption so the next session starts from
        ' "Show Curve".
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If CMD_Show_Vel.Text = "Show Curve" Then
            Velocity58.DefInstance.Show()
            CMD_Show_Vel.Text = "Close Curve"
        Else
            Velocity58.DefInstance.Close()
            CMD_Show_Vel.Text = "Show Curve"
        End If

    End Sub
    Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Handles a press on the mode selector. It first arms or greys out the play buttons. It then
    ''' works out which single mode is on and records it for the current axis.
    ''' </summary>
    Private Sub DBoolean1_ButtonClick(ByVal sender As Object, ByVal e As _DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick


        If Not (DefInstance.IsInitializing) Then Exit Sub

        ' para_flag is 1 while Load pushes saved values into the controls, so events raised by
        ' that refresh are not taken as user picks.
        If para_flag = 1 Then Exit Sub

        ' State 1 turns DBoolean2 into a live control. Any other state makes it an indicator and
        ' returns before a mode is recorded, so turning a mode off leaves Single_axis_move_mode
        ' unchanged.
        If e.state = 1 Then

            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        Else
            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            Exit Sub
        End If
        ' Only button numbers 0 to 4 exist on this selector, which Load sets to five buttons.
        If e.buttonNo > 4 Then Exit Sub
        Dim homeOn, pulserOn, velocityOn, relativeOn, absoluteOn As Boolean
        ' Button order is 0 home, 1 pulser, 2 velocity, 3 relative, 4 absolute. The same indexes
        ' are read again in DBoolean2_ButtonClick.
        homeOn = DBoolean1.GetState(0)

        pulserOn = DBoolean1.GetState(1)
        velocityOn = DBoolean1.GetState(2)
        relativeOn = DBoolean1.GetState(3)
        absoluteOn = DBoolean1.GetState(4)


        ' A branch runs only when exactly one button is on. With two on, or none, the mode and
        ' captions stay as they were.
        If homeOn = True And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = False Then
            CMD_Speed_Profile.Enabled = False
            Play_Key2.Text = "Home Move-"
            Play_Key1.Text = "Home Move+"
            ' Mode codes stored per axis are 4 home, 3 pulser, 2 velocity, 1 relative and 0
            ' absolute. The speed-profile button is enabled only for the two positional modes, 1
            ' and 0.
            Single_axis_move_mode(intChoiceAxisNo) = 4
            ' ShowDialog is modal, so this handler waits here until the home settings dialog
            ' closes. The pulser branch waits on its dialog the same way.
            HomeMove58.DefInstance.ShowDialog()
        ElseIf homeOn = False And pulserOn = True And velocityOn = False And relativeOn = False And absoluteOn = False Then
            CMD_Speed_Profile.Enabled = False
            Single_axis_move_mode(intChoiceAxisNo) = 3
            MPconfig58.DefInstance.ShowDialog()
        ElseIf homeOn = False And pulserOn = False And velocityOn = True And relativeOn = False And absoluteOn = False Then
            CMD_Speed_Profile.Enabled = False
            Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = True And absoluteOn = False Then
            CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = True Then
            CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0

        End If


    End Sub

    ''' <summary>
    ''' Handles the two play buttons. Button 1 is forward or position 1 and button 0 is backward or
    ''' position 2. Releasing a button unlocks the form. Pressing one locks the form, starts the
    ''' move for the mode picked on DBoolean1, and then checks the axis state.
    ''' </summary>
    Private Sub DBoolean2_ButtonClick(ByVal sender As Object, ByVal e As _DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick



        If Not (DefInstance.IsInitializing) Then Exit Sub

        ' DBoolean2go blocks a second press from re-entering while one is still being handled.
        ' Every path that leaves after this point sets it back to False.
        If DBoolean2go = True Then Exit Sub
        DBoolean2go = True

        ' Only buttons 0 and 1 exist. Any other number clears the guard and leaves the form
        ' untouched.
        If e.buttonNo > 1 Then
            DBoolean2go = False
            Exit Sub
        End If
        Dim dblPosition As Double
        Dim dblTargetPos As Double

        ' State 0 is a release. It puts back every control that a press disables and clears
        ' in_move, which ends a repeat run as far as this form is concerned.
        If e.state = 0 Then

            in_move = 0
            Next_Card.Enabled = True
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True
            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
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
        End If

        ' From here on it is a press. Editing, saving, switching axis or card, closing and mode
        ' changes are all locked until the release branch above unlocks them.
        Next_Card.Enabled = False
        Next_Axis.Enabled = False
        Save_Config.Enabled = False
        Close_Renamed.Enabled = False

        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
        DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
        DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
        grp_Single_axis_move_repeat_mode_0.Enabled = False
        grp_Single_axis_move_repeat_mode_1.Enabled = False
        grp_Single_axis_move_profile_0.Enabled = False
        grp_Single_axis_move_profile_1.Enabled = False
        Move_Delay.Enabled = False

        Distance.Enabled = False
        Start_Velocity.Enabled = False
        S_Acceleration.Enabled = False
        S_Deceleration.Enabled = False

        Dim motionDone As Integer
        ' The motion-done code is read before any move starts. The check at the end of this
        ' handler compares this earlier value with the I/O status read after the start.
        motionDone = B_8158_motion_done(intChoiceAxisNo)
        ' A repeat run still in progress refuses a new press. The controls disabled above stay
        ' disabled until the button is released.
        If in_move <> 0 Then
            Velocity58.DefInstance.TopMost = 0

            MsgBox("In repreat mode moving")
            Velocity58.DefInstance.TopMost = 1
            DBoolean2go = False
            Exit Sub
        End If
        intChoiceAxisNoa = intChoiceAxisNo
        ' Button 1 uses position 1, the stored relative distance as given, and positive speeds.
        ' The Else branch mirrors it with position 2, the distance negated, and speeds negated.
        If e.buttonNo = 1 Then
            If DBoolean1.GetState(4) = 1 Then    'Move to position1


                ' With repeat mode 0 the card is driven directly from here. Otherwise the move is
                ' only requested through the shared flags in the Else part.
                If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                        ' The profile call leaves dblTacc, dblTx and dblTdec holding the phase
                        ' times that the timeout below is built from. It therefore has to come
                        ' before the start call.
                        Call B_8158_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)


                        ' Example: phase times of 0.2 s, 1.0 s and 0.2 s give 1.4 s × 1200, which
                        ' is 1680 ms.
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.

                        ' Called after intTimeOut_ms is set and before the start call. Keep that
                        ' order in every branch that starts a move.
                        Start_Wait_Interrupt()

                        Call B_8158_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        Call B_8158_get_target_pos(intChoiceAxisNo, dblTargetPos)

                        Call B_8158_get_position(intChoiceAxisNo, dblPosition)

                        ' Direction comes from the target position compared with the current
                        ' position, both read after the start. If they are equal, the direction is
                        ' -1.
                        If dblTargetPos > dblPosition Then
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    Else
                        ' S-curve variant of the same steps. It passes the two vs values too and
                        ' also gets dblVSvacc and dblVSvdec back. The timeout still uses only
                        ' Tacc, Tx and Tdec.
                        Call B_8158_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs1(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8158_get_target_pos(intChoiceAxisNo, dblTargetPos)

                        Call B_8158_get_position(intChoiceAxisNo, dblPosition)

                        If dblTargetPos > dblPosition Then
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    End If
                Else
                    ' Repeat mode makes no card call here. It sets Thread0_go, stores which button
                    ' was pressed in Thread0_plus, and sets intSelectedIndexa (0 for absolute, 1
                    ' for relative). in_move ends at 1, so the next press is refused until a
                    ' release.
                    in_move = 0
                    Thread0_go = 1
                    Thread0_plus = e.buttonNo
                    intSelectedIndexa = 0
                    in_move = 1
                End If
            ElseIf DBoolean1.GetState(3) = 1 Then

                If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                        Call B_8158_get_tr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_tr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        ' A relative move's direction is the sign of the stored distance. A
                        ' distance of 0 counts as -1.
                        If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    Else
                        Call B_8158_get_sr_move_profile(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_sr_move(intChoiceAxisNo, Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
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
                ' A velocity move has no end point, so no timeout is set and Start_Wait_Interrupt
                ' is not called. Button 1 always records direction 1.
                If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                    Call B_8158_tv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = 1
                Else
                    Call B_8158_sv_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = 1
                End If


            ElseIf DBoolean1.GetState(1) = 1 Then
                ' Both play buttons issue the same pulser call with the unsigned maximum speed,
                ' and direction 0 marks it as neither way.
                Call B_8158_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                move_direction(intChoiceAxisNo) = 0
            ElseIf DBoolean1.GetState(0) = 1 Then
                ' Check1 picks between the two home calls. When it is ticked, the extra argument
                ' is read from the home dialog's Text3. CDbl raises an exception there if Text3
                ' does not hold a number, and this handler has no error trap.
                If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    Call B_8158_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                Else
                    Call B_8158_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove58.DefInstance.Text3.Text))
                End If

                ' Direction follows the stored sign of speed_max, not the Abs value given to
                ' home_search. For example, a stored -1000 with Check1 ticked searches at +1000
                ' but records -1.
                If Single_axis_move_speed_max(intChoiceAxisNo) > 0 Then
                    move_direction(intChoiceAxisNo) = 1
                Else
                    move_direction(intChoiceAxisNo) = -1
                End If
            Else
                ' No mode is on. Both play buttons are reset, and the guard is cleared further
                ' down.
                Velocity58.DefInstance.TopMost = 0

                MsgBox("Press 'Operation Mode' Button First")
                Velocity58.DefInstance.TopMost = 1
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
            End If
        Else
            If DBoolean1.GetState(4) = 1 Then    'Move to position2


                If Single_axis_move_repeat_mode(intChoiceAxisNo) = 0 Then
                    If Single_axis_move_profile(intChoiceAxisNo) = 0 Then

                        Call B_8158_get_ta_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)


                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.

                        Start_Wait_Interrupt()

                        Call B_8158_start_ta_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        Call B_8158_get_target_pos(intChoiceAxisNo, dblTargetPos)

                        Call B_8158_get_position(intChoiceAxisNo, dblPosition)

                        If dblTargetPos > dblPosition Then
                            move_direction(intChoiceAxisNo) = 1
                        Else
                            move_direction(intChoiceAxisNo) = -1
                        End If
                    Else
                        Call B_8158_get_sa_move_profile(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_sa_move(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
                        Call B_8158_get_target_pos(intChoiceAxisNo, dblTargetPos)

                        Call B_8158_get_position(intChoiceAxisNo, dblPosition)

                        If dblTargetPos > dblPosition Then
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

                        ' The stored distance is negated for button 0, and direction is the
                        ' opposite of its sign. For example, a stored 500 moves -500 and records
                        ' -1, while a stored -500 moves +500 and records 1.
                        Call B_8158_get_tr_move_profile(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_tr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
                        If Single_axis_move_position_rel(intChoiceAxisNo) > 0 Then
                            move_direction(intChoiceAxisNo) = -1
                        Else
                            move_direction(intChoiceAxisNo) = 1
                        End If
                    Else
                        Call B_8158_get_sr_move_profile(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo), dblVmin, dblVmax, dblTacc, dblTdec, dblVSvacc, dblVSvdec, dblTx)
                        intTimeOut_ms = (dblTacc + dblTx + dblTdec) * 1200 'convert 'sec to ms, add 20% margin of error.
                        Start_Wait_Interrupt()
                        Call B_8158_start_sr_move(intChoiceAxisNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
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
                    ' Both speed limits are negated to run backward, and direction is recorded as
                    ' -1 whatever their stored sign.
                    Call B_8158_tv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = -1
                Else
                    Call B_8158_sv_move(intChoiceAxisNo, -1 * Single_axis_move_speed_min(intChoiceAxisNo), -1 * Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo))
                    move_direction(intChoiceAxisNo) = -1
                End If


            ElseIf DBoolean1.GetState(1) = 1 Then
                Call B_8158_pulser_vmove(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo))
                move_direction(intChoiceAxisNo) = 0
            ElseIf DBoolean1.GetState(0) = 1 Then
                If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    Call B_8158_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))
                Else
                    ' Here home_search always gets -Abs(speed_max), which is the backward
                    ' counterpart of the +Abs call for button 1.
                    Call B_8158_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), -Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove58.DefInstance.Text3.Text))
                End If
                ' Direction is 1 only when speed_max is positive and Check1 is unticked, so any
                ' search from this button records -1.
                If Single_axis_move_speed_max(intChoiceAxisNo) > 0 And Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    move_direction(intChoiceAxisNo) = 1
                Else
                    move_direction(intChoiceAxisNo) = -1
                End If
            Else
                Velocity58.DefInstance.TopMost = 0

                MsgBox("Press 'Operation Mode' Button First")
                Velocity58.DefInstance.TopMost = 1
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
            End If
        End If

        ' The guard is cleared before the status check, so a press can follow straight after any
        ' warning below.
        DBoolean2go = False

        Dim ioStatus As Integer
        ' (ioStatus And &H20) is 0 or 32. The test pairs that bit with the two motionDone codes
        ' &H11 and &H12. Either pairing reports the axis and resets both play buttons, but it does
        ' not stop a move already started above.
        Call B_8158_get_io_status(intChoiceAxisNo, ioStatus)
        ' (ioStatus And &H20) is either 0 or 32, so "> 1" means that bit is set.
        If ((ioStatus And &H20) = 0 And motionDone = &H11) Or ((ioStatus And &H20) > 1 And motionDone = &H12) Then
            Velocity58.DefInstance.TopMost = 0
            ' Check_io_sts turns the motion-done code into the text shown after the axis number.
            MsgBox("Axis " & Str(intChoiceAxisNo) & " is Not Ready or In moving:" & Check_io_sts(motionDone))
            Velocity58.DefInstance.TopMost = 1
            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
            DBoolean2go = False
        End If

    End Sub

    ''' <summary>
    ''' Sets up the form. It selects the first axis of the last card, loads the saved settings,
    ''' fills the controls, starts the three worker threads and marks the form as ready. It then
    ''' runs the configuration for each of that card's eight axes.
    ''' </summary>
    Private Sub Operate58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Integer

        ' Example: with MAX_CARDS_PCI_8158 = 4, the card is 3 and the axis is 3 × 8 = 24.
        intChoiceCardNo = (MAX_CARDS_PCI_8158 - 1)
        intChoiceAxisNo = (MAX_CARDS_PCI_8158 - 1) * 8


        Call Load_Config58() 'loads settings from last shutdown, to ensure consistency.
        ' DBoolean1 gets five buttons, indexes 0 to 4, which is what its handler and the play
        ' handler read. Radio behaviour is turned on for it.
        DBoolean1.ButtonNum = 5
        DBoolean1.RadioButton = True
        DO_B_Set.ButtonNum = 8
        DBoolean3.Caption = "Stop"
        ' para_flag stays 1 only while DisplayData writes into the controls, so the mode and Text6
        ' handlers ignore that refresh.
        para_flag = 1
        Call DisplayData() 'update the form data from existing values.
        para_flag = 0
        Thread_0.Start()
        Thread_normal_int.Start()
        Thread_error_int.Start()
        ' Set after the threads start. From here on the gated handlers in this class respond.
        DefInstance.IsInitializing = True
        Config58a.Load_Config58()
        ' Config8158 reads intChoiceAxisNo, so the loop steps it through the card's eight axes,
        ' for example 24 to 31. The line after the loop sets it back to the card's first axis.
        For I = 1 To 8
            Config58a.Config8158()

            intChoiceAxisNo = intChoiceAxisNo + 1
        Next I

        intChoiceAxisNo = (MAX_CARDS_PCI_8158 - 1) * 8

    End Sub
    ''' <summary>
    ''' Stops the current axis, closes the child windows, aborts the three threads started in Load,
    ''' and clears the flags so later events are ignored.
    ''' </summary>
    Private Sub Operate58_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        ' When bolpulsecontinuous58 is True, no stop call is made at all. Otherwise Text7 showing
        ' "Wait INP" chooses the emergency stop, and any other text chooses a slow-down stop over
        ' the axis's deceleration time.
        If Not bolpulsecontinuous58 Then
            'emmergency stop if any other mode

            If Text7.Text = "Wait INP" Then
                B_8158_emg_stop(intChoiceAxisNo)
            Else
                Call B_8158_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))
            End If
        End If
        ' Both child windows are closed here, so DefInstance builds new ones the next time they
        ' are shown.
        Velocity58.DefInstance.Close()
        SpeedProfile58b.DefInstance.Close()
        CMD_Show_Vel.Text = "Show Curve"
        Thread_0.Abort()
        Thread_normal_int.Abort()
        Thread_error_int.Abort()
        ' bolOperate58a and IsInitializing both go False, so handlers gated on IsInitializing do
        ' nothing once the form is closed.
        bolOperate58a = False

        DefInstance.IsInitializing = False

    End Sub

    ''' <summary>
    ''' Writes the Text6 value to the current axis as its position and command value, resets the
    ''' error counter, and resets the target to the same value. CDbl raises an exception if Text6 is
    ''' not numeric, and this handler has no error trap.
    ''' </summary>
    Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
        B_8158_set_position(intChoiceAxisNo, CDbl(Text6.Text))

        Call B_8158_set_command(intChoiceAxisNo, CDbl(Text6.Text))
        B_8158_reset_error_counter(intChoiceAxisNo)

        Call B_8158_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))

    End Sub
    Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged

        ' Text6 is validated only once the form is live and outside DisplayData's refresh.
        If Not (DefInstance.IsInitializing) Then Exit Sub
        Dim sFloat As Double

        On Error GoTo Errhandler
        If para_flag = 1 Then Exit Sub
        ' sFloat is local and starts at 0, so non-numeric text is replaced with "0". Example:
        ' "12a" or an empty box becomes "0". Setting Text6.Text raises this event again, but "0"
        ' is numeric, so it settles after one pass.
        If IsNumeric(Text6.Text) Then
            sFloat = CDbl(Text6.Text)
        Else
            Text6.Text = CStr(sFloat)
        End If
        Exit Sub

' Reached only if a conversion in this handler raises an error. It warns the user and leaves the
' text as it was.
Errhandler:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub
End Class
