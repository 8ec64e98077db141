' Adds right-click help and absolute-position editing to the two-axis operation form. Controls of
' the first panel work on the axis held in intChoiceAxisNo1, and controls of the second panel work
' on intChoiceAxisNo2. A right-button MouseDown passes the control's own name to frmhelp_txt,
' which picks a string showing the statements that control drives and puts it in
' frmhelpa.TextBox1. The four Position TextChanged handlers copy numeric text into
' Single_axis_move_position_abs1 or Single_axis_move_position_abs2 for their panel's axis, and put
' the stored value back when the text is not numeric. Each MouseDown and TextChanged handler does
' nothing unless DefInstance.IsInitializing is True; the Closed handler stops both axes, aborts
' Thread_0 and Thread_1 and then clears that flag.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what allows the Handles clauses below to attach to these controls; without it
    ''' those handler declarations would not compile.
    ''' </summary>
    Public WithEvents cmd_STOP_2 As System.Windows.Forms.Button
    Public WithEvents Next_Axis_2 As System.Windows.Forms.Button
    Public WithEvents Next_Card_2 As System.Windows.Forms.Button
    Public WithEvents Distance2 As System.Windows.Forms.TextBox
    Public WithEvents Repeat_Mode_ON_2 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_2 As System.Windows.Forms.RadioButton
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_S_Curve_2 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_2 As System.Windows.Forms.RadioButton
    Public WithEvents S_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
    Public WithEvents Next_Card_1 As System.Windows.Forms.Button
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    Public WithEvents Move_Delay_2 As System.Windows.Forms.TextBox
    Public WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
    Public WithEvents Show_Vel_2 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    Public WithEvents Position2_1 As System.Windows.Forms.TextBox
    Public WithEvents Position2_2 As System.Windows.Forms.TextBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Every help handler follows the same pattern: check the shared flag, accept only the right
    ''' button, and pass a literal name that must equal one of the Case labels in frmhelp_txt.
    ''' </summary>
    Private Sub Next_Card_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        ' The handler runs only while DefInstance.IsInitializing is True. The Closed handler sets
        ' that flag to False, so clicks do nothing after the form has closed.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Left and middle clicks fall through untouched, so normal button and text-box behaviour
        ' is not replaced by the help lookup.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card_1")
        End If

    End Sub

    ''' <summary>
    ''' The help string it requests shows the second counter, intChoiceAxisNo1, being increased by
    ''' one.
    ''' </summary>
    Private Sub Next_Axis_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis_1")
        End If

    End Sub

    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_1")
        End If

    End Sub

    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_1")
        End If

    End Sub

    ''' <summary>
    ''' The help it requests shows the T-curve option storing profile value 0 for the first panel's
    ''' axis; the S-curve option below stores 1.
    ''' </summary>
    Private Sub Vel_T_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_1")
        End If

    End Sub

    Private Sub Vel_S_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_1")
        End If

    End Sub


    ''' <summary>
    ''' The second panel's help handlers start here. They pass names ending in _2, and frmhelp_txt
    ''' maps those names to statements indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_2")
        End If

    End Sub

    Private Sub Maximum_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_2")
        End If

    End Sub

    ''' <summary>
    ''' The help text for this box shows the typed value being multiplied by 1000.0 before it is
    ''' stored in Single_axis_move_delay.
    ''' </summary>
    Private Sub Move_Delay_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_2")
        End If

    End Sub

    Private Sub T_Acceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_2")
        End If

    End Sub

    Private Sub T_Deceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_2")
        End If

    End Sub

    Private Sub S_Acceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_2")
        End If

    End Sub

    Private Sub S_Deceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_2")
        End If

    End Sub

    ''' <summary>
    ''' Example: a right-click here shows "Single_axis_move_position_rel(intChoiceAxisNo2) =
    ''' CDbl(Distance2.Text)" followed by a line break.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")
        End If

    End Sub

    ''' <summary>
    ''' The help text it requests shows intChoiceCardNo2 being increased by one, the card
    ''' counterpart of the Next_Axis_2 button below.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card_2")
        End If

    End Sub

    Private Sub Next_Axis_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis_2")
        End If

    End Sub

    ''' <summary>
    ''' The help for the two repeat options shows Single_axis_move_repeat_mode for the second
    ''' panel's axis being set to 0 for off and to 1 for on.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_2")
        End If

    End Sub

    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_2")
        End If

    End Sub

    Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_2")
        End If

    End Sub

    Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_2")
        End If

    End Sub


    ''' <summary>
    ''' Fills the help form from a control name. It assigns one fixed string per Case to txtfrmhelp,
    ''' then copies txtfrmhelp into frmhelpa.TextBox1. The strings are display text only, and
    ''' nothing in them is executed here.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' txtfrmhelp is not cleared before the Select, so a name with no matching Case leaves the
        ' help box showing whatever text the previous lookup produced.
        Select Case sendbox

            Case "Start_Velocity_1"
                ' In the first-panel strings, every array is indexed by intChoiceAxisNo1. The
                ' matching second-panel strings further down differ only in using intChoiceAxisNo2
                ' and the _2 control names.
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
            Case "Distance1"
                ' Multi-statement entries start from an empty string and append each statement
                ' with vbCrLf, so every statement appears on its own line and the text ends with a
                ' line break. Single-statement entries are assigned directly, without one.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf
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
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbCrLf
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbCrLf
            ' The second-panel block mirrors the first: same target arrays and the same 0/1 values
            ' for the radio options, but indexed by intChoiceAxisNo2.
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
            ' The servo-logic entries show two steps, store 0 or 1 in SVON_logic for the axis and
            ' then pass that stored value to B_8158_set_servo. The A options use intChoiceAxisNo1
            ' and the B options use intChoiceAxisNo2.
            Case "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf
            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf
            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf
            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf
            ' The command-position help shows the value being read into CMD through
            ' B_8158_get_position and then written into the box with Str.
            Case "Command_Position_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_get_position(intChoiceAxisNo1, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_1.Text = Str(CMD)" & vbCrLf
            Case "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_get_position(intChoiceAxisNo2, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_2.Text = Str(CMD)" & vbCrLf
            ' The speed-display help shows the read speed multiplied by move_direction for the
            ' axis and kept in velcityarray: index 0 for the first panel, index 1 for the second.
            Case "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_get_current_speed(intChoiceAxisNo1, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(0) = Speed * CDbl(move_direction(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_1.Text = CStr(velcityarray(0))" & vbCrLf
            Case "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_get_current_speed(intChoiceAxisNo2, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(1) = Speed * CDbl(move_direction(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_2.Text = CStr(velcityarray(1))" & vbCrLf
            ' The stop-button help shows a branch on B_8158_motion_done: a result equal to 14
            ' leads to B_8158_emg_stop, and any other result leads to B_8158_sd_stop with the
            ' axis's stored deceleration time.
            Case "cmd_STOP_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8158_motion_done(intChoiceAxisNo1) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_emg_stop(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
            Case "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8158_motion_done(intChoiceAxisNo2) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_emg_stop(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
            ' The help for these two buttons lists four calls that set position and command to 0,
            ' reset the error counter and reset the target position, for axis 1 or axis 2
            ' respectively.
            Case "Button1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_set_position(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_command(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_reset_error_counter(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8158_reset_target_pos(intChoiceAxisNo1, 0)" & vbCrLf
            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8158_set_position(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_set_command(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8158_reset_error_counter(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8158_reset_target_pos(intChoiceAxisNo2, 0)" & vbCrLf
            Case "Repeat_Mode_OFF_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0" & vbCrLf
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1" & vbCrLf

        End Select
        ' The text box is overwritten, not appended to, so each right-click replaces the previous
        ' help.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Keeps the first panel's first absolute position in step with its text box. Valid text goes
    ''' into the array; invalid text is replaced by the last stored value.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1_1.TextChanged
        ' Like the help handlers, edits are ignored unless DefInstance.IsInitializing is True.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error from here on, such as CDbl failing or an axis number outside the
        ' array's bounds, jumps to the message below and leaves the array unchanged.
        On Error GoTo ErrHandler

        ' While para_flag is 1, text changes are neither stored nor corrected. This lets the box
        ' be filled from the arrays without each change writing straight back.
        If para_flag = 1 Then Exit Sub

        ' Example: typing "12.5" makes IsNumeric True, so
        ' Single_axis_move_position_abs1(intChoiceAxisNo1) becomes 12.5. An empty box gives False,
        ' so clearing the box restores the stored number.
        If IsNumeric(Position1_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            ' Setting Text raises TextChanged again. The restored text is CStr of a Double, which
            ' passes IsNumeric, so the second call only stores the same value and the recursion
            ' ends there.
            Position1_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo1))
        End If
        Exit Sub
' The same message is shown for every error caught here, whatever its cause.
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same steps as Position1_1, but reads and writes Single_axis_move_position_abs2 for the first
    ''' panel's axis.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same steps, writing Single_axis_move_position_abs1 for the second panel's axis,
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same steps, writing Single_axis_move_position_abs2 for the second panel's axis,
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The four Position boxes use the same right-click pattern as the other controls. Their help
    ''' strings name the abs1 or abs2 array and the axis variable of their panel.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_1")
        End If

    End Sub

    Private Sub Position1_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub

    Private Sub Position2_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub

    Private Sub Position2_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub

    ''' <summary>
    ''' Shutdown order: decelerated stops are issued first, then the two threads are aborted, and
    ''' the shared flags are cleared last.
    ''' </summary>
    Private Sub twoaxisoperate58_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Each axis decelerates over its own stored deceleration time. If both panels point at the
        ' same axis, it receives two stop calls. An axis number that does not fit in a Short raises
        ' an overflow error, and the steps after it are then skipped.
        Call B_8158_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        Call B_8158_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))

        ' Thread.Abort raises a ThreadAbortException inside each target thread rather than waiting
        ' for it to return, so the handler does not block while the threads finish.
        Thread_0.Abort()
        Thread_1.Abort()

        ' Cleared here so that code reading boltwoaxisoperate58a sees this form as closed.
        boltwoaxisoperate58a = False
        ' With this flag False, every MouseDown and TextChanged handler in this form exits on its
        ' first line.
        DefInstance.IsInitializing = False
    End Sub

End Class
