' Keeps a four-axis motion form in step with a PCI-8154 card and with the per-axis setting arrays.
' Timer1_Tick polls each chosen axis for its I/O status bits, current speed and position, and
' shows them in indicators, text boxes and a chart. Once a non-repeating move reports done, it
' re-enables that axis's controls. DisplayData copies the stored settings of the four chosen axes
' into the form's controls, and the TextChanged handlers copy edits back into the same arrays,
' indexed by intChoiceAxisNo1 to intChoiceAxisNo4. The flags para_flag,
' DefInstance.IsInitializing, bolInRWData and timer1go decide when each direction runs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one polling pass over the four chosen axes in a fixed order: I/O bits, then speeds and
    ''' chart, then positions, then the move-done checks. Nothing happens unless ChoiceCardType is
    ''' exactly "PCI-8154".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Holds the I/O status word first and is later reused for the motion-done code of each
        ' axis.
        Dim IoStatus As Integer
        ' The Bit constants are indicator indices counted in reverse: the lowest status bit is
        ' shown at index 14 and bit 14 at index 0.
        Const Bit14 As Short = 14
        Const Bit13 As Short = 13
        Const Bit12 As Short = 12
        Const Bit11 As Short = 11
        Const Bit10 As Short = 10
        Const Bit9 As Short = 9
        Const Bit8 As Short = 8
        Const Bit7 As Short = 7
        Const Bit6 As Short = 6
        Const Bit5 As Short = 5
        Const Bit4 As Short = 4
        Const Bit3 As Short = 3
        Const Bit2 As Short = 2
        Const Bit1 As Short = 1
        Const Bit0 As Short = 0
        Dim Speed As Double

        ' Receives the position read for each axis in turn, and the value is shown before the next
        ' read overwrites it.
        Dim feedbackPos As Integer

        ' Any runtime error jumps to Timer1_Error, which clears timer1go so the next tick can poll
        ' again.
        On Error GoTo Timer1_Error
        If ChoiceCardType = "PCI-8154" Then
            ' The pass runs only while IsInitializing is True, and this check comes before
            ' timer1go is set, so the early exit leaves the guard untouched.
            If DefInstance.IsInitializing = False Then Exit Sub

            ' While bolInRWData is set the tick skips the whole pass, so no card reads are made
            ' during that time.
            If bolInRWData Then Exit Sub

            ' Re-entry guard: if a previous pass has not yet cleared timer1go, this tick does
            ' nothing.
            If timer1go = True Then Exit Sub

            timer1go = True

            ' Fills IoStatus with the status word of the first chosen axis. The next fifteen lines
            ' each mask one bit of it.
            B_8154_get_io_status(intChoiceAxisNo1, IoStatus)

            ' Each call passes the masked value, which is zero when the bit is clear and the mask
            ' itself when the bit is set. For example, IoStatus = 5 gives 1 at index 14, 0 at
            ' index 13 and 4 at index 12.
            DBoolean5.SetState(Bit14, 1 And IoStatus)
            DBoolean5.SetState(Bit13, 2 And IoStatus)
            DBoolean5.SetState(Bit12, 4 And IoStatus)
            DBoolean5.SetState(Bit11, 8 And IoStatus)
            DBoolean5.SetState(Bit10, 16 And IoStatus)
            DBoolean5.SetState(Bit9, 32 And IoStatus)
            DBoolean5.SetState(Bit8, 64 And IoStatus)
            DBoolean5.SetState(Bit7, 128 And IoStatus)
            DBoolean5.SetState(Bit6, 256 And IoStatus)
            DBoolean5.SetState(Bit5, 512 And IoStatus)
            DBoolean5.SetState(Bit4, 1024 And IoStatus)
            DBoolean5.SetState(Bit3, 2048 And IoStatus)
            DBoolean5.SetState(Bit2, 4096 And IoStatus)
            DBoolean5.SetState(Bit1, 8192 And IoStatus)
            DBoolean5.SetState(Bit0, 16384 And IoStatus)

            ' Same bit-to-indicator mapping as above, for the second axis on DBoolean8.
            B_8154_get_io_status(intChoiceAxisNo2, IoStatus)

            DBoolean8.SetState(Bit14, 1 And IoStatus)
            DBoolean8.SetState(Bit13, 2 And IoStatus)
            DBoolean8.SetState(Bit12, 4 And IoStatus)
            DBoolean8.SetState(Bit11, 8 And IoStatus)
            DBoolean8.SetState(Bit10, 16 And IoStatus)
            DBoolean8.SetState(Bit9, 32 And IoStatus)
            DBoolean8.SetState(Bit8, 64 And IoStatus)
            DBoolean8.SetState(Bit7, 128 And IoStatus)
            DBoolean8.SetState(Bit6, 256 And IoStatus)
            DBoolean8.SetState(Bit5, 512 And IoStatus)
            DBoolean8.SetState(Bit4, 1024 And IoStatus)
            DBoolean8.SetState(Bit3, 2048 And IoStatus)
            DBoolean8.SetState(Bit2, 4096 And IoStatus)
            DBoolean8.SetState(Bit1, 8192 And IoStatus)
            DBoolean8.SetState(Bit0, 16384 And IoStatus)

            ' Same mapping for the third axis on DBoolean9.
            B_8154_get_io_status(intChoiceAxisNo3, IoStatus)

            DBoolean9.SetState(Bit14, 1 And IoStatus)
            DBoolean9.SetState(Bit13, 2 And IoStatus)
            DBoolean9.SetState(Bit12, 4 And IoStatus)
            DBoolean9.SetState(Bit11, 8 And IoStatus)
            DBoolean9.SetState(Bit10, 16 And IoStatus)
            DBoolean9.SetState(Bit9, 32 And IoStatus)
            DBoolean9.SetState(Bit8, 64 And IoStatus)
            DBoolean9.SetState(Bit7, 128 And IoStatus)
            DBoolean9.SetState(Bit6, 256 And IoStatus)
            DBoolean9.SetState(Bit5, 512 And IoStatus)
            DBoolean9.SetState(Bit4, 1024 And IoStatus)
            DBoolean9.SetState(Bit3, 2048 And IoStatus)
            DBoolean9.SetState(Bit2, 4096 And IoStatus)
            DBoolean9.SetState(Bit1, 8192 And IoStatus)
            DBoolean9.SetState(Bit0, 16384 And IoStatus)

            ' Same mapping for the fourth axis on DBoolean10.
            B_8154_get_io_status(intChoiceAxisNo4, IoStatus)

            DBoolean10.SetState(Bit14, 1 And IoStatus)
            DBoolean10.SetState(Bit13, 2 And IoStatus)
            DBoolean10.SetState(Bit12, 4 And IoStatus)
            DBoolean10.SetState(Bit11, 8 And IoStatus)
            DBoolean10.SetState(Bit10, 16 And IoStatus)
            DBoolean10.SetState(Bit9, 32 And IoStatus)
            DBoolean10.SetState(Bit8, 64 And IoStatus)
            DBoolean10.SetState(Bit7, 128 And IoStatus)
            DBoolean10.SetState(Bit6, 256 And IoStatus)
            DBoolean10.SetState(Bit5, 512 And IoStatus)
            DBoolean10.SetState(Bit4, 1024 And IoStatus)
            DBoolean10.SetState(Bit3, 2048 And IoStatus)
            DBoolean10.SetState(Bit2, 4096 And IoStatus)
            DBoolean10.SetState(Bit1, 8192 And IoStatus)
            DBoolean10.SetState(Bit0, 16384 And IoStatus)

            ' Speed is reused for all four axes, and each read is stored in velcityarray before
            ' the next read overwrites it.
            B_8154_get_current_speed(intChoiceAxisNo1, Speed)

            ' Multiplying by move_direction of the same axis gives the speed a sign. For example,
            ' a speed of 2000 with a factor of -1 stores -2000.
            velcityarray(0) = Speed * move_direction(intChoiceAxisNo1)
            ' With Option Strict Off the Double is converted to text implicitly, with no format
            ' applied.
            Show_Vel_1.Text = velcityarray(0)

            B_8154_get_current_speed(intChoiceAxisNo2, Speed)

            velcityarray(1) = Speed * move_direction(intChoiceAxisNo2)
            Show_Vel_2.Text = velcityarray(1)

            B_8154_get_current_speed(intChoiceAxisNo3, Speed)

            velcityarray(2) = Speed * move_direction(intChoiceAxisNo3)
            Show_Vel_3.Text = velcityarray(2)

            B_8154_get_current_speed(intChoiceAxisNo4, Speed)
            velcityarray(3) = Speed * move_direction(intChoiceAxisNo4)
            Show_Vel_4.Text = velcityarray(3)


            ' Plots all four stored speeds at once, so the chart gets its values only after every
            ' axis has been read.
            DChart1.PlotCharts(velcityarray, 4)

            ' Str puts a leading space before non-negative numbers, so 1500 is shown as " 1500"
            ' and -1500 as "-1500".
            B_8154_get_position(intChoiceAxisNo1, feedbackPos)
            Command_Position_1.Text = Str(feedbackPos)

            B_8154_get_position(intChoiceAxisNo2, feedbackPos)
            Command_Position_2.Text = Str(feedbackPos)

            B_8154_get_position(intChoiceAxisNo3, feedbackPos)
            Command_Position_3.Text = Str(feedbackPos)

            B_8154_get_position(intChoiceAxisNo4, feedbackPos)
            Command_Position_4.Text = Str(feedbackPos)

            ' Controls are re-enabled only for an axis whose repeat mode is off. Axes in repeat
            ' mode keep whatever state they were given.
            If Repeat_Mode_OFF_1.Checked Then
                IoStatus = B_8154_motion_done(intChoiceAxisNo1)

                ' And binds tighter than Or, so the test is IoStatus = 0 Or (16 to 21). For
                ' example, 18 passes, while 5 or 22 keeps the controls disabled.
                If IoStatus = 0 Or 16 <= IoStatus And IoStatus <= 21 Then

                    ' The Frame6 check makes the enabling run once per finished move instead of on
                    ' every tick.
                    If Frame6.Enabled = False Then
                        Next_Card_1.Enabled = True
                        Next_Axis_1.Enabled = True
                        Frame6.Enabled = True
                        cmd_GO_UP_1.Enabled = True
                        cmd_GO_DOWN_1.Enabled = True
                        ' Save_Config and Close_Renamed are shared by all four axes, so any one
                        ' axis finishing enables them, even if another axis is still moving.
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If
                End If
            End If

            ' Same done check for the second axis, gated by Frame8.
            If Repeat_Mode_OFF_2.Checked Then
                IoStatus = B_8154_motion_done(intChoiceAxisNo2)

                If IoStatus = 0 Or 16 <= IoStatus And IoStatus <= 21 Then

                    If Frame8.Enabled = False Then
                        Next_Card_2.Enabled = True
                        Next_Axis_2.Enabled = True
                        Frame8.Enabled = True
                        cmd_GO_UP_2.Enabled = True
                        cmd_GO_DOWN_2.Enabled = True
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If
                End If
            End If

            ' Same done check for the third axis, gated by Frame10.
            If Repeat_Mode_OFF_3.Checked Then
                IoStatus = B_8154_motion_done(intChoiceAxisNo3)

                If IoStatus = 0 Or 16 <= IoStatus And IoStatus <= 21 Then

                    If Frame10.Enabled = False Then
                        Next_Card_3.Enabled = True
                        Next_Axis_3.Enabled = True
                        Frame10.Enabled = True
                        cmd_GO_UP_3.Enabled = True
                        cmd_GO_DOWN_3.Enabled = True
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If
                End If
            End If

            ' Same done check for the fourth axis, gated by Frame12.
            If Repeat_Mode_OFF_4.Checked Then
                IoStatus = B_8154_motion_done(intChoiceAxisNo4)

                If IoStatus = 0 Or 16 <= IoStatus And IoStatus <= 21 Then

                    If Frame12.Enabled = False Then
                        Next_Card_4.Enabled = True
                        Next_Axis_4.Enabled = True
                        Frame12.Enabled = True
                        cmd_GO_UP_4.Enabled = True
                        cmd_GO_DOWN_4.Enabled = True
                        Save_Config.Enabled = True
                        Close_Renamed.Enabled = True
                    End If
                End If
            End If
            ' Cleared only at the end of a complete pass. A failure part way through is cleared by
            ' the error handler instead.
            timer1go = False
        End If
        Exit Sub
' Errors are swallowed without a message, so a failed card call simply ends this pass and the
' timer tries again on the next tick.
Timer1_Error:
        timer1go = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Loads the form controls from the per-axis arrays for the four chosen axes, then labels the
    ''' frames and buttons with those axis and card numbers. Each Text assignment here raises the
    ''' matching TextChanged handler, which writes the value back unless para_flag is 1 or
    ''' IsInitializing is False.
    ''' </summary>
    Private Sub DisplayData()

        'axis 1
        If Single_axis_move_repeat_mode(intChoiceAxisNo1) Then
            ' Each option pair is set both ways explicitly, so exactly one button of the pair ends
            ' up checked whatever it showed before.
            Repeat_Mode_ON_1.Checked = True
            Repeat_Mode_OFF_1.Checked = False
        Else
            Repeat_Mode_ON_1.Checked = False
            Repeat_Mode_OFF_1.Checked = True
        End If

        ' Any nonzero profile value counts as True and selects the S-curve, and zero selects the
        ' T-curve.
        If Single_axis_move_profile(intChoiceAxisNo1) Then
            Vel_S_Curve_1.Checked = True
            Vel_T_Curve_1.Checked = False
        Else
            Vel_S_Curve_1.Checked = False
            Vel_T_Curve_1.Checked = True
        End If

        ' A nonzero SVON_logic value checks the "_1" button, and zero checks the "_0" button.
        If SVON_logic(intChoiceAxisNo1) Then
            grp_SVON_logic_A_1.Checked = True
            grp_SVON_logic_A_0.Checked = False
        Else
            grp_SVON_logic_A_1.Checked = False
            grp_SVON_logic_A_0.Checked = True
        End If
        ' Str gives a leading space for non-negative values. IsNumeric still accepts that text if
        ' a handler writes it back.
        Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
        Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))
        Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))
        Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
        S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
        ' The stored delay is 1000 times the displayed number. For example, 1500 shows as " 1.5".
        Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)

        ' The S-curve acceleration and deceleration boxes can be edited only when the profile is
        ' nonzero, matching the curve choice made above.
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If

        'axis 2
        If Single_axis_move_repeat_mode(intChoiceAxisNo2) Then
            Repeat_Mode_ON_2.Checked = True
            Repeat_Mode_OFF_2.Checked = False
        Else
            Repeat_Mode_ON_2.Checked = False
            Repeat_Mode_OFF_2.Checked = True
        End If

        ' Same S-curve or T-curve choice as for the first axis, using the second axis's profile.
        If Single_axis_move_profile(intChoiceAxisNo2) Then
            Vel_S_Curve_2.Checked = True
            Vel_T_Curve_2.Checked = False
        Else
            Vel_S_Curve_2.Checked = False
            Vel_T_Curve_2.Checked = True
        End If

        If SVON_logic(intChoiceAxisNo2) Then
            grp_SVON_logic_B_1.Checked = True
            grp_SVON_logic_B_0.Checked = False
        Else
            grp_SVON_logic_B_1.Checked = False
            grp_SVON_logic_B_0.Checked = True
        End If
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
        ' Enables or disables the second axis's S-curve boxes by its profile.
        If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If

        'axis 3
        If Single_axis_move_repeat_mode(intChoiceAxisNo3) Then
            Repeat_Mode_ON_3.Checked = True
            Repeat_Mode_OFF_3.Checked = False
        Else
            Repeat_Mode_ON_3.Checked = False
            Repeat_Mode_OFF_3.Checked = True
        End If

        ' Third axis, same rules as the first.
        If Single_axis_move_profile(intChoiceAxisNo3) Then
            Vel_S_Curve_3.Checked = True
            Vel_T_Curve_3.Checked = False
        Else
            Vel_S_Curve_3.Checked = False
            Vel_T_Curve_3.Checked = True
        End If

        If SVON_logic(intChoiceAxisNo3) Then
            grp_SVON_logic_C_1.Checked = True
            grp_SVON_logic_C_0.Checked = False
        Else
            grp_SVON_logic_C_1.Checked = False
            grp_SVON_logic_C_0.Checked = True
        End If
        Distance3.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo3))
        Position3_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo3))
        Position3_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo3))
        Start_Velocity_3.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo3))
        Maximum_Velocity_3.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo3))
        T_Acceleration_3.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo3))
        T_Deceleration_3.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo3))
        S_Acceleration_3.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo3))
        S_Deceleration_3.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo3))
        Move_Delay_3.Text = Str(Single_axis_move_delay(intChoiceAxisNo3) / 1000)
        If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
            S_Acceleration_3.Enabled = False
            S_Deceleration_3.Enabled = False
        Else
            S_Acceleration_3.Enabled = True
            S_Deceleration_3.Enabled = True
        End If

        'axis 4
        If Single_axis_move_repeat_mode(intChoiceAxisNo4) Then
            Repeat_Mode_ON_4.Checked = True
            Repeat_Mode_OFF_4.Checked = False
        Else
            Repeat_Mode_ON_4.Checked = False
            Repeat_Mode_OFF_4.Checked = True
        End If

        ' Fourth axis, same rules as the first.
        If Single_axis_move_profile(intChoiceAxisNo4) Then
            Vel_S_Curve_4.Checked = True
            Vel_T_Curve_4.Checked = False
        Else
            Vel_S_Curve_4.Checked = False
            Vel_T_Curve_4.Checked = True
        End If

        If SVON_logic(intChoiceAxisNo4) Then
            grp_SVON_logic_D_1.Checked = True
            grp_SVON_logic_D_0.Checked = False
        Else
            grp_SVON_logic_D_1.Checked = False
            grp_SVON_logic_D_0.Checked = True
        End If
        Distance4.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo4))
        Position4_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo4))
        Position4_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo4))
        Start_Velocity_4.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo4))
        Maximum_Velocity_4.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo4))
        T_Acceleration_4.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo4))
        T_Deceleration_4.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo4))
        S_Acceleration_4.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo4))
        S_Deceleration_4.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo4))
        Move_Delay_4.Text = Str(Single_axis_move_delay(intChoiceAxisNo4) / 1000)
        If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
            S_Acceleration_4.Enabled = False
            S_Deceleration_4.Enabled = False
        Else
            S_Acceleration_4.Enabled = True
            S_Deceleration_4.Enabled = True
        End If

        ' The frame captions show the card and axis actually chosen, so they change whenever the
        ' chosen numbers change before this call.
        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
        Frame10.Text = "Card " & intChoiceCardNo3 & " Axis " & intChoiceAxisNo3
        Frame12.Text = "Card " & intChoiceCardNo4 & " Axis " & intChoiceAxisNo4

        ' Reset button and label texts are built from the axis numbers only, without the card
        ' number.
        Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
        Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"
        Button3.Text = "Axis" & intChoiceAxisNo3 & " Reset"
        Button4.Text = "Axis" & intChoiceAxisNo4 & " Reset"
        Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
        Label21.Text = "Axis " & intChoiceAxisNo2 & ":"
        Label110.Text = "Axis " & intChoiceAxisNo3 & ":"
        Label112.Text = "Axis " & intChoiceAxisNo4 & ":"

        Frame9.Text = "Axis " & intChoiceAxisNo1
        Frame2.Text = "Axis " & intChoiceAxisNo2
        Frame4.Text = "Axis " & intChoiceAxisNo3
        Frame5.Text = "Axis " & intChoiceAxisNo4
    End Sub
    ''' <summary>
    ''' Copies a numeric edit of the first axis's start velocity into Single_axis_move_speed_min.
    ''' Non-numeric text is replaced by the stored value.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        ' The handler does nothing unless IsInitializing is True. This check runs before On Error,
        ' so it sits outside the error handler.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Start_Velocity_1_Error
        ' A para_flag of 1 makes the handler ignore Text changes, such as those DisplayData makes.
        If para_flag = 1 Then Exit Sub
        ' Empty or non-numeric text fails this test. For example, clearing the box puts the stored
        ' value back.
        If IsNumeric(Start_Velocity_1.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
        Else
            ' Setting Text raises this handler again. The restored text is numeric, so that second
            ' call stores the same value.
            Start_Velocity_1.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo1))
        End If
        Exit Sub
' Any conversion error raised after On Error shows this message, and the array keeps its previous
' value.
Start_Velocity_1_Error:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Stores the first axis's maximum velocity the same way as the start velocity, then finds
    ''' which of the four maximum-velocity boxes is largest and passes that axis's stored maximum to
    ''' DChartMaxMin.
    ''' </summary>
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Maximum_Velocity_1_Error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity_1.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        Else
            Maximum_Velocity_1.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo1))
        End If

        ' The branches are tested in axis order, so ties go to the lower axis. For example, with
        ' boxes 500, 800, 800 and 200, axis 1 fails and axis 2 wins. Non-numeric text in any of
        ' the four boxes makes CDbl fail and shows the message.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            ' The comparison reads the text boxes, but the value passed comes from the array of
            ' the winning axis.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            ' This is reached when none of axes 1 to 3 is at least as large as all the others, so
            ' axis 4 is taken as the largest.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
        Exit Sub
Maximum_Velocity_1_Error:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Performs only the IsInitializing and para_flag guard checks shared by the other handlers,
    ''' and changes no state.
    ''' </summary>
    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Distance21_Error
        If para_flag = 1 Then Exit Sub
        Exit Sub
Distance21_Error:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Copies a numeric edit of the first axis's deceleration time into Single_axis_move_time_dec.
    ''' Non-numeric text is restored from the array, with the same re-entry behaviour as the start
    ''' velocity handler.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo T_Deceleration_21_Error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration_1.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
        Else
            T_Deceleration_1.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo1))
        End If
        Exit Sub
T_Deceleration_21_Error:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Same pattern for the first axis's acceleration time, stored in Single_axis_move_time_acc.
    ''' </summary>
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo T_Acceleration_1_Error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_1.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Else
            T_Acceleration_1.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo1))
        End If
        Exit Sub
T_Acceleration_1_Error:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Same pattern as the first axis's start velocity handler, but it writes to the slot indexed
    ''' by intChoiceAxisNo2.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Start_Velocity_2_Error
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity_2.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
        Else
            Start_Velocity_2.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo2))
        End If
        Exit Sub
Start_Velocity_2_Error:
        MsgBox("Float Number required ")
    End Sub

End Class
