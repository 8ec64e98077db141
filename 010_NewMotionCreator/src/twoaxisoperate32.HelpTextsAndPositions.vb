' Shows help text for a two-axis motion form and keeps per-axis target positions in step with
' their text boxes. Right-click handlers pass a control's name to frmhelp_txt, which picks a fixed
' code snippet for that control and writes it into frmhelpa.TextBox1. TextChanged handlers on the
' four position boxes parse the typed value into OM_Position1 or OM_Position2, indexed by the
' first or second chosen axis. Every handler first checks DefInstance.IsInitializing and returns
' when it is False. The Closed handler stops both axes, aborts the two worker threads and clears
' that flag, so after closing the handlers do nothing.
Option Strict Off
Option Explicit On

Partial Friend Class twoaxisoperate32
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 

    ''' <summary>
    ''' Reacts only to the right mouse button. Left and middle clicks fall through without showing
    ''' help.
    ''' </summary>
    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        ' The handler runs only while DefInstance.IsInitializing is True. The Closed handler sets
        ' it False, so after the form closes this returns at once.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The name passed must match a Case label in frmhelp_txt exactly. A misspelt name
            ' selects no case and leaves the help box showing the previous text.
            Call frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub


    ''' <summary>
    ''' Same right-click pattern as above. The curve choice for the second axis shows the profile
    ''' assignment with value 0.
    ''' </summary>
    Private Sub Vel_T_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub


    ''' <summary>
    ''' Same as the T-curve handler, but the snippet shows profile value 1.
    ''' </summary>
    Private Sub Vel_S_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub


    ''' <summary>
    ''' Maps a control name to a short snippet of the code behind that control and shows it in
    ''' frmhelpa.TextBox1. The text is built in the shared field txtfrmhelp, so it carries over
    ''' between calls. Names ending in 1 or A refer to intChoiceAxisNo1; names ending in 2 or B
    ''' refer to intChoiceAxisNo2.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            Case "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                ' The snippet shows the typed delay multiplied by 1000. For example, 0.5 in
                ' Move_Delay_1 becomes 500.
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
                ' Multi-line cases first clear the field and then append each line with vbCrLf. As
                ' a result, the shown text always ends in a line break, unlike the
                ' single-assignment cases above.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf
            Case "Next_Card_1"
                ' Next_Card and Next_Axis snippets show a plain increment of the chosen card or
                ' axis index.
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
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
            Case "Repeat_Mode_OFF_11"
                txtfrmhelp = ""
                ' The trailing spaces pad each snippet line to the same width for display in the
                ' help box.
                txtfrmhelp = txtfrmhelp & "Repeat_Mode(intChoiceAxisNo1) = 0                                    " & vbCrLf
            Case "Repeat_Mode_ON_11"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Repeat_Mode(intChoiceAxisNo1) = 1                                    " & vbCrLf
            ' Each servo-on case shows two lines: the stored state, then the B_8132_Set_SVON call
            ' with the same 0 or 1. Group B uses the second axis and group A the first.
            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo2) = 0                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_Set_SVON(intChoiceAxisNo2, 0)                                 " & vbCrLf
            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo2) = 1                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_Set_SVON(intChoiceAxisNo2, 1)                                 " & vbCrLf
            Case "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo1) = 0                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_Set_SVON(intChoiceAxisNo1, 0)                                 " & vbCrLf
            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo1) = 1                                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_Set_SVON(intChoiceAxisNo1, 1)                                 " & vbCrLf
            Case "cmd_STOP_1"
                txtfrmhelp = ""
                ' Both stop snippets show the same B_8132_v_stop call with argument 0.1 that the
                ' Closed handler makes.
                txtfrmhelp = txtfrmhelp & "B_8132_v_stop(intChoiceAxisNo1, 0.1)                                 " & vbCrLf
            Case "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8132_v_stop(intChoiceAxisNo2, 0.1)                                 " & vbCrLf
            Case "Button1"
                txtfrmhelp = ""
                ' Button1 and Button2 show position and command both being set to 0 for their
                ' axis.
                txtfrmhelp = txtfrmhelp & "B_8132_set_position(intChoiceAxisNo1, 0)                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_set_command(intChoiceAxisNo1, 0)                              " & vbCrLf
            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8132_set_position(intChoiceAxisNo2, 0)                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_set_command(intChoiceAxisNo2, 0)                              " & vbCrLf
            Case "Command_Position_1"
                txtfrmhelp = ""
                ' The readback snippets are three lines: declare a local, fill it from the card,
                ' then write it to the box. Position uses an Integer shown with Str, and speed
                ' uses a Double shown with CStr.
                txtfrmhelp = txtfrmhelp & "Dim CMD As Integer                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_get_position(intChoiceAxisNo1, CMD)                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_1.Text = Str(CMD)                                   " & vbCrLf
            Case "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Dim CMD As Integer                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_get_position(intChoiceAxisNo2, CMD)                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position_2.Text = Str(CMD)                                   " & vbCrLf
            Case "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Dim Speed As Double                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_get_current_speed(intChoiceAxisNo1, Speed)                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_1.Text = CStr(Speed)                                        " & vbCrLf
            Case "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Dim Speed As Double                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8132_get_current_speed(intChoiceAxisNo2, Speed)                    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel_2.Text = CStr(Speed)                                        " & vbCrLf
        End Select
        ' Always runs, even when no case matched. In that case the help box shows whatever
        ' txtfrmhelp held before.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Keeps the first axis's first position in step with its text box. Numeric text is stored, and
    ''' anything else is replaced with the last stored value.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error below, for example CDbl overflowing on a huge numeric string, jumps to
        ' PrmErr instead of propagating.
        On Error GoTo PrmErr
        ' When para_flag is 1, edits are ignored, so code that fills the boxes while the flag is
        ' set does not write back into OM_Position1.
        If para_flag = 1 Then Exit Sub
        ' Example: the box holds "5" and the user types "a". "5a" is not numeric, so the text is
        ' reset to "5" from OM_Position1, and the stored value stays 5.
        If IsNumeric(Position1_1.Text) = True Then
            OM_Position1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            ' Setting Text here raises TextChanged again. The restored value is numeric, so the
            ' second pass simply stores it unchanged.
            Position1_1.Text = CStr(OM_Position1(intChoiceAxisNo1))
        End If
        Exit Sub
' Shows a message and leaves the stored value as it was before the failed edit.
PrmErr:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same pattern as Position1_1, but writes OM_Position2 for the first axis.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo PrmErr
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_2.Text) = True Then
            OM_Position2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = CStr(OM_Position2(intChoiceAxisNo1))
        End If
        Exit Sub
PrmErr:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same pattern, but writes OM_Position1 at intChoiceAxisNo2, the second axis.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo PrmErr
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_1.Text) = True Then
            OM_Position1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = CStr(OM_Position1(intChoiceAxisNo2))
        End If
        Exit Sub
PrmErr:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same pattern, writing OM_Position2 for the second axis. All four handlers differ only in the
    ''' box, the array and the axis index.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo PrmErr
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_2.Text) = True Then
            OM_Position2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = CStr(OM_Position2(intChoiceAxisNo2))
        End If
        Exit Sub
PrmErr:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Right-click help for the position boxes, using the same name-to-snippet lookup as the other
    ''' controls.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_1")
        End If
    End Sub


    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub


    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub

    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub


    ''' <summary>
    ''' Runs after the form closes and shuts down both axes and the worker threads before marking
    ''' the form inactive.
    ''' </summary>
    Private Sub twoaxisoperate32_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Both axes are stopped before the threads are aborted, so the motion stop does not depend
        ' on those threads still running.
        Pci_8132.B_8132_v_stop(intChoiceAxisNo1, 0.1)
        Pci_8132.B_8132_v_stop(intChoiceAxisNo2, 0.1)

        ' Thread.Abort raises ThreadAbortException inside each thread. Nothing here waits for the
        ' threads to finish.
        Thread_0.Abort()
        Thread_1.Abort()
        ' Clears the flag named for this form, set elsewhere, which other code may test before
        ' using the form.
        boltwoaxisoperate32a = False

        ' Setting this False makes every handler in this class return at its first line from now
        ' on.
        DefInstance.IsInitializing = False
    End Sub


End Class
