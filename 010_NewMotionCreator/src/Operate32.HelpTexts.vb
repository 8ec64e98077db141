' Builds help text for the form's controls and handles the velocity-curve button. frmhelp_txt
' takes a control name and picks a block of Visual Basic statements describing what that control's
' handler does. It writes the block into txtfrmhelp and then copies it into frmhelpa.TextBox1, so
' the help window always shows the last value stored there. CMD_Show_Vel_Click uses the button's
' own caption as its only open/closed state to show or close Velocity32's default instance.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate32
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its help entry describes filling it with Str(Speed) after a B_8132_get_current_speed call
    ''' for the selected axis.
    ''' </summary>
    Public WithEvents Show_Vel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The caption of this button is also its toggle state: CMD_Show_Vel_Click reads it to decide
    ''' whether to show or close the curve window.
    ''' </summary>
    Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
    ''' <summary>
    ''' Its help entry describes the same caption-driven toggle as CMD_Show_Vel, applied to
    ''' SpeedProfile32b instead of Velocity32.
    ''' </summary>
    Public WithEvents CMD_Speed_Profile As System.Windows.Forms.Button
    ''' <summary>
    ''' The FixSpeed help entry reads this box with CDbl before passing the value to
    ''' B_8132_fix_max_speed.
    ''' </summary>
    Public WithEvents WMaxSpeed As System.Windows.Forms.TextBox

    ''' <summary>
    ''' sendbox must exactly match one of the Case strings; with the default binary compare, a
    ''' difference in letter case counts as no match. When nothing matches, txtfrmhelp is not
    ''' reassigned, so the assignment at the end shows whatever text the previous call left there.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            Case "Set_Position_Bn"
                ' One-statement entries are assigned whole, with no trailing vbCrLf, which
                ' replaces any earlier text in a single step.
                txtfrmhelp = "B_8132_set_position(intChoiceAxisNo, User_define_pos)"

            Case "Command_Position"
                ' Clearing first is required because the lines below append with +; without it the
                ' new block would be added after the previous call's text. Each line is
                ' space-padded to a common width so the statements line up in the help box.
                txtfrmhelp = ""
                ' Command_Position, Actual_Position and Error_Position build the same first eight
                ' lines. They differ only in the last line, which names the field that gets
                ' displayed.
                txtfrmhelp = txtfrmhelp + "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp + "    B_8132_get_command(intChoiceAxisNo, cmd_pos)                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    cmd_pos = 0                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_get_position(intChoiceAxisNo, act_pos)                                                         " & vbCrLf
                ' Example of the described arithmetic: a command position of 1000 and an actual
                ' position of 990 give error_pos = 10. In the non-absolute, non-relative branch
                ' cmd_pos is 0, so the same actual position gives -990.
                txtfrmhelp = txtfrmhelp + "error_pos = cmd_pos - act_pos                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Command_Position.Text = Str(cmd_pos)                                                                  " & vbCrLf

            ' Same text as Command_Position except the final line, which displays act_pos.
            Case "Actual_Position"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp + "    B_8132_get_command(intChoiceAxisNo, cmd_pos)                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    cmd_pos = 0                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_get_position(intChoiceAxisNo, act_pos)                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "error_pos = cmd_pos - act_pos                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Actual_Position.Text = Str(act_pos)                                                                   " & vbCrLf

            ' Same text as the two cases above except the final line, which displays error_pos.
            Case "Error_Position"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
                txtfrmhelp = txtfrmhelp + "    B_8132_get_command(intChoiceAxisNo, cmd_pos)                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    cmd_pos = 0                                                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                                                " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_get_position(intChoiceAxisNo, act_pos)                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "error_pos = cmd_pos - act_pos                                                                         " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Error_Position.Text = Str(error_pos)                                                                  " & vbCrLf

            Case "Set_Position_1"
                ' The help text shows the entered value going through CDbl into User_define_pos,
                ' the value that the Set_Position_Bn entry passes to B_8132_set_position.
                txtfrmhelp = "User_define_pos = CDbl(Set_Position_1.Text)"

            ' These label cases set an empty string instead of falling through, so the help box is
            ' cleared rather than keeping the previous entry.
            Case "Label15"
                txtfrmhelp = ""

            Case "Label16"
                txtfrmhelp = ""

            Case "Label20"
                txtfrmhelp = ""

            Case "Label21"
                txtfrmhelp = ""

            Case "Label22"
                txtfrmhelp = ""

            ' The position, distance, mode and profile entries all follow the same pattern: one
            ' assignment into a per-axis array indexed by intChoiceAxisNo.
            Case "Position1"
                txtfrmhelp = "OM_Position1(intChoiceAxisNo) = CDbl(Position1.Text)"

            Case "Position2"
                txtfrmhelp = "OM_Position2(intChoiceAxisNo) = CDbl(Position2.Text)"

            Case "Distance"
                txtfrmhelp = "OM_Distance(intChoiceAxisNo) = CDbl(Distance.Text)"

            Case "Repeat_Mode_OFF"
                ' The OFF and ON cases differ only in the value written, 0 versus 1; the
                ' curve-mode pair below works the same way.
                txtfrmhelp = "Repeat_Mode(intChoiceAxisNo) = 0"

            Case "Repeat_Mode_ON"
                txtfrmhelp = "Repeat_Mode(intChoiceAxisNo) = 1"

            Case "Vel_T_Curve"
                txtfrmhelp = " Curve_Mode(intChoiceAxisNo) = 0"

            Case "Vel_S_Curve"
                txtfrmhelp = "Curve_Mode(intChoiceAxisNo) = 1"

            Case "Pos_Err"
                txtfrmhelp = "Pos_Err_Range(intChoiceAxisNo) = CDbl(Pos_Err.Text)"

            Case "Motion_Done_Status"
                txtfrmhelp = "Motion_Done_Status.Text = Str(Motion_Status(intChoiceAxisNo))"

            Case "Int_Status"
                ' Doubled quotes inside a string literal produce one quote character, so the
                ' displayed line reads Int_Status.Text = " " & Hex(...).
                txtfrmhelp = "Int_Status.Text = "" "" & Hex(Interrupt_Status(intChoiceAxisNo))"

            Case "Clear_INT"
                txtfrmhelp = ""
                ' The four lines reset the indicator label and status box and then zero the stored
                ' interrupt status.
                txtfrmhelp = txtfrmhelp + "Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "Int_Occur_Lab.Text = ""No""                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Int_Status.Text = "" 0""                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Interrupt_Status(Current_INT_Axis) = 0                               " & vbCrLf

            Case "Start_Velocity"
                txtfrmhelp = "MP_Start_vel(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"

            Case "Maximum_Velocity"
                txtfrmhelp = "MP_Max_vel(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"

            Case "Acceleration"
                txtfrmhelp = "MP_Acceleration(intChoiceAxisNo) = CDbl(Acceleration.Text)"

            Case "S_Acceleration"
                txtfrmhelp = "MP_S_Acceleration(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"

            Case "Deceleration"
                txtfrmhelp = "MP_Deceleration(intChoiceAxisNo) = CDbl(Deceleration.Text)"

            Case "S_Deceleration"
                txtfrmhelp = "MP_S_Deceleration(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"

            Case "Move_Delay"
                txtfrmhelp = "MP_Delay(intChoiceAxisNo) = CDbl(Move_Delay.Text)"

            Case "SVON_High"
                txtfrmhelp = ""
                ' The entry lists the cached SVON_State update before the B_8132_Set_SVON call,
                ' with a blank padded line between the two statements.
                txtfrmhelp = txtfrmhelp + "SVON_State(intChoiceAxisNo) = 1    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_Set_SVON(intChoiceAxisNo, 1)" & vbCrLf

            Case "SVON_Low"
                txtfrmhelp = ""
                ' Mirror of SVON_High, with 0 in both the array and the call.
                txtfrmhelp = txtfrmhelp + "SVON_State(intChoiceAxisNo) = 0    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_Set_SVON(intChoiceAxisNo, 0)" & vbCrLf

            Case "Next_Card"
                ' The help text shows only the increment; it does not describe any wrap-around or
                ' range check on the card number.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            Case "Next_Axis"
                ' Same as Next_Card, applied to the axis index.
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

                '--------------複合動作模式-------------
            Case "DBoolean3"
                ' The entry clears the per-axis repeat flag before calling B_8132_v_stop, which is
                ' given the absolute value of the axis deceleration so a negative setting is
                ' passed as positive.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))" & vbCrLf

            Case "Int_Occur_Lab"
                txtfrmhelp = ""
                ' The described label logic has two branches: any nonzero interrupt status shows
                ' "Yes" in one color, and zero shows "NO" in another.
                txtfrmhelp = txtfrmhelp + "If (Interrupt_Status(intChoiceAxisNo) <> 0) Then                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)" & vbCrLf
                txtfrmhelp = txtfrmhelp + "    Int_Occur_Lab.Text = ""Yes""                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0) " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    Int_Occur_Lab.Text = ""NO""                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                    " & vbCrLf

            Case "CMD_Speed_Profile"
                txtfrmhelp = ""
                ' Describes the same caption-as-state toggle that CMD_Show_Vel_Click implements,
                ' applied to the speed-profile window.
                txtfrmhelp = txtfrmhelp + "If CMD_Speed_Profile.Text = ""Show Speed_Profile"" Then                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    SpeedProfile32b.DefInstance.Show()                                    " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    CMD_Speed_Profile.Text = ""Close Speed_Profile""                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    SpeedProfile32b.DefInstance.Close()                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "    CMD_Speed_Profile.Text = ""Show Speed_Profile""                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                    " & vbCrLf

            Case "FixSpeed"
                txtfrmhelp = ""
                ' The entry declares a local, converts WMaxSpeed.Text with CDbl and passes the
                ' result to B_8132_fix_max_speed for the selected axis.
                txtfrmhelp = txtfrmhelp + "Dim max_speed As Double                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp + "max_speed = CDbl(WMaxSpeed.Text)                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "B_8132_fix_max_speed(intChoiceAxisNo, max_speed)                          " & vbCrLf

            Case "UnFixSpeed"
                txtfrmhelp = ""
                ' A single-line block that still ends with vbCrLf, like the other multi-line
                ' entries.
                txtfrmhelp = txtfrmhelp + "B_8132_unfix_speed_range(intChoiceAxisNo, 0)                              " & vbCrLf

            Case "CMD_Show_Vel"
                txtfrmhelp = ""
                ' This text repeats the body of CMD_Show_Vel_Click below, without its indentation.
                txtfrmhelp = txtfrmhelp + "If CMD_Show_Vel.Text = ""Show Curve"" Then                                " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Velocity32.DefInstance.Show()                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp + "CMD_Show_Vel.Text = ""Close Curve""                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Else                                                                      " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Velocity32.DefInstance.Close()                                            " & vbCrLf
                txtfrmhelp = txtfrmhelp + "CMD_Show_Vel.Text = ""Show Curve""                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp + "End If                                                                    " & vbCrLf

            Case "Show_Vel"
                txtfrmhelp = ""
                ' The entry reads the current speed for the selected axis into Speed and then
                ' shows it with Str.
                txtfrmhelp = txtfrmhelp + "B_8132_get_current_speed(intChoiceAxisNo, Speed)                          " & vbCrLf
                txtfrmhelp = txtfrmhelp + "Show_Vel.Text = Str(Speed)                                                " & vbCrLf
        End Select
        ' Runs for every sendbox, matched or not, so the help box is always overwritten with the
        ' current contents of txtfrmhelp.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Only the exact caption "Show Curve" opens the window. "Close Curve", or any other caption
    ''' the button has been given, takes the Else branch and closes it.
    ''' </summary>
    Private Sub CMD_Show_Vel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_Show_Vel.Click
        If CMD_Show_Vel.Text = "Show Curve" Then
            ' The caption is changed after Show so the next click takes the Else branch; if the
            ' caption were not updated, every click would try to show the window again.
            Velocity32.DefInstance.Show()
            CMD_Show_Vel.Text = "Close Curve"
        Else
            ' Closing and restoring "Show Curve" returns the button to its starting state, ready
            ' to reopen the window on the next click.
            Velocity32.DefInstance.Close()
            CMD_Show_Vel.Text = "Show Curve"
        End If
    End Sub
End Class
