' Gives the two-axis operation form its right-click help texts and its four position text boxes. A
' right-click on a covered control passes that control's name to frmhelp_txt, which picks a fixed
' text showing the assignment or call tied to that control and puts it in frmhelpa's text box. The
' position boxes copy typed numbers into OM_Position1 or OM_Position2 at the index held in
' intChoiceAxisNo1 or intChoiceAxisNo2, and put the stored value back when the text is not
' numeric. Every event handler here except Closed does its work only while
' DefInstance.IsInitializing is True. Closing the form stops both axes, aborts the two worker
' threads and clears that flag and boltwoaxisoperate34a, so later events exit at once.
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate34
    Inherits System.Windows.Forms.Form

#Region "防呆設定"
    ''' <summary>
    ''' The first guard lets the handler run only while DefInstance.IsInitializing is True, and only
    ''' the right button shows help. The string passed must match a Case in frmhelp_txt exactly, so
    ''' renaming a control or its case string alone makes the help box show the previously chosen
    ''' text again.
    ''' </summary>
    Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("T_Deceleration_2")
        End If
    End Sub

    ''' <summary>
    ''' S_Acceleration_2 and S_Deceleration_2 map to texts that index the arrays with
    ''' intChoiceAxisNo2, like every other _2 key.
    ''' </summary>
    Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("S_Acceleration_2")
        End If
    End Sub

    Private Sub S_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("S_Deceleration_2")
        End If
    End Sub

    ''' <summary>
    ''' Distance2 maps to a text that is cleared first and then given one line ending in a line
    ''' break.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Distance2")
        End If
    End Sub

    ''' <summary>
    ''' This only shows the increment of intChoiceCardNo2 as text; no card number changes here.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Next_Card_2")
        End If
    End Sub

    ''' <summary>
    ''' Shows the increment of intChoiceAxisNo2 as text only; the selected axis stays the same.
    ''' </summary>
    Private Sub Next_Axis_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Next_Axis_2")
        End If
    End Sub

    ''' <summary>
    ''' In the help texts, OFF maps to repeat mode 0 and ON to repeat mode 1.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Repeat_Mode_OFF_2")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub

    ''' <summary>
    ''' In the help texts, the T curve choice maps to profile 0 and the S curve choice to profile 1.
    ''' </summary>
    Private Sub Vel_T_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub

    Private Sub Vel_S_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub

    ''' <summary>
    ''' Looks up a fixed help text for a control name and writes it into frmhelpa.TextBox1; the text
    ''' is only displayed, never executed. There is no Case Else, so an unmatched name leaves
    ''' txtfrmhelp as it was and the box shows the last matched text again, or whatever txtfrmhelp
    ''' held before any match.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' Each Case Is = "name" compares the whole string for equality, so it works the same as a
        ' plain Case "name".
        Select Case sendbox
            Case Is = "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case Is = "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case Is = "Move_Delay_1"
                ' The help text shows the delay field multiplied by 1000.0#, where # marks a
                ' Double literal.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000.0#"
            Case Is = "T_Acceleration_1"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)"
            Case Is = "T_Deceleration_1"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)"
            Case Is = "S_Acceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)"
            Case Is = "S_Deceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)"
            Case Is = "Distance1"
                ' Multi-line entries first set txtfrmhelp to an empty string so their appended
                ' lines replace the previous help text rather than add to it.
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbNewLine
            Case Is = "Next_Card_1"
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case Is = "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
            Case Is = "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case Is = "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            Case Is = "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbNewLine
            Case Is = "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbNewLine
            ' The _2 keys repeat the _1 keys, with intChoiceAxisNo2 in place of intChoiceAxisNo1
            ' as the array index.
            Case Is = "Start_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)"
            Case Is = "Maximum_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)"
            Case Is = "Move_Delay_2"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000.0#"
            Case Is = "T_Acceleration_2"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)"
            Case Is = "T_Deceleration_2"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)"
            Case Is = "S_Acceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)"
            Case Is = "S_Deceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)"
            Case Is = "Distance2"
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & vbNewLine
            Case Is = "Next_Card_2"
                txtfrmhelp = "intChoiceCardNo2 = intChoiceCardNo2 + 1"
            Case Is = "Next_Axis_2"
                txtfrmhelp = "intChoiceAxisNo2 = intChoiceAxisNo2 + 1"
            Case Is = "Repeat_Mode_OFF_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0"
            Case Is = "Repeat_Mode_ON_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1"
            Case Is = "Vel_T_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 0"
            Case Is = "Vel_S_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 1"
            Case Is = "Position2_1"
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" & vbNewLine
            Case Is = "Position2_2"
                txtfrmhelp = ""
                txtfrmhelp += "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" & vbNewLine
            ' The trailing spaces pad each line to the same width before vbNewLine; they change
            ' only the displayed text.
            Case Is = "Repeat_Mode_OFF_11"
                txtfrmhelp = ""
                txtfrmhelp += "Repeat_Mode(intChoiceAxisNo1) = 0                                    " & vbNewLine
            Case Is = "Repeat_Mode_ON_11"
                txtfrmhelp = ""
                txtfrmhelp += "Repeat_Mode(intChoiceAxisNo1) = 1                                    " & vbNewLine
            ' The B keys use intChoiceAxisNo2 and the A keys intChoiceAxisNo1; each shows the
            ' state being recorded first and then the call that applies it.
            Case Is = "grp_SVON_logic_B_0"
                txtfrmhelp = ""
                txtfrmhelp += "SVON_State(intChoiceAxisNo2) = 0                                     " & vbNewLine
                txtfrmhelp += "B_8132_Set_SVON(intChoiceAxisNo2, 0)                                 " & vbNewLine
            Case Is = "grp_SVON_logic_B_1"
                txtfrmhelp = ""
                txtfrmhelp += "SVON_State(intChoiceAxisNo2) = 1                                     " & vbNewLine
                txtfrmhelp += "B_8132_Set_SVON(intChoiceAxisNo2, 1)                                 " & vbNewLine
            Case Is = "grp_SVON_logic_A_0"
                txtfrmhelp = ""
                txtfrmhelp += "SVON_State(intChoiceAxisNo1) = 0                                     " & vbNewLine
                txtfrmhelp += "B_8132_Set_SVON(intChoiceAxisNo1, 0)                                 " & vbNewLine
            Case Is = "grp_SVON_logic_A_1"
                txtfrmhelp = ""
                txtfrmhelp += "SVON_State(intChoiceAxisNo1) = 1                                     " & vbNewLine
                txtfrmhelp += "B_8132_Set_SVON(intChoiceAxisNo1, 1)                                 " & vbNewLine
            ' The stop texts show a v_stop call on one axis with 0.1 as its second argument.
            Case Is = "cmd_STOP_1"
                txtfrmhelp = ""
                txtfrmhelp += "B_8132_v_stop(intChoiceAxisNo1, 0.1)                                 " & vbNewLine
            Case Is = "cmd_STOP_2"
                txtfrmhelp = ""
                txtfrmhelp += "B_8132_v_stop(intChoiceAxisNo2, 0.1)                                 " & vbNewLine
            ' Button1 shows position and command being zeroed on axis 1, and Button2 the same on
            ' axis 2.
            Case Is = "Button1"
                txtfrmhelp = ""
                txtfrmhelp += "B_8132_set_position(intChoiceAxisNo1, 0)                             " & vbNewLine
                txtfrmhelp += "B_8132_set_command(intChoiceAxisNo1, 0)                              " & vbNewLine
            Case Is = "Button2"
                txtfrmhelp = ""
                txtfrmhelp += "B_8132_set_position(intChoiceAxisNo2, 0)                             " & vbNewLine
                txtfrmhelp += "B_8132_set_command(intChoiceAxisNo2, 0)                              " & vbNewLine
            ' These read-back entries show three lines: a local declaration, the call that fills
            ' it, and the assignment to the display box.
            Case Is = "Command_Position_1"
                txtfrmhelp = ""
                txtfrmhelp += "Dim CMD As Integer                                                   " & vbNewLine
                txtfrmhelp += "B_8132_get_position(intChoiceAxisNo1, CMD)                           " & vbNewLine
                txtfrmhelp += "Command_Position_1.Text = Str(CMD)                                   " & vbNewLine
            Case Is = "Command_Position_2"
                txtfrmhelp = ""
                txtfrmhelp += "Dim CMD As Integer                                                   " & vbNewLine
                txtfrmhelp += "B_8132_get_position(intChoiceAxisNo2, CMD)                           " & vbNewLine
                txtfrmhelp += "Command_Position_2.Text = Str(CMD)                                   " & vbNewLine
            Case Is = "Show_Vel_1"
                txtfrmhelp = ""
                txtfrmhelp += "Dim Speed As Double                                                  " & vbNewLine
                txtfrmhelp += "B_8132_get_current_speed(intChoiceAxisNo1, Speed)                    " & vbNewLine
                txtfrmhelp += "Show_Vel_1.Text = CStr(Speed)                                        " & vbNewLine
            Case Is = "Show_Vel_2"
                txtfrmhelp = ""
                txtfrmhelp += "Dim Speed As Double                                                  " & vbNewLine
                txtfrmhelp += "B_8132_get_current_speed(intChoiceAxisNo2, Speed)                    " & vbNewLine
                txtfrmhelp += "Show_Vel_2.Text = CStr(Speed)                                        " & vbNewLine
        End Select
        ' Runs after the Select for every name, matched or not, so the help box is always
        ' rewritten with the current txtfrmhelp.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub


    ''' <summary>
    ''' Keeps OM_Position1 at the axis-1 index in step with the box. Example: the stored value is 5
    ''' and the user types "12a"; IsNumeric fails, so the text is set back to 5. That assignment
    ''' raises TextChanged again, which now finds numeric text and stores 5 again, ending the cycle.
    ''' Typing "12.5" instead stores 12.5 directly.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error after this point jumps to ErrHandler and shows the same message, for
        ' example an axis number outside the array bounds.
        On Error GoTo ErrHandler
        ' While para_flag is 1, the new text is neither stored nor corrected, so the box and the
        ' array can differ until the next change.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_1.Text) Then
            OM_Position1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            ' The Double is turned into text implicitly; this assignment re-enters this handler as
            ' described above.
            Position1_1.Text = OM_Position1(intChoiceAxisNo1)
        End If
        ' Leaves before the label so a normal pass never reaches the message box.
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Position1_2 writes OM_Position2 at the axis-1 index, using the same store-or-restore steps
    ''' as Position1_1.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_2.Text) Then
            OM_Position2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = OM_Position2(intChoiceAxisNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Position2_1 writes OM_Position1, but indexed by intChoiceAxisNo2, so the two axes share the
    ''' same arrays at different indexes.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_1.Text) Then
            OM_Position1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = OM_Position1(intChoiceAxisNo2)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub


    ''' <summary>
    ''' Position2_2 writes OM_Position2 at the axis-2 index; if both axis numbers are equal,
    ''' Position1_2 and this box update the same element.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_2.Text) Then
            OM_Position2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = OM_Position2(intChoiceAxisNo2)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' The four position boxes map to help texts that name Single_axis_move_position_abs1 or abs2
    ''' for the matching axis, not the OM_Position arrays these boxes write.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Position1_1")
        End If
    End Sub


    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub


    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub


    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If (System.Windows.Forms.MouseButtons.Right = eventArgs.Button) Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Runs after the form has closed, and ignores the IsInitializing guard. The steps must stay in
    ''' this order: motion is stopped on both axes, the threads are aborted, and only then are the
    ''' flags cleared.
    ''' </summary>
    Private Sub twoaxisoperate34_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Each selected axis gets a v_stop with 0.1 as its second argument, before the threads
        ' that may still be working are aborted.
        Call Pci_8134.v_stop(intChoiceAxisNo1, 0.1)
        Call Pci_8134.v_stop(intChoiceAxisNo2, 0.1)

        ' Thread.Abort raises a ThreadAbortException inside each thread; both threads must already
        ' exist here, since the calls are made on them without a check.
        Thread_0.Abort()
        Thread_1.Abort()
        ' Clears boltwoaxisoperate34a, which marks whether this form is open.
        boltwoaxisoperate34a = False
        ' With this flag False, every guarded MouseDown and TextChanged handler in this form exits
        ' at its first line.
        DefInstance.IsInitializing = False
    End Sub
End Class
