' Builds the right-click help text for this form's controls and keeps four position text boxes in
' step with per-axis arrays. A right-click on a position box passes that box's name to
' frmhelp_txt, which picks a fixed block of code text and shows it in frmhelpa.TextBox1. The
' TextChanged handlers parse typed text into OM_Position1 or OM_Position2 at the axis chosen for
' that side of the form. Boxes named 1_x use intChoiceAxisNo1 and boxes named 2_x use
' intChoiceAxisNo2. Every handler here does nothing unless DefInstance.IsInitializing is True. The
' Closed handler stops four axes, aborts four threads and then clears that flag.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a control name to a block of example code text, stores it in the shared txtfrmhelp
    ''' field and then displays it. Multi-line cases reset txtfrmhelp to an empty string before
    ''' appending lines that end in vbCrLf, so each call replaces the previous text instead of
    ''' adding to it. A name that matches no case leaves txtfrmhelp unchanged, so the previous help
    ''' text is shown again.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' Names ending in _1, _11 or A, and Button1, describe intChoiceAxisNo1. Names ending in _2
        ' or B, and Button2, describe intChoiceAxisNo2.
        Select Case sendbox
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
            Case "Distance1"
                txtfrmhelp = ""
                txtfrmhelp &= "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbCrLf
            Case "Next_Card_1"
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
            Case "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp &= "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbCrLf
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp &= "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbCrLf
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
                txtfrmhelp &= "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & vbCrLf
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
                txtfrmhelp &= "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" & vbCrLf
            Case "Position2_2"
                txtfrmhelp = ""
                txtfrmhelp &= "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" & vbCrLf
            Case "Repeat_Mode_OFF_11"
                txtfrmhelp = ""
                txtfrmhelp &= "Repeat_Mode(intChoiceAxisNo1) = 0                                    " & vbCrLf
            Case "Repeat_Mode_ON_11"
                txtfrmhelp = ""
                txtfrmhelp &= "Repeat_Mode(intChoiceAxisNo1) = 1                                    " & vbCrLf
            ' Each servo case shows two steps that use the same value, 0 or 1: the state array is
            ' updated first and the call with that value follows.
            Case "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp &= "SVON_State(intChoiceAxisNo2) = 0                                     " & vbCrLf
                txtfrmhelp &= "B_8132_Set_SVON(intChoiceAxisNo2, 0)                                 " & vbCrLf
            Case "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp &= "SVON_State(intChoiceAxisNo2) = 1                                     " & vbCrLf
                txtfrmhelp &= "B_8132_Set_SVON(intChoiceAxisNo2, 1)                                 " & vbCrLf
            Case "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp &= "SVON_State(intChoiceAxisNo1) = 0                                     " & vbCrLf
                txtfrmhelp &= "B_8132_Set_SVON(intChoiceAxisNo1, 0)                                 " & vbCrLf
            Case "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp &= "SVON_State(intChoiceAxisNo1) = 1                                     " & vbCrLf
                txtfrmhelp &= "B_8132_Set_SVON(intChoiceAxisNo1, 1)                                 " & vbCrLf
            Case "cmd_STOP_1"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8132_v_stop(intChoiceAxisNo1, 0.1)                                 " & vbCrLf
            Case "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8132_v_stop(intChoiceAxisNo2, 0.1)                                 " & vbCrLf
            Case "Button1"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8132_set_position(intChoiceAxisNo1, 0)                             " & vbCrLf
                txtfrmhelp &= "B_8132_set_command(intChoiceAxisNo1, 0)                              " & vbCrLf
            Case "Button2"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8132_set_position(intChoiceAxisNo2, 0)                             " & vbCrLf
                txtfrmhelp &= "B_8132_set_command(intChoiceAxisNo2, 0)                              " & vbCrLf
            ' The readout cases show a three-line sequence: declare a local, fill it through the
            ' get call, then write it into the named box.
            Case "Command_Position_1"
                txtfrmhelp = ""
                txtfrmhelp &= "Dim CMD As Integer                                                   " & vbCrLf
                txtfrmhelp &= "B_8132_get_position(intChoiceAxisNo1, CMD)                           " & vbCrLf
                txtfrmhelp &= "Command_Position_1.Text = Str(CMD)                                   " & vbCrLf
            Case "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp &= "Dim CMD As Integer                                                   " & vbCrLf
                txtfrmhelp &= "B_8132_get_position(intChoiceAxisNo2, CMD)                           " & vbCrLf
                txtfrmhelp &= "Command_Position_2.Text = Str(CMD)                                   " & vbCrLf
            Case "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp &= "Dim Speed As Double                                                  " & vbCrLf
                txtfrmhelp &= "B_8132_get_current_speed(intChoiceAxisNo1, Speed)                    " & vbCrLf
                txtfrmhelp &= "Show_Vel_1.Text = CStr(Speed)                                        " & vbCrLf
            Case "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp &= "Dim Speed As Double                                                  " & vbCrLf
                txtfrmhelp &= "B_8132_get_current_speed(intChoiceAxisNo2, Speed)                    " & vbCrLf
                txtfrmhelp &= "Show_Vel_2.Text = CStr(Speed)                                        " & vbCrLf
        End Select
        ' This runs on every call, including when no case matched, so frmhelpa must already be
        ' usable here.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Copies the typed value of Position1_1 into OM_Position1 for axis intChoiceAxisNo1, or puts
    ''' the stored value back when the text is not a number.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        ' The handler continues only while IsInitializing is True, and the Closed handler clears
        ' that flag. After the form closes, edits are ignored.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error raised below, such as one from the conversion or the array index,
        ' jumps to WrongData, so nothing is stored for that edit.
        On Error GoTo WrongData
        ' While para_flag is 1, text changes are not copied into the array.
        If para_flag = 1 Then Exit Sub

        ' For example, typing "12.5" stores 12.5 at OM_Position1(intChoiceAxisNo1). An empty box
        ' fails IsNumeric and takes the Else branch.
        If IsNumeric(Position1_1.Text) Then
            OM_Position1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
            Exit Sub
        Else
            ' With Option Strict Off, the Double is converted to text implicitly. Setting Text
            ' raises TextChanged again, and that second call finds numeric text and writes the
            ' same value back. For example, clearing the box restores the last stored number.
            Position1_1.Text = OM_Position1(intChoiceAxisNo1)
            Exit Sub
        End If
        Exit Sub
' The user is told a number is needed. The box keeps its bad text and the array keeps its old
' value.
WrongData:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as Position1_1_TextChanged, but the value goes to OM_Position2 at
    ''' intChoiceAxisNo1.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo WrongData
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_2.Text) Then
            OM_Position2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
            Exit Sub
        Else
            Position1_2.Text = OM_Position2(intChoiceAxisNo1)
            Exit Sub
        End If
        Exit Sub
WrongData:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as Position1_1_TextChanged, but the value goes to OM_Position1 at the second
    ''' chosen axis, intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo WrongData
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_1.Text) Then
            OM_Position1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
            Exit Sub
        Else
            Position2_1.Text = OM_Position1(intChoiceAxisNo2)
            Exit Sub
        End If
        Exit Sub
WrongData:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same steps as Position1_1_TextChanged, but the value goes to OM_Position2 at
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo WrongData
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_2.Text) Then
            OM_Position2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
            Exit Sub
        Else
            Position2_2.Text = OM_Position2(intChoiceAxisNo2)
            Exit Sub
        End If
        Exit Sub
WrongData:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' A right-click on the box shows its help text by passing the box's own name, which must match
    ''' a Case string in frmhelp_txt exactly. Other mouse buttons do nothing here.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_1")
        End If
    End Sub

    ''' <summary>
    ''' Passes "Position1_2", which frmhelp_txt maps to the abs2 snippet for intChoiceAxisNo1.
    ''' </summary>
    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_2")
        End If
    End Sub

    ''' <summary>
    ''' Passes "Position2_1", which frmhelp_txt maps to the abs1 snippet for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_1")
        End If
    End Sub

    ''' <summary>
    ''' Passes "Position2_2", which frmhelp_txt maps to the abs2 snippet for intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_2")
        End If
    End Sub

    ''' <summary>
    ''' Shuts the form's work down in a fixed order: stop the four chosen axes, end the four
    ''' threads, then clear the flags that the handlers above check.
    ''' </summary>
    Private Sub fouraxisoperate34_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Each of the four chosen axes gets the same v_stop call with 0.1 as its second argument.
        ' This happens before the threads are ended.
        Pci_8134.v_stop(intChoiceAxisNo1, 0.1)
        Pci_8134.v_stop(intChoiceAxisNo2, 0.1)
        Pci_8134.v_stop(intChoiceAxisNo3, 0.1)
        Pci_8134.v_stop(intChoiceAxisNo4, 0.1)
        ' Thread.Abort raises ThreadAbortException inside each thread. Each Thread_n field must
        ' refer to a started Thread object at this point.
        Thread_0.Abort()
        Thread_1.Abort()
        Thread_2.Abort()
        Thread_3.Abort()
        ' Clearing bolfouraxisoperate34a and IsInitializing last makes every TextChanged and
        ' MouseDown handler in this class return at once from now on.
        bolfouraxisoperate34a = False
        DefInstance.IsInitializing = False

    End Sub
End Class
