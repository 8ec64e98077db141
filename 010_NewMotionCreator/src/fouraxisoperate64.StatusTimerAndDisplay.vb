' Polls a motion card for four selected axes on each timer tick and shows the readings on the
' form, and moves per-axis motion settings between shared arrays and the form's input controls.
' Timer1_Tick runs only when ChoiceCardType is "PCI-8164". It reads I/O status bits into four
' indicator groups, reads current speeds into velcityarray for display and charting, and reads
' command positions. It also re-enables an axis panel's controls once that panel's move reports
' done with repeat mode off. DisplayData copies the arrays at the indexes intChoiceAxisNo1 to
' intChoiceAxisNo4 into the controls, and the TextChanged and CheckedChanged handlers write edits
' back into the same slots. The late binding and implicit number-to-Boolean conversion used below
' depend on Option Strict Off.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate64
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Does nothing unless the card type string matches exactly and DefInstance.IsInitializing is
    ''' True. A tick is skipped while timer1go is still True. The flag is cleared at the normal end
    ''' and in ErrHandler, so a failing driver call or conversion never leaves later ticks locked
    ''' out.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim commandPos As Integer
        Dim CardType As Integer
        Dim ioStatus As Integer
        Dim speed_temp1 As Double
        ' Any runtime error after this point jumps to ErrHandler, which only clears timer1go. The
        ' rest of that tick's reads and control updates are skipped and nothing is reported.
        On Error GoTo ErrHandler
        If ChoiceCardType = "PCI-8164" Then
            If Not DefInstance.IsInitializing Then Exit Sub
            If timer1go = True Then Exit Sub
            timer1go = True
            ' Status bits map in reverse order to indicator indices. Bits 0 to 4 (values 1 to 16)
            ' go to states 9 to 5, bits 8 and 9 go to states 4 and 3, and bits 12 and 13 go to
            ' states 1 and 0. The same pattern repeats for the other three axes with their own
            ' indicator groups.
            B_8164_get_io_status(intChoiceAxisNo1, ioStatus)
            ' "n And ioStatus" passes the masked value, not 0 or 1, so SetState gets a nonzero
            ' value when the bit is set. For example, ioStatus = 8449 (8192 + 256 + 1) gives
            ' nonzero to states 0, 4 and 9 and zero to the rest.
            DBoolean5.SetState(9, 1 And ioStatus)
            DBoolean5.SetState(8, 2 And ioStatus)
            DBoolean5.SetState(7, 4 And ioStatus)
            DBoolean5.SetState(6, 8 And ioStatus)
            DBoolean5.SetState(5, 16 And ioStatus)
            DBoolean5.SetState(4, 256 And ioStatus)
            DBoolean5.SetState(3, 512 And ioStatus)
            If CardType > 1 Then DBoolean5.SetState(2, 2048 And ioStatus)
            DBoolean5.SetState(1, 4096 And ioStatus)
            DBoolean5.SetState(0, 8192 And ioStatus)

            ' ioStatus is reused: each call overwrites it with the next axis's status before that
            ' axis's indicators are set.
            B_8164_get_io_status(intChoiceAxisNo2, ioStatus)
            DBoolean8.SetState(9, 1 And ioStatus)
            DBoolean8.SetState(8, 2 And ioStatus)
            DBoolean8.SetState(7, 4 And ioStatus)
            DBoolean8.SetState(6, 8 And ioStatus)
            DBoolean8.SetState(5, 16 And ioStatus)
            DBoolean8.SetState(4, 256 And ioStatus)
            DBoolean8.SetState(3, 512 And ioStatus)
            If CardType > 1 Then DBoolean8.SetState(2, 2048 And ioStatus)
            DBoolean8.SetState(1, 4096 And ioStatus)
            DBoolean8.SetState(0, 8192 And ioStatus)

            B_8164_get_io_status(intChoiceAxisNo3, ioStatus)
            DBoolean9.SetState(9, 1 And ioStatus)
            DBoolean9.SetState(8, 2 And ioStatus)
            DBoolean9.SetState(7, 4 And ioStatus)
            DBoolean9.SetState(6, 8 And ioStatus)
            DBoolean9.SetState(5, 16 And ioStatus)
            DBoolean9.SetState(4, 256 And ioStatus)
            DBoolean9.SetState(3, 512 And ioStatus)
            If CardType > 1 Then DBoolean9.SetState(2, 2048 And ioStatus)
            DBoolean9.SetState(1, 4096 And ioStatus)
            DBoolean9.SetState(0, 8192 And ioStatus)

            B_8164_get_io_status(intChoiceAxisNo4, ioStatus)
            DBoolean10.SetState(9, 1 And ioStatus)
            DBoolean10.SetState(8, 2 And ioStatus)
            DBoolean10.SetState(7, 4 And ioStatus)
            DBoolean10.SetState(6, 8 And ioStatus)
            DBoolean10.SetState(5, 16 And ioStatus)
            DBoolean10.SetState(4, 256 And ioStatus)
            DBoolean10.SetState(3, 512 And ioStatus)
            If CardType > 1 Then DBoolean10.SetState(2, 2048 And ioStatus)
            DBoolean10.SetState(1, 4096 And ioStatus)
            DBoolean10.SetState(0, 8192 And ioStatus)

            ' The driver speed is multiplied by move_direction, which is indexed by axis number
            ' rather than by panel, to give a signed value. For example, a speed of 2000 with a
            ' factor of -1 is stored and shown as -2000.
            B_8164_get_current_speed(intChoiceAxisNo1, speed_temp1)
            velcityarray(0) = speed_temp1 * move_direction(intChoiceAxisNo1)
            Me.Show_Vel_1.Text = CStr(velcityarray(0))

            B_8164_get_current_speed(intChoiceAxisNo2, speed_temp1)
            velcityarray(1) = speed_temp1 * move_direction(intChoiceAxisNo2)
            Me.Show_Vel_2.Text = CStr(velcityarray(1))

            B_8164_get_current_speed(intChoiceAxisNo3, speed_temp1)
            velcityarray(2) = speed_temp1 * move_direction(intChoiceAxisNo3)
            Me.Show_Vel_3.Text = CStr(velcityarray(2))

            B_8164_get_current_speed(intChoiceAxisNo4, speed_temp1)
            velcityarray(3) = speed_temp1 * move_direction(intChoiceAxisNo4)
            Me.Show_Vel_4.Text = CStr(velcityarray(3))
            ' The array is passed to the chart together with a count of 4, so only indices 0 to 3
            ' are plotted.
            Me.DChart1.PlotCharts(velcityarray, 4)

            ' Str keeps a leading space for non-negative numbers, so a position of 1500 shows as "
            ' 1500" while -1500 shows as "-1500". commandPos is overwritten by each axis in turn.
            B_8164_get_command(intChoiceAxisNo1, commandPos)
            Me.Command_Position_1.Text = Str(commandPos)
            B_8164_get_command(intChoiceAxisNo2, commandPos)
            Me.Command_Position_2.Text = Str(commandPos)
            B_8164_get_command(intChoiceAxisNo3, commandPos)
            Me.Command_Position_3.Text = Str(commandPos)
            B_8164_get_command(intChoiceAxisNo4, commandPos)
            Me.Command_Position_4.Text = Str(commandPos)
            ' Controls are re-enabled only for a panel whose repeat mode is off. The
            ' Frame6.Enabled = False test makes this run once per finished move, because once the
            ' frame is enabled the condition fails on later ticks. VB's And does not
            ' short-circuit, so B_8164_motion_done is still called on every tick.
            If Repeat_Mode_OFF_1.Checked = True Then
                If (B_8164_motion_done(intChoiceAxisNo1) = 0) And (Frame6.Enabled = False) Then
                    Next_Card_1.Enabled = True
                    ' Unlike the other three panels, Next_Axis_1 is re-enabled only when the first
                    ' operation mode is selected.
                    If cbo_Operation_Mode.SelectedIndex = 0 Then Next_Axis_1.Enabled = True
                    Me.Frame6.Enabled = True
                    cmd_GO_UP_1.Enabled = True
                    cmd_GO_DOWN_1.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            ' Panels 2 to 4 repeat the same pattern with their own frames and buttons.
            ' cbo_Operation_Mode, Save_Config and Close_Renamed are shared, so any one finishing
            ' panel re-enables them without checking whether the other axes are done.
            If Repeat_Mode_OFF_2.Checked = True Then
                If (B_8164_motion_done(intChoiceAxisNo2) = 0) And (Frame8.Enabled = False) Then
                    Next_Card_2.Enabled = True
                    Next_Axis_2.Enabled = True
                    Me.Frame8.Enabled = True
                    cmd_GO_UP_2.Enabled = True
                    cmd_GO_DOWN_2.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            If Repeat_Mode_OFF_3.Checked = True Then
                If (B_8164_motion_done(intChoiceAxisNo3) = 0) And (Frame10.Enabled = False) Then
                    Next_Card_3.Enabled = True
                    Next_Axis_3.Enabled = True
                    Me.Frame10.Enabled = True
                    cmd_GO_UP_3.Enabled = True
                    cmd_GO_DOWN_3.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            If Repeat_Mode_OFF_4.Checked = True Then
                If (B_8164_motion_done(intChoiceAxisNo4) = 0) And (Frame12.Enabled = False) Then
                    Next_Card_4.Enabled = True
                    Next_Axis_4.Enabled = True
                    Me.Frame12.Enabled = True
                    cmd_GO_UP_4.Enabled = True
                    cmd_GO_DOWN_4.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            timer1go = False
            Exit Sub
        End If
        ' Reached when the card type does not match; timer1go is left as it was.
        Exit Sub
ErrHandler:
        timer1go = False
    End Sub
    ''' <summary>
    ''' Fills each of the four panels from the settings arrays at that panel's selected axis number,
    ''' then rewrites the captions. Setting Checked from a stored number relies on implicit
    ''' conversion: 0 gives False and any nonzero value gives True, and the paired radio gets the
    ''' opposite through Not CBool. These assignments raise the change handlers below, which write
    ''' the parsed values back unless para_flag is 1 or DefInstance.IsInitializing is False.
    ''' </summary>
    Private Sub DisplayData()
        Repeat_Mode_ON_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo1)
        Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
        Vel_S_Curve_1.Checked = Single_axis_move_profile(intChoiceAxisNo1)
        Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
        grp_SVON_logic_A_1.Checked = SVON_logic(intChoiceAxisNo1)
        grp_SVON_logic_A_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo1))
        Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
        Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))
        Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))
        Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
        S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
        ' The box shows the stored delay divided by 1000, and the division keeps the fraction, so
        ' a stored 1500 shows as " 1.5".
        Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)
        ' The S-curve acceleration and deceleration boxes are editable only when the profile value
        ' is nonzero, which is also when Vel_S_Curve is checked.
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If
        Repeat_Mode_ON_2.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo2)
        Repeat_Mode_OFF_2.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))
        Vel_S_Curve_2.Checked = Single_axis_move_profile(intChoiceAxisNo2)
        Vel_T_Curve_2.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo2))
        grp_SVON_logic_B_1.Checked = SVON_logic(intChoiceAxisNo2)
        grp_SVON_logic_B_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo2))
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
        If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If
        Repeat_Mode_ON_3.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo3)
        Repeat_Mode_OFF_3.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo3))
        Vel_S_Curve_3.Checked = Single_axis_move_profile(intChoiceAxisNo3)
        Vel_T_Curve_3.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo3))
        grp_SVON_logic_C_1.Checked = SVON_logic(intChoiceAxisNo3)
        grp_SVON_logic_C_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo3))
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
        Repeat_Mode_ON_4.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo4)
        Repeat_Mode_OFF_4.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo4))
        Vel_S_Curve_4.Checked = Single_axis_move_profile(intChoiceAxisNo4)
        Vel_T_Curve_4.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo4))
        grp_SVON_logic_D_1.Checked = SVON_logic(intChoiceAxisNo4)
        grp_SVON_logic_D_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo4))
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
        ' Captions join the numbers with &, which adds no leading space, so card 0 and axis 2 give
        ' "Card 0 Axis 2".
        Me.Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        Me.Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
        Me.Frame10.Text = "Card " & intChoiceCardNo3 & " Axis " & intChoiceAxisNo3
        Me.Frame12.Text = "Card " & intChoiceCardNo4 & " Axis " & intChoiceAxisNo4
        Me.Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
        Me.Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"
        Me.Button3.Text = "Axis" & intChoiceAxisNo3 & " Reset"
        Me.Button4.Text = "Axis" & intChoiceAxisNo4 & " Reset"
        Me.Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
        Me.Label21.Text = "Axis " & intChoiceAxisNo2 & ":"
        Me.Label94.Text = "Axis " & intChoiceAxisNo3 & ":"
        Me.Label95.Text = "Axis " & intChoiceAxisNo4 & ":"
        Me.Frame9.Text = "Axis " & intChoiceAxisNo1
        Me.Frame2.Text = "Axis " & intChoiceAxisNo2
        Me.Frame4.Text = "Axis " & intChoiceAxisNo3
        Me.Frame5.Text = "Axis " & intChoiceAxisNo4
    End Sub

    ''' <summary>
    ''' Parses the box as a Double and stores it for the axis that panel 1 currently shows. CDbl
    ''' runs before the assignment, so an emptied or non-numeric box leaves the stored value
    ''' unchanged and shows the message. Each keystroke that leaves such text raises the message
    ''' again.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        ' With para_flag at 1 the handler returns before storing, so the box text can be set from
        ' code without changing the arrays.
        If para_flag = 1 Then Exit Sub
        Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        ' After storing, picks the panel whose Maximum_Velocity box holds the largest number, with
        ' ties going to the lower panel. It passes that panel's stored array value, not the parsed
        ' text, to DChartMaxMin. For example, 5000, 8000, 8000 and 2000 fail the first test and
        ' select panel 2. All four boxes are parsed, so a non-numeric value in any other box shows
        ' the message even though this box's value was already stored.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else : DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Only checks the guards and returns; it stores nothing.
    ''' </summary>
    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        ' Stores the typed number with no scaling, unlike the delay box, which DisplayData shows
        ' divided by 1000.
        Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Only the radio that becomes checked writes, so one click that checks ON and unchecks OFF
    ''' stores 1 once instead of writing twice. sender.Checked is late-bound, which Option Strict
    ''' Off allows.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0
        End If
    End Sub

    Private Sub Repeat_Mode_ON_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1
        End If
    End Sub

    Private Sub T_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        ' Writes to the slot for intChoiceAxisNo2, so an edit lands on whichever axis panel 2
        ' currently shows. Parsing before storing keeps the old value when the input is bad.
        Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

End Class
