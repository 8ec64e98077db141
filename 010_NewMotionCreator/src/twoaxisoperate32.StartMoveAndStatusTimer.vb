' Starts single-axis moves for the two axes shown on the twoaxisoperate32 form, polls the card on
' a timer to show their status, and keeps the per-axis parameter arrays in step with the form's
' text boxes. stratmove picks the axis and operation mode for one side of the form. It then either
' starts a move whose profile follows the curve and acceleration settings, or, in repeat mode,
' only sets the repeat flags and in_move. Timer1_Tick reads I/O status, signed speed and position
' for both selected axes, plots the speeds and re-enables the controls once a non-repeat move is
' done. DisplayData writes the arrays for intChoiceAxisNo1 and intChoiceAxisNo2 into the controls,
' and the TextChanged handlers write edited values back into the same arrays, indexed by the
' currently selected axis numbers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate32
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index selects the form side: 0 for the first axis, anything else for the second. plus
    ''' selects the target: 1 moves to OM_Position1 or by +OM_Distance, and any other value moves to
    ''' OM_Position2 or by -OM_Distance. The combo box index picks absolute (0) or relative (1); any
    ''' other index starts nothing. The move_direction recorded here is what Timer1_Tick multiplies
    ''' the unsigned speed by.
    ''' </summary>
    Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
        Dim command_pos As Double

        ' For absolute position modify

        Dim current_pos As Double

        ' Copies the axis number and operation mode for this side into the per-index arrays, so
        ' every later branch reads intChoiceAxisNoa(Index) instead of the form fields.
        If Index = 0 Then
            intChoiceAxisNoa(Index) = intChoiceAxisNo1
            intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
        Else
            intChoiceAxisNoa(Index) = intChoiceAxisNo2
            intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
        End If

        ' The repeat branches below set in_move to 1; while it is nonzero for this side, no new
        ' move is accepted and a message is shown instead.
        If in_move(Index) Then
            MsgBox("In repreat mode moving")
            Exit Sub
        End If

        If plus = 1 Then
            ' based on above result, sets direction
            If intSelectedIndexa(Index) = 0 Then
                ' For the absolute position mode but laser galvo can not set card position
                ' use the software position

                If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
                    ' Must be reset in repreat mode moving.
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
                    ' Curve_Mode 0 matches the Vel_T_Curve option set by DisplayData; a nonzero
                    ' value selects the S-curve calls.
                    If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then

                        ' With T-curve, equal signed deceleration and acceleration use the
                        ' single-rate call; otherwise both rates go to the call that takes a
                        ' separate deceleration. The test compares signed values while Abs values
                        ' are passed, so acceleration 500 with deceleration -500 takes the
                        ' separate-rate call with 500 for both.
                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then

                            B_8132_start_a_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
                            ' Direction for an absolute move is found after the start call by
                            ' comparing the commanded position with the actual one. A target of
                            ' 5000 with the axis at 1000 gives command 5000 > 1000, so +1; a
                            ' target equal to the current position gives -1.
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else

                            B_8132_start_ta_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If

                    Else

                        ' With S-curve, the single-rate S call is used only when both the T and S
                        ' parts match between acceleration and deceleration; any mismatch sends
                        ' all four magnitudes to the separate-rate call.
                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then
                            B_8132_start_s_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else
                            B_8132_start_tas_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If

                    End If
                Else '//repeat motion Positive direction
                    ' Repeat mode starts no motion here. It records the repeat direction (1 for
                    ' the plus button), clears the four switch flags and marks this side busy
                    ' through in_move, which blocks further calls until it is cleared.
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
                    switch1 = False
                    switch2 = False
                    switch3 = False
                    switch4 = False
                    ' Only this absolute repeat path stores plus per side, in Thread0_plus or
                    ' Thread1_plus.
                    If Index = 0 Then
                        Thread0_plus = plus
                    Else
                        Thread1_plus = plus
                    End If
                    in_move(Index) = 1
                End If
            ElseIf intSelectedIndexa(Index) = 1 Then

                ' Same repeat check as in absolute mode, keyed by the chosen axis number rather
                ' than by the side.
                If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0

                    If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then

                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then

                            ' Relative moves pass OM_Distance as a Double; * 1.0# keeps the sign
                            ' for the plus button, mirroring the * -1.0# used for the other
                            ' button.
                            B_8132_start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
                            ' Relative direction comes from the sign of the stored distance, not
                            ' from the card: distance 200 gives +1, while 0 or a negative distance
                            ' gives -1.
                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If

                        Else

                            B_8132_start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If

                        End If

                    Else

                        ' In relative mode with S-curve, the rs call is used whether or not
                        ' deceleration matches acceleration, and only the acceleration-side rates
                        ' are passed.
                        B_8132_start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
                        If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        End If

                    End If

                Else '//repeat motion Positive direction
                    ' Relative repeat sets the same flags as absolute repeat but does not store
                    ' plus per side.
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
                    switch1 = False
                    switch2 = False
                    switch3 = False
                    switch4 = False
                    in_move(Index) = 1

                End If
            End If
        Else
            ' Mirror of the plus branch: absolute mode targets OM_Position2 and relative mode
            ' moves by the negated distance.
            If intSelectedIndexa(Index) = 0 Then

                If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0

                    If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then

                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then

                            B_8132_start_a_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If

                        Else

                            B_8132_start_ta_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If

                        End If
                    Else
                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then

                            B_8132_start_s_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        Else


                            B_8132_start_tas_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index))))
                            B_8132_get_command(intChoiceAxisNoa(Index), command_pos)
                            B_8132_get_position(intChoiceAxisNoa(Index), current_pos)
                            If command_pos > current_pos Then
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            End If
                        End If
                    End If
                Else
                    ' A value of 2 marks repeat in the opposite direction to the plus branch's 1;
                    ' Thread0_plus and Thread1_plus are left unchanged here.
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
                    switch1 = False
                    switch2 = False
                    switch3 = False
                    switch4 = False
                    in_move(Index) = 1
                End If
            ElseIf intSelectedIndexa(Index) = 1 Then

                If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0

                    If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then

                        If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then

                            ' The distance is negated, so the direction test is inverted too:
                            ' distance 200 is sent as -200 and records -1, while a distance of 0
                            ' records +1.
                            B_8132_start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            End If

                        Else

                            B_8132_start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
                            If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                                move_direction(intChoiceAxisNoa(Index)) = -1
                            Else
                                move_direction(intChoiceAxisNoa(Index)) = 1
                            End If

                        End If

                    Else
                        B_8132_start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1.0#, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), System.Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
                        If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
                            move_direction(intChoiceAxisNoa(Index)) = -1
                        Else
                            move_direction(intChoiceAxisNoa(Index)) = 1
                        End If
                    End If
                Else
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
                    switch1 = False
                    switch2 = False
                    switch3 = False
                    switch4 = False
                    in_move(Index) = 1

                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Polling tick for both displayed axes. It returns at once for any card type other than
    ''' PCI-8132, unless DefInstance.IsInitializing is True, while bolInRWData is set, or while a
    ''' previous tick is still running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim int_pos As Integer

        Dim vel As Double

        ' Any runtime error jumps to the handler, which only clears timer1go so later ticks are
        ' not blocked.
        On Error GoTo Timer1_Tick_Error

        If ChoiceCardType <> "PCI-8132" Then
            Exit Sub
        End If

        If Not DefInstance.IsInitializing Then Exit Sub

        '// the old code can be called again when the timer1.interval is short.
        'as We have to jump code envarent.
        If bolInRWData Then
            Exit Sub
        End If

        ' timer1go keeps a tick from re-entering while one is in progress. It must be reset on
        ' every exit path, which both the normal end and the error handler do; an early Exit Sub
        ' added after this line without clearing it would stop all later polling.
        If timer1go Then Exit Sub
        timer1go = True

        Dim _io_status As Integer
        _io_status = 0
        Dim _io_status_b As Integer
        _io_status_b = 0

        ' Each status word starts at 0 before its read and is passed to the processing routine for
        ' its own side.
        B_8132_get_io_status(intChoiceAxisNo1, _io_status)
        process_io_status1(_io_status)

        B_8132_get_io_status(intChoiceAxisNo2, _io_status_b)
        process_io_status2(_io_status_b)


        'if absolute move or relative velocity move has stopped then completes abs move and resets monitoring flags

        Call B_8132_get_current_speed(intChoiceAxisNo1, vel)
        ' The card speed is multiplied by the move_direction recorded in stratmove to give a
        ' signed value: speed 2000 on an axis last moved with direction -1 shows and plots as
        ' -2000.
        velcityarray(0) = vel * move_direction(intChoiceAxisNo1)
        Show_Vel_1.Text = velcityarray(0)

        Call B_8132_get_current_speed(intChoiceAxisNo2, vel)
        velcityarray(1) = vel * move_direction(intChoiceAxisNo2)
        Show_Vel_2.Text = velcityarray(1)

        ' Both signed speeds are plotted together; the 2 matches the two entries filled above.
        DChart1.PlotCharts(velcityarray, 2)

        ' Positions are read into an Integer and shown with Str, which puts a leading space before
        ' non-negative numbers.
        Call B_8132_get_position(intChoiceAxisNo1, int_pos)
        Command_Position_1.Text = Str(int_pos)

        Call B_8132_get_position(intChoiceAxisNo2, int_pos)
        Command_Position_2.Text = Str(int_pos)

        If (Repeat_Mode_OFF_11.Checked = True) Then

            ' The first side's controls are re-enabled only when repeat is off, the axis reports
            ' motion done and Frame6 is still disabled. Once Frame6 is enabled the test fails, so
            ' this block runs once per finished move rather than on every tick.
            If B_8132_motion_done(intChoiceAxisNo1) And (Not Frame6.Enabled) Then
                Next_Card_1.Enabled = True
                Next_Axis_1.Enabled = True
                Frame6.Enabled = True

                cmd_GO_UP_1.Enabled = True
                cmd_GO_DOWN_1.Enabled = True
                Save_Config.Enabled = True
                Close_Renamed.Enabled = True
            End If

        End If
        ' Same completion check for the second side; Save_Config and Close_Renamed are shared, so
        ' either side finishing enables them.
        If Repeat_Mode_OFF_2.Checked = True Then
            If B_8132_motion_done(intChoiceAxisNo2) And (Not Frame8.Enabled) Then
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

        Exit Sub

Timer1_Tick_Error:
        timer1go = False

    End Sub

    ''' <summary>
    ''' Fills both sides of the form from the per-axis arrays, indexed by the selected axis numbers.
    ''' Each Text assignment here raises the matching TextChanged handler, which returns early when
    ''' para_flag is 1 and otherwise writes the value back to the same array.
    ''' </summary>
    Private Sub DisplayData()                      'Get axis data
        ' Each mode pair is set from one stored number: with Option Strict Off any nonzero value
        ' checks the ON button, and CBool checks the OFF button only for 0.
        Repeat_Mode_ON_11.Checked = Repeat_Mode(intChoiceAxisNo1)
        Repeat_Mode_OFF_11.Checked = Not CBool(Repeat_Mode(intChoiceAxisNo1))
        Vel_S_Curve_1.Checked = Curve_Mode(intChoiceAxisNo1)
        Vel_T_Curve_1.Checked = Not CBool(Curve_Mode(intChoiceAxisNo1))

        grp_SVON_logic_A_0.Checked = SVON_State(intChoiceAxisNo1)
        grp_SVON_logic_A_1.Checked = Not CBool(SVON_State(intChoiceAxisNo1))

        Distance1.Text = Str(OM_Distance(intChoiceAxisNo1))
        Position1_1.Text = Str(OM_Position1(intChoiceAxisNo1))
        Position1_2.Text = Str(OM_Position2(intChoiceAxisNo1))

        Start_Velocity_1.Text = Str(MP_Start_vel(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(MP_Max_vel(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(MP_Acceleration(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(MP_Deceleration(intChoiceAxisNo1))

        S_Acceleration_1.Text = Str(MP_S_Acceleration(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(MP_S_Deceleration(intChoiceAxisNo1))

        ' MP_Delay is shown divided by 1000, so a stored 1500 appears as 1.5.
        Move_Delay_1.Text = Str(MP_Delay(intChoiceAxisNo1) / 1000)

        ' The S-curve rate boxes are editable only when Curve_Mode is nonzero, which matches
        ' stratmove reading the S rates only in that case.
        If Curve_Mode(intChoiceAxisNo1) = 0 Then
            S_Deceleration_1.Enabled = False

            S_Acceleration_1.Enabled = False
        Else
            S_Deceleration_1.Enabled = True

            S_Acceleration_1.Enabled = True

        End If

        Repeat_Mode_ON_2.Checked = Repeat_Mode(intChoiceAxisNo2)
        Repeat_Mode_OFF_2.Checked = Not CBool(Repeat_Mode(intChoiceAxisNo2))
        Vel_S_Curve_2.Checked = Curve_Mode(intChoiceAxisNo2)
        Vel_T_Curve_2.Checked = Not CBool(Curve_Mode(intChoiceAxisNo2))

        grp_SVON_logic_B_0.Checked = SVON_State(intChoiceAxisNo2)
        grp_SVON_logic_B_1.Checked = Not CBool(SVON_State(intChoiceAxisNo2))

        Distance2.Text = Str(OM_Distance(intChoiceAxisNo2))
        Position2_1.Text = Str(OM_Position1(intChoiceAxisNo2))
        Position2_2.Text = Str(OM_Position2(intChoiceAxisNo2))

        Start_Velocity_2.Text = Str(MP_Start_vel(intChoiceAxisNo2))
        Maximum_Velocity_2.Text = Str(MP_Max_vel(intChoiceAxisNo2))

        T_Acceleration_2.Text = Str(MP_Acceleration(intChoiceAxisNo2))
        T_Deceleration_2.Text = Str(MP_Deceleration(intChoiceAxisNo2))

        S_Acceleration_2.Text = Str(MP_S_Acceleration(intChoiceAxisNo2))
        S_Deceleration_2.Text = Str(MP_S_Deceleration(intChoiceAxisNo2))

        Move_Delay_2.Text = Str(MP_Delay(intChoiceAxisNo2) / 1000)

        If Curve_Mode(intChoiceAxisNo2) = 0 Then
            S_Deceleration_2.Enabled = False

            S_Acceleration_2.Enabled = False
        Else
            S_Deceleration_2.Enabled = True

            S_Acceleration_2.Enabled = True
        End If

        '********************************************************************************
        'writes the change in axis number to the Axis text boxes respectively
        '********************************************************************************

        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        ' Frame8 gets the same card-and-axis caption as Frame6; for example, card 0 and axis 1
        ' give Card 0 Axis 1. The reset buttons and labels below use the axis number only.
        Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2

        'Reset Position
        Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
        Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"

        'axis number
        Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
        Label21.Text = "Axis " & intChoiceAxisNo2 & ":"

        'axis number
        Frame9.Text = "Axis " & intChoiceAxisNo1
        Frame2.Text = "Axis " & intChoiceAxisNo2

    End Sub

    ''' <summary>
    ''' Copies the first side's start velocity into MP_Start_vel for the selected axis. It returns
    ''' unless DefInstance.IsInitializing is True, and while para_flag is 1. A non-numeric entry,
    ''' including an empty box, is replaced by the stored value: with 10 stored, typing 10x restores
    ''' 10. That reassignment raises this handler again, now with numeric text.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo Start_Velocity_1_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity_1.Text) Then
            ' With Option Strict Off the text converts implicitly to the array's type; a
            ' conversion failure lands in the error handler and shows the message.
            MP_Start_vel(intChoiceAxisNo1) = Start_Velocity_1.Text
        Else
            Start_Velocity_1.Text = MP_Start_vel(intChoiceAxisNo1)
        End If

        Exit Sub

Start_Velocity_1_TextChanged_Error:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Follows the same store-or-restore rule as the start velocity, then rescales the chart to the
    ''' larger of the two maximum velocities.
    ''' </summary>
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        'update velocity
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo Maximum_Velocity_1_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity_1.Text) Then
            MP_Max_vel(intChoiceAxisNo1) = Maximum_Velocity_1.Text
        Else
            Maximum_Velocity_1.Text = MP_Max_vel(intChoiceAxisNo1)
        End If

        ' Both boxes are compared as numbers, and the stored maximum of the larger side goes to
        ' DChartMaxMin. For example, 3000 on side one and 5000 on side two pass the second axis's
        ' 5000, and equal values also take the second axis. A non-numeric box makes CDbl fail and
        ' shows the message.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        End If

        Exit Sub

Maximum_Velocity_1_TextChanged_Error:
        MsgBox("Float Number required ")

    End Sub

    Private Sub Distance21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo Distance1_TextChanged_Error

        If para_flag = 1 Then Exit Sub

        Exit Sub

Distance1_TextChanged_Error:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Stores the first side's deceleration. stratmove compares it with MP_Acceleration to choose a
    ''' single-rate or separate-rate profile, so a change here can switch which profile call is
    ''' made.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        'update Decceleration
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo T_Deceleration_1_TextChanged_Error

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Deceleration_1.Text) Then
            MP_Deceleration(intChoiceAxisNo1) = T_Deceleration_1.Text
        Else
            T_Deceleration_1.Text = MP_Deceleration(intChoiceAxisNo1)
        End If

        Exit Sub

T_Deceleration_1_TextChanged_Error:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores the first side's acceleration under the same rules; the sign is kept here and only
    ''' removed by Abs when stratmove passes it to the card.
    ''' </summary>
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        'update Accceleration
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo T_Acceleration_1_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_1.Text) Then
            MP_Acceleration(intChoiceAxisNo1) = T_Acceleration_1.Text
        Else
            T_Acceleration_1.Text = MP_Acceleration(intChoiceAxisNo1)
        End If

        Exit Sub

T_Acceleration_1_TextChanged_Error:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Second-side counterpart of the start velocity handler, writing to MP_Start_vel at
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
        'update start velocity
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo Start_Velocity_2_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity_2.Text) Then
            MP_Start_vel(intChoiceAxisNo2) = Start_Velocity_2.Text
        Else
            Start_Velocity_2.Text = MP_Start_vel(intChoiceAxisNo2)
        End If

        Exit Sub

Start_Velocity_2_TextChanged_Error:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Second-side maximum velocity; the chart scaling test is the same as on side one, so the
    ''' result does not depend on which box was edited.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        'update velocity
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo Maximum_Velocity_2_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity_2.Text) Then
            MP_Max_vel(intChoiceAxisNo2) = Maximum_Velocity_2.Text
        Else
            Maximum_Velocity_2.Text = MP_Max_vel(intChoiceAxisNo2)
        End If

        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        End If

        Exit Sub

Maximum_Velocity_2_TextChanged_Error:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Second-side acceleration, stored signed under intChoiceAxisNo2 with the same
    ''' restore-on-non-numeric rule.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged
        'update Accceleration
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo T_Acceleration_2_TextChanged_Error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_2.Text) Then
            MP_Acceleration(intChoiceAxisNo2) = T_Acceleration_2.Text
        Else
            T_Acceleration_2.Text = MP_Acceleration(intChoiceAxisNo2)
        End If

        Exit Sub

T_Acceleration_2_TextChanged_Error:
        MsgBox("Float Number required ")
    End Sub

End Class
