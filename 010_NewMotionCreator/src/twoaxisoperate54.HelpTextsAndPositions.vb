' Shows right-click help text for the controls of a two-axis motion form and keeps the
' absolute-position boxes in step with per-axis arrays. Each MouseDown handler reacts to the right
' button by passing its control's name to frmhelp_txt. That method picks a fixed text describing
' the statements behind that control and writes it into frmhelpa.TextBox1. The Position
' TextChanged handlers store numeric text into Single_axis_move_position_abs1 or abs2 at the axis
' chosen for their group, and put the stored value back otherwise. Every handler is gated on
' DefInstance.IsInitializing, which the Closed handler clears after stopping both axes and
' aborting two threads.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate54
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses in this file can attach to them; in the help
    ''' texts the _1 names act on intChoiceAxisNo1 and the _2 names on intChoiceAxisNo2.
    ''' </summary>
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The A pair stands for servo-on logic 0 and 1 for intChoiceAxisNo1, as the grp_SVON_logic_A
    ''' help texts show; the B entries in frmhelp_txt do the same for intChoiceAxisNo2.
    ''' </summary>
    Public WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its help text shows the delay stored as the typed number multiplied by 1000, while the other
    ''' numeric boxes are stored as typed.
    ''' </summary>
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Help for the two Next buttons shows the group-1 card or axis number being raised by one.
    ''' </summary>
    Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
    Public WithEvents Next_Card_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' In the help texts the S curve button stands for profile 1 and the T curve button for profile
    ''' 0.
    ''' </summary>
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Position1_1 and Position1_2 hold the two absolute targets, abs1 and abs2, for
    ''' intChoiceAxisNo1; their TextChanged handlers below write straight into those arrays.
    ''' </summary>
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every handler in this file returns at once unless DefInstance.IsInitializing is True; the
    ''' flag is read from the default instance rather than Me, and the Closed handler sets it back
    ''' to False.
    ''' </summary>
    Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        ' Only the right button shows help, so a left click does nothing in this handler.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            ' The key must match a Case label in frmhelp_txt exactly; a key with no matching label
            ' re-shows whatever help text was shown last.
            Call frmhelp_txt("Next_Card_1")
        End If
    End Sub
    ''' <summary>
    ''' The group-1 axis button follows the same pattern; its help text describes raising
    ''' intChoiceAxisNo1 by one.
    ''' </summary>
    Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Next_Axis_1")
        End If
    End Sub
    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub
    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_1")
        End If
    End Sub
    ''' <summary>
    ''' Right-clicking either profile button only shows which profile code it stands for; this
    ''' handler leaves the profile setting alone.
    ''' </summary>
    Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_1")
        End If
    End Sub
    Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_1")
        End If
    End Sub
    ''' <summary>
    ''' Group-2 handlers from here on mirror the group-1 ones but pass _2 keys, whose help texts
    ''' index the arrays with intChoiceAxisNo2.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text shows the entry going into Single_axis_move_speed_max for the group-2 axis.
    ''' </summary>
    Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text shows the same scaling by 1000 as Move_Delay_1.
    ''' </summary>
    Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text maps the entry to Single_axis_move_time_acc; the T_Deceleration_2 help below
    ''' maps to time_dec.
    ''' </summary>
    Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_2")
        End If
    End Sub
    Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_2")
        End If
    End Sub
    ''' <summary>
    ''' The S-curve boxes map to s_vsacc and s_vsdec rather than the time_acc and time_dec arrays
    ''' used by the T boxes.
    ''' </summary>
    Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_2")
        End If
    End Sub
    Private Sub S_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text describes a relative move distance, stored in Single_axis_move_position_rel,
    ''' as opposed to the absolute Position boxes.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text shows the group-2 card number being raised by one; Next_Axis_2 does the same
    ''' for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Next_Card_2")
        End If
    End Sub
    Private Sub Next_Axis_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Next_Axis_2")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the group-1 repeat handlers, this one and Repeat_Mode_ON_2 carry Handles clauses, so
    ''' right-clicks on them show help for repeat mode 0 and 1.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_2")
        End If
    End Sub
    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub
    ''' <summary>
    ''' Its help text shows profile 0 for the group-2 axis; Vel_S_Curve_2 shows profile 1.
    ''' </summary>
    Private Sub Vel_T_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub
    Private Sub Vel_S_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub
    ''' <summary>
    ''' Maps a control name to its help text through Select Case and then writes txtfrmhelp into
    ''' frmhelpa.TextBox1. txtfrmhelp is not declared here, so its text lasts between calls rather
    ''' than being reset for each one.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            ' Single-line entries are assigned directly and carry no trailing line break.
            Case "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000.0#"
            Case "T_Acceleration_1"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)"
            Case "T_Deceleration_1"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)"
            Case "S_Acceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)"
            Case "S_Deceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)"
            ' Multi-line entries start from an empty string and append each statement with vbCrLf,
            ' so the text ends in a line break; clearing first stops the previous help text from
            ' being carried into the new one.
            Case "Distance1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf
            ' The card and axis entries describe raising the chosen number for that group by one.
            Case "Next_Card_1"
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
            Case "Repeat_Mode_OFF_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0"
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1"
            Case "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            ' The two Position entries differ only in the target array, abs1 or abs2, for the same
            ' axis.
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbCrLf
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbCrLf
            ' The group-2 entries repeat the group-1 texts with intChoiceAxisNo2 as the index.
            Case "Start_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)"
            Case "Maximum_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)"
            Case "Move_Delay_2"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000.0#"
            Case "T_Acceleration_2"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)"
            Case "T_Deceleration_2"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)"
            Case "S_Acceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)"
            Case "S_Deceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)"
            Case "Distance2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & vbCrLf
            Case "Next_Card_2"
                txtfrmhelp = "intChoiceCardNo2 = intChoiceCardNo2 + 1"
            Case "Next_Axis_2"
                txtfrmhelp = "intChoiceAxisNo2 = intChoiceAxisNo2 + 1"
            Case "Repeat_Mode_OFF_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0"
            Case "Repeat_Mode_ON_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1"
            Case "Vel_T_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 0"
            Case "Vel_S_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 1"
            Case "Position2_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" & vbCrLf
            Case "Position2_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" & vbCrLf
            ' Servo-on entries show two steps in order: the logic level is stored in SVON_logic
            ' first, and then that stored value is passed to B_8154_set_servo for the same axis.
            Case "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf
            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf
            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf
            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf
            ' The text reads the command position into CMD and shows it with Str, which puts a
            ' leading space before a non-negative number.
            Case "Command_Position_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_position(intChoiceAxisNo1, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_1.Text = Str(CMD)" & vbCrLf
            Case "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_position(intChoiceAxisNo2, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_2.Text = Str(CMD)" & vbCrLf
            ' The speed read back is multiplied by move_direction for that axis, so the sign shown
            ' follows the stored direction; slot 0 of velcityarray is used for group 1 and slot 1
            ' for group 2.
            Case "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_current_speed(intChoiceAxisNo1, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(0) = Speed * CDbl(move_direction(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_1.Text = CStr(velcityarray(0))" & vbCrLf
            Case "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_current_speed(intChoiceAxisNo2, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(1) = Speed * CDbl(move_direction(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_2.Text = CStr(velcityarray(1))" & vbCrLf
            ' The stop entry shows a branch. When B_8154_motion_done returns 14, an emergency stop
            ' is issued; otherwise a deceleration stop uses the axis's stored deceleration time.
            Case "cmd_STOP_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8154_motion_done(intChoiceAxisNo1) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_emg_stop(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
            Case "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8154_motion_done(intChoiceAxisNo2) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_emg_stop(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
            ' Button1 and Button2 describe, in order, zeroing the position and command, resetting
            ' the error counter and resetting the target position, for group 1 and group 2.
            Case "Button1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_set_position(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_command(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_reset_error_counter(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8154_reset_target_pos(intChoiceAxisNo1, 0)" & vbCrLf
            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_set_position(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_command(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_reset_error_counter(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8154_reset_target_pos(intChoiceAxisNo2, 0)" & vbCrLf
            Case "Repeat_Mode_OFF_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0" & vbCrLf
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1" & vbCrLf
        End Select
        ' Runs whatever the key, so a name that matched no Case re-shows the text left in
        ' txtfrmhelp by the last call.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub
    ''' <summary>
    ''' Stores the typed absolute position for intChoiceAxisNo1 in abs1 on every change, so typing
    ''' 123 stores 1, then 12, then 123 in turn.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' From here any runtime error, such as an axis number outside the bounds of the array,
        ' jumps to err_handle and leaves the stored value as it was.
        On Error GoTo err_handle
        ' While para_flag is 1 the text is neither checked nor stored, so the box can be filled
        ' from code without writing the array or being reverted.
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Position1_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            ' Non-numeric text is replaced by the stored value. That assignment raises TextChanged
            ' again, and since CStr of a Double passes IsNumeric, the second pass just stores the
            ' same value and stops. With 5 stored, typing 12a, clearing the box or typing a lone
            ' minus sign all turn it back to 5, because IsNumeric is False for each.
            Position1_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo1))
        End If
        Exit Sub
' Only a message is shown; the box keeps the text that caused the error.
err_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same steps as Position1_1 but for the second absolute target, abs2, of intChoiceAxisNo1.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_2.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo err_handle
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Position1_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo1))
        End If
        Exit Sub
err_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' The group-2 version writes abs1 at intChoiceAxisNo2. Changing that axis number sends later
    ''' edits to another slot, and this handler does not reload the box.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_1.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo err_handle
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Position2_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo2))
        End If
        Exit Sub
err_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Writes abs2 at intChoiceAxisNo2, with the same revert-on-bad-text behaviour as the other
    ''' position boxes.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_2.TextChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo err_handle
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Position2_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo2))
        End If
        Exit Sub
err_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Its help key matches the Position1_1 Case in frmhelp_txt, which describes the abs1
    ''' assignment for intChoiceAxisNo1.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_1")
        End If
    End Sub
    ''' <summary>
    ''' Shows the abs2 help for intChoiceAxisNo1.
    ''' </summary>
    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub
    ''' <summary>
    ''' Shows the abs1 help for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub
    ''' <summary>
    ''' Shows the abs2 help for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub
    ''' <summary>
    ''' Runs after the form has closed. Both axes get a deceleration stop first, then Thread_0 and
    ''' Thread_1 are aborted, then the flags are cleared.
    ''' </summary>
    Private Sub twoaxisoperate54_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed

        ' Each axis decelerates over its own stored deceleration time, so this relies on that
        ' entry being set for the selected axis. The axis number is narrowed to Short, so it must
        ' fit in 16 bits.
        Call PCI_8154.B_8154_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        Call PCI_8154.B_8154_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        ' Thread.Abort raises a ThreadAbortException inside each thread instead of waiting for it
        ' to finish, so whatever those threads are doing is cut off where it stands.
        Thread_0.Abort()
        Thread_1.Abort()
        boltwoaxisoperate54a = False
        ' With this False, every guarded handler in this file exits at its first check from now
        ' on.
        DefInstance.IsInitializing = False
    End Sub
End Class
