' Gives the two-axis operation form its right-click help texts and its absolute-position entry
' boxes. A right mouse press on a parameter control passes that control's name to frmhelp_txt,
' which picks a fixed text and shows it in frmhelpa.TextBox1; the text is written as statements
' naming the array element or PCI_8164 call the control stands for. Controls ending in 1 work on
' the axis in intChoiceAxisNo1, and those ending in 2 work on the axis in intChoiceAxisNo2. Every
' handler except Closed acts only while DefInstance.IsInitializing is True. Closed stops both
' axes, aborts the worker threads and then clears that flag, so those handlers go quiet.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to its events; frmhelp_txt has a
    ''' "cmd_STOP_2" case describing the stop it stands for.
    ''' </summary>
    Public WithEvents cmd_STOP_2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Each MouseDown handler below follows the same pattern. It passes the control's own name,
    ''' spelled exactly as a Case label in frmhelp_txt, so that a right click shows that control's
    ''' help. A misspelled name matches no Case and shows stale text.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        ' The guard is inverted compared with what the name suggests: the handler does work only
        ' while IsInitializing is True. The Closed handler sets it False, so a click arriving
        ' after the form closes does nothing.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the right button brings up help; left and middle presses fall through, leaving the
        ' control's normal behaviour to other handlers.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub
    ''' <summary>
    ''' "Repeat_Mode_ON_1" maps to a help text that sets the axis-1 repeat-mode element to 1, where
    ''' the OFF variant sets it to 0.
    ''' </summary>
    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_1")

        End If
    End Sub
    ''' <summary>
    ''' The velocity-curve pair picks the profile: the help text gives 0 for the T curve and 1 for
    ''' the S curve.
    ''' </summary>
    Private Sub Vel_T_Curve_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_1")

        End If
    End Sub
    Private Sub Vel_S_Curve_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_1")
        End If
    End Sub
    ''' <summary>
    ''' The handlers from here down to Vel_S_Curve_2 are the second-axis copies. Their help texts
    ''' index by intChoiceAxisNo2 instead of intChoiceAxisNo1.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_2")

        End If
    End Sub
    Private Sub Maximum_Velocity_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_2")

        End If
    End Sub
    ''' <summary>
    ''' The help text for the move delay shows the box value multiplied by 1000. For example, 0.25
    ''' typed in the box appears as 250 in the stated assignment.
    ''' </summary>
    Private Sub Move_Delay_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_2")

        End If
    End Sub
    Private Sub T_Acceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_2")

        End If
    End Sub
    Private Sub T_Deceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_2")

        End If
    End Sub
    Private Sub S_Acceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_2")

        End If
    End Sub
    Private Sub S_Deceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_2")

        End If
    End Sub
    ''' <summary>
    ''' "Distance2" maps to a text ending in a line break, because that Case builds its string by
    ''' appending with vbCrLf.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")

        End If
    End Sub
    ''' <summary>
    ''' The help texts for Next_Card and Next_Axis describe a plain increment of the chosen card or
    ''' axis number by one.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card_2")

        End If
    End Sub
    Private Sub Next_Axis_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis_2")

        End If
    End Sub
    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_2")

        End If
    End Sub
    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_2")

        End If
    End Sub
    Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_2")

        End If
    End Sub
    Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_2")

        End If
    End Sub

    ''' <summary>
    ''' Builds the help text for one control name and writes it to frmhelpa.TextBox1. txtfrmhelp is
    ''' not declared here and is not cleared before the Select. So a name that matches no Case
    ''' leaves the previous text in place and shows it again. Cases with several statements reset it
    ''' to "" and then append lines.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' The Case labels must equal the strings passed by the MouseDown handlers. Comparison
        ' follows the file's default Option Compare, so letter case matters unless that setting is
        ' Text.
        Select Case sendbox

            Case "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                ' The "# 1000.0#" suffix is the VB Double type character. It appears inside the
                ' string only as text and is never evaluated here.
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
                ' The text is cleared first so that the appended line starts fresh. The result is
                ' one statement followed by a trailing vbCrLf.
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
            ' The two Position cases per axis differ only in the target array: _1 boxes map to
            ' Single_axis_move_position_abs1 and _2 boxes to Single_axis_move_position_abs2. This
            ' matches what the TextChanged handlers below actually write.
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbCrLf
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbCrLf

                '--------------------------------
            Case "Start_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)"
            Case "Maximum_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)"
            Case "Move_Delay_2"
                ' The second-axis block mirrors the first case by case, with intChoiceAxisNo2 in
                ' place of intChoiceAxisNo1. Keep both blocks in step when a text changes.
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

                '-----------------------------------]
            Case "grp_SVON_logic_A_0"
                ' The SVON cases come in four variants. A pairs with axis 1 and B with axis 2, and
                ' the 0 or 1 suffix is the logic value stored before the set_servo call in the
                ' text.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 0                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1)) " & vbCrLf
                '------stop1-----------
            Case "cmd_STOP_1"
                ' The stop help text describes a branch on the result of B_8164_motion_done. When
                ' that result equals 14 the text shows an emergency stop; otherwise it shows a
                ' slow-down stop using the axis's deceleration time.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8164_motion_done(intChoiceAxisNo1) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_emg_stop(intChoiceAxisNo1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else                                " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1)) " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If " & vbCrLf

                '------stop2-----------
            Case "cmd_STOP_2"
                ' This is the same stop text as cmd_STOP_1, indexed by intChoiceAxisNo2.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (B_8164_motion_done(intChoiceAxisNo2) = 14) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_emg_stop(intChoiceAxisNo2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else                                " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2)) " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If " & vbCrLf

                '---------------------
            Case "Button1"
                ' Button1's text lists four zeroing calls on axis 1 in order: position, command,
                ' error counter, then target position. Button2 lists the same calls for axis 2.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_set_position(intChoiceAxisNo1, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_command(intChoiceAxisNo1, 0)" & vbCrLf
                ' The trailing spaces inside these strings are kept verbatim and appear in the
                ' text box.
                txtfrmhelp = txtfrmhelp & "B_8164_reset_error_counter(intChoiceAxisNo1)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_reset_target_pos(intChoiceAxisNo1, 0) " & vbCrLf
            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_set_position(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_command(intChoiceAxisNo2, 0)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_reset_error_counter(intChoiceAxisNo2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_reset_target_pos(intChoiceAxisNo2, 0) " & vbCrLf

            ' This SVON_logic case and the following ones use the same two-line layout as
            ' grp_SVON_logic_A_0 and differ only in axis and value.
            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo1) = 1                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo1, SVON_logic(intChoiceAxisNo1)) " & vbCrLf
            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 0                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2)) " & vbCrLf
            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo2) = 1                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo2, SVON_logic(intChoiceAxisNo2)) " & vbCrLf


        End Select
        ' The text box receives whatever txtfrmhelp holds after the Select, including an unchanged
        ' value when no Case matched.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Copies the first box of the axis-1 position pair into Single_axis_move_position_abs1. The
    ''' three handlers that follow do the same for the other boxes, differing only in array and axis
    ''' index.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position1_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error in the body is caught by this handler and reported with the same
        ' message. That covers text that cannot convert and an axis index outside the array.
        On Error GoTo errline_Sub
        ' While para_flag is 1, typing or code that changes the box does not reach the array. The
        ' text can then differ from the stored value until the next change with para_flag not
        ' equal to 1.
        If para_flag = 1 Then Exit Sub
        ' With Option Strict Off, the string is converted implicitly to the element type. Text
        ' such as "12.5" converts, while an empty box or "abc" raises an error and jumps to
        ' errline_Sub.
        Single_axis_move_position_abs1(intChoiceAxisNo1) = Position1_1.Text
        Exit Sub
errline_Sub:
        ' The message appears once per failed change, and the array element keeps its old value.
        ' Each keystroke that leaves invalid text raises the message again.
        MsgBox("Float Number required ")
    End Sub
    Private Sub Position1_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errline_Sub
        If para_flag = 1 Then Exit Sub
        ' The second box of the axis-1 pair feeds Single_axis_move_position_abs2 at
        ' intChoiceAxisNo1.
        Single_axis_move_position_abs2(intChoiceAxisNo1) = Position1_2.Text
        Exit Sub
errline_Sub:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Position2_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errline_Sub
        If para_flag = 1 Then Exit Sub
        ' The axis-2 pair writes the same two arrays, indexed by intChoiceAxisNo2. If both
        ' selected axis numbers are equal, the two pairs of boxes overwrite each other's values.
        Single_axis_move_position_abs1(intChoiceAxisNo2) = Position2_1.Text
        Exit Sub
errline_Sub:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Position2_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo errline_Sub
        If para_flag = 1 Then Exit Sub
        Single_axis_move_position_abs2(intChoiceAxisNo2) = Position2_2.Text
        Exit Sub
errline_Sub:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Right-click help for the four position boxes. Their Case texts describe the same conversions
    ''' that the TextChanged handlers above perform.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_1")
        End If
    End Sub
    Private Sub Position1_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub

    Private Sub Position2_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub
    Private Sub Position2_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub

    ''' <summary>
    ''' Shuts the form's motion work down in a fixed order. Both axes are stopped first, then the
    ''' threads are aborted, then the flags are cleared. Clearing IsInitializing last keeps the
    ''' guarded handlers active until the stops have been issued.
    ''' </summary>
    Private Sub twoaxisoperate64_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        ' An axis number outside the Short range throws an overflow. The axis
        ' number must also lie within Single_axis_move_time_dec. Either error ends this handler
        ' before the threads are aborted and the flags are cleared.
        Call PCI_8164.B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        ' The second axis is stopped with its own deceleration time, read from the same array at
        ' intChoiceAxisNo2.
        Call PCI_8164.B_8164_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        ' Thread_0 is tested without a Nothing check, unlike Thread_1. It must therefore already
        ' exist whenever this form can close.
        If Thread_0.IsAlive Then
            Thread_0.Abort()
            ' Waits 10 ms after the abort request before continuing with the next thread or the
            ' flags.
            System.Threading.Thread.Sleep(10)
        End If
        ' Thread_1 may never have been created, so it is checked for Nothing before IsAlive is
        ' read.
        If Thread_1 IsNot Nothing AndAlso Thread_1.IsAlive Then
            Thread_1.Abort()
            System.Threading.Thread.Sleep(10)
        End If
        ' Clearing boltwoaxisoperate64a marks this form as no longer open to any code outside it
        ' that reads the flag.
        boltwoaxisoperate64a = False

        ' Setting this False turns off every guarded handler in this file, so late MouseDown or
        ' TextChanged events after closing do nothing.
        DefInstance.IsInitializing = False
    End Sub
End Class
