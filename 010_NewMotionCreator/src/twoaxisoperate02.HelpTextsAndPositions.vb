' Holds the right-click help, the absolute-position edits and the close-time shutdown for the
' two-axis operation form. A right-click on a control passes that control's name to frmhelp_txt,
' which picks a text showing the statements the form runs for that control and writes it into
' frmhelpa.TextBox1. The four position boxes write numeric entries into the shared
' Single_axis_move_position_abs1/abs2 arrays, at the axis index each panel has selected, and put
' the stored value back when the entry is not numeric. Every handler here runs only while
' DefInstance.IsInitializing is True, and the position updates also stop when para_flag is 1.
' Closing the form sends a slowed stop to both selected axes, aborts Thread_0 and Thread_1 and
' clears the flags, which switches these handlers off.
Imports System.Threading
Partial Friend Class twoaxisoperate02
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right-click help for the panel-1 axis selector; this handler only shows help and never
    ''' changes intChoiceAxisNo1 itself, and any other mouse button does nothing here.
    ''' </summary>
    Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        ' The guard shared by every handler in this file: the body runs only while
        ' DefInstance.IsInitializing is True, and the Closed handler sets it to False, so once the
        ' form closes these handlers return at once.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Only the right button opens help; the name string passed on must match a Case label in
        ' frmhelp_txt exactly, or the help box shows whatever txtfrmhelp last held.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis_1")
        End If
    End Sub

    ''' <summary>
    ''' The repeat-mode OFF and ON handlers for panel 1 select help texts that show the repeat-mode
    ''' entry for the axis being set to 0 and to 1.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_1")
        End If
    End Sub

    ''' <summary>
    ''' The velocity-profile pair for panel 1: the T-curve help shows profile value 0 and the
    ''' S-curve help shows profile value 1 for the same array slot.
    ''' </summary>
    Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_1")
        End If
    End Sub

    Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_1")
        End If
    End Sub

    ''' <summary>
    ''' The _2 handlers from here on match the panel-1 ones; their Case texts index the same shared
    ''' arrays with intChoiceAxisNo2 instead of intChoiceAxisNo1.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_2")
        End If
    End Sub

    Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_2")
        End If
    End Sub

    ''' <summary>
    ''' The help for Move_Delay_2 shows the entered value multiplied by 1000.0# before it is stored,
    ''' so an entry of 0.5 ends up as 500 in Single_axis_move_delay.
    ''' </summary>
    Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_2")
        End If
    End Sub

    ''' <summary>
    ''' The T_ fields map to the time-based acc/dec arrays and the S_ fields to the s_vsacc/s_vsdec
    ''' arrays, so each profile keeps its own parameters per axis.
    ''' </summary>
    Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_2")
        End If
    End Sub

    Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration_2")
        End If
    End Sub

    Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration_2")
        End If
    End Sub

    Private Sub S_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration_2")
        End If
    End Sub

    ''' <summary>
    ''' The help for Distance2 shows the relative-move array, unlike the Position boxes, which feed
    ''' the two absolute-position arrays.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance2")
        End If
    End Sub

    ''' <summary>
    ''' The help for Next_Card_2 shows the panel-2 card counter going up by one; the text contains
    ''' no wrap or bound check.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card_2")
        End If
    End Sub

    Private Sub Next_Axis_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis_2")
        End If
    End Sub

    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_2")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub

    Private Sub Vel_T_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub

    Private Sub Vel_S_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub

    ''' <summary>
    ''' Turns a control name into a help string that shows the statements tied to that control, then
    ''' puts it in frmhelpa.TextBox1. txtfrmhelp is state kept outside this method, and the Select
    ''' has no Case Else, so an unmatched name leaves it unchanged and the box shows the previous
    ''' help again. The texts are plain strings for display, and nothing here runs them.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox

            ' Panel-1 Cases index the arrays with intChoiceAxisNo1, and the matching panel-2 Cases
            ' further down use intChoiceAxisNo2, with otherwise identical wording.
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


            ' Multi-line Cases first clear txtfrmhelp and then append each statement followed by
            ' vbCrLf, so their text ends with a line break; single-line Cases assign a string that
            ' has none.
            Case "Distance1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf

            Case "Next_Card_1"
                ' The Next_Card and Next_Axis texts show a plain increment of the panel's selected
                ' card or axis number.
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

            ' The two position boxes per panel map to two separate absolute arrays, abs1 and abs2,
            ' indexed by the same axis number.
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbCrLf

            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbCrLf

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

            ' Servo-on logic Cases: group A uses intChoiceAxisNo1 and group B uses
            ' intChoiceAxisNo2. Each text stores 0 or 1 in SVON_logic first and then calls
            ' B_8102_set_servo with that array entry, so the call receives the value just written.
            Case "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf

            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1))" & vbCrLf

            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf

            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2))" & vbCrLf

            ' The command-position help shows the position read through B_8102_get_position into
            ' CMD, then formatted with Str, which leaves a leading space for non-negative numbers.
            Case "Command_Position_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_position(intChoiceAxisNo1, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_1.Text = Str(CMD)" & vbCrLf

            Case "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_position(intChoiceAxisNo2, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_2.Text = Str(CMD)" & vbCrLf

            ' The velocity help shows the current speed multiplied by the axis's move_direction,
            ' so the displayed sign follows that entry; panel 1 uses slot 0 and panel 2 uses slot
            ' 1 of velcityarray.
            Case "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_current_speed(intChoiceAxisNo1, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(0) = Speed * CDbl(move_direction(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_1.Text = CStr(velcityarray(0))" & vbCrLf

            Case "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_current_speed(intChoiceAxisNo2, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "velcityarray(1) = Speed * CDbl(move_direction(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_2.Text = CStr(velcityarray(1))" & vbCrLf

            ' The stop help branches on B_8102_motion_done returning 14: in that case it shows
            ' B_8102_emg_stop, otherwise B_8102_sd_stop with the deceleration time stored for the
            ' axis.
            Case "cmd_STOP_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8102_motion_done(intChoiceAxisNo1) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_emg_stop(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf

            Case "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8102_motion_done(intChoiceAxisNo2) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_emg_stop(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf

            ' The Button1 help lists four calls in order for axis 1: set position to 0, set
            ' command to 0, reset the error counter, reset the target position to 0. The last line
            ' keeps its leading space.
            Case "Button1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_set_position(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_command(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_reset_error_counter(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8102_reset_target_pos(intChoiceAxisNo1, 0)" & vbCrLf


            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_set_position(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_set_command(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8102_reset_error_counter(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & " B_8102_reset_target_pos(intChoiceAxisNo2, 0)" & vbCrLf

        End Select
        ' Runs for every name, matched or not, so each right-click overwrites the help box.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Copies a numeric entry from Position1_1 into Single_axis_move_position_abs1 for the panel-1
    ''' axis, and otherwise restores the box from that array.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' On Error is set after the guard, so a runtime error in the code below shows the message
        ' box and does not propagate. If CDbl fails, the assignment does not happen and the array
        ' keeps its old value.
        On Error GoTo ErrHandler
        ' When para_flag is 1, edits to the box leave the array untouched, so any text set while
        ' the flag holds 1 is not written back.
        If para_flag = 1 Then Exit Sub


        ' Worked case: typing 12.5 passes IsNumeric and stores 12.5 at index intChoiceAxisNo1.
        ' Typing abc fails the check, so the box is reset from the array. That reset raises
        ' TextChanged again, and the second pass finds a numeric string and stores the same value.
        If IsNumeric(Position1_1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            ' A Double is assigned to Text here, which relies on Visual Basic's implicit
            ' conversion to String.
            Position1_1.Text = Single_axis_move_position_abs1(intChoiceAxisNo1)
        End If

        Exit Sub


ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same flow as Position1_1, but it writes the second absolute array,
    ''' Single_axis_move_position_abs2, for the panel-1 axis.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(Position1_2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = Single_axis_move_position_abs2(intChoiceAxisNo1)
        End If

        Exit Sub


ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The panel-2 versions index with intChoiceAxisNo2. If both panels select the same axis
    ''' number, Position1_x and Position2_x write the same array slot and the last edit wins.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(Position2_1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = Single_axis_move_position_abs1(intChoiceAxisNo2)
        End If

        Exit Sub


ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same flow as Position2_1, writing the second absolute array for the panel-2 axis.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(Position2_2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = Single_axis_move_position_abs2(intChoiceAxisNo2)
        End If

        Exit Sub


ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Right-click help for the position boxes; each text shows the same assignment that the
    ''' matching TextChanged handler performs.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_1")
        End If
    End Sub

    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_2")
        End If
    End Sub

    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_1")
        End If
    End Sub

    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_2")
        End If
    End Sub

    ''' <summary>
    ''' Shutdown on close: first stop the motion on both axes, then abort the worker threads, then
    ''' clear the flags that keep this form's handlers active.
    ''' </summary>
    Private Sub twoaxisoperate02_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Each axis gets a slowed stop using its own stored deceleration time, and these calls
        ' come before the threads are aborted.
        HSL_Motion.B_8102_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        HSL_Motion.B_8102_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))

        ' Thread.Abort raises ThreadAbortException inside Thread_0 and Thread_1; the Imports
        ' System.Threading at the top of the file brings in the Thread type used here.
        Thread_0.Abort()
        Thread_1.Abort()
        boltwoaxisoperate02a = False
        ' Set to False last; from then on, every guarded handler in this file exits at its first
        ' line, including events raised while the form is being torn down.
        DefInstance.IsInitializing = False
    End Sub
End Class
