' Builds help text that shows, as code, the motion-card calls and variable assignments a given
' control's handler performs, and shows it in the help form's text box. It also toggles a
' speed-profile window and applies the FA speed typed for the selected axis. frmhelp_txt takes a
' control key, rebuilds the shared txtfrmhelp string and copies it to frmhelpa.TextBox1. The
' speed-profile button keeps its open or closed state only in its own caption. The FA speed
' handler stores the value in FA_Speed for intChoiceAxisNo and sends it to the card through
' B_8102_set_fa_speed.
Partial Friend Class Operate02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keys are control names, and option groups use a grp_ prefix with the option index as a
    ''' suffix. There is no Case Else, so an unmatched key leaves txtfrmhelp as it was, and the help
    ''' box shows the previous text again.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        Select Case sendbox

            ' Each multi-line case clears the string first and ends every line with Chr(13) &
            ' Chr(10), so the text box shows separate lines. The trailing spaces inside the quotes
            ' are part of the shown text.
            Case "Command_Position"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8102_get_command(intChoiceAxisNo, CMD)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)         " & Chr(13) & Chr(10)
            Case "Text5_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8102_get_position(intChoiceAxisNo, Pos)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text5_1.Text = Str(Pos)                   " & Chr(13) & Chr(10)
            Case "Text5_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8102_get_error_counter(intChoiceAxisNo, pos1)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text5_2.Text = Str(pos1)                        " & Chr(13) & Chr(10)
            Case "Text5_3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8102_get_target_pos(intChoiceAxisNo, Pos)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text5_3.Text = Str(Pos)                     " & Chr(13) & Chr(10)
            Case "Text6"
                ' Single-statement cases assign the whole string at once, with no line break.
                txtfrmhelp = "Pos = CDbl(Text6.Text)"
            Case "Set_Position_Bn"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & " B_8102_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_reset_error_counter(intChoiceAxisNo)               " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & Chr(13) & Chr(10)

            ' The status text shown for Text7 comes from Check_io_sts applied to the motion_done
            ' result, not the raw value.
            Case "Text7"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "io_sts =  B_8102_motion_done(intChoiceAxisNo)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & Chr(13) & Chr(10)
            Case "Text3_2"
                txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
            Case "Text3_1"
                txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
            Case "Text3_0"
                txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"
            Case "CMDClearINT"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & Chr(13) & Chr(10)
            ' The snippet shows that the current speed is read only when the axis move mode is not
            ' 3; in mode 3 the speed is shown as 0.
            Case "Show_Vel"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "     B_8102_get_current_speed(intChoiceAxisNo, Speed)" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Else                                                 " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "    Speed = 0.0#                                     " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "End If                                               " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                                     " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & Chr(13) & Chr(10)
            ' This case and the label cases set an empty string, so the help box is cleared rather
            ' than keeping the last text as an unmatched key does.
            Case "CMD_Show_Vel"
                txtfrmhelp = ""
            Case "grp_SVON_logic_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0                                " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
            Case "grp_SVON_logic_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1                                " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                                               " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & Chr(13) & Chr(10)
            Case "CMD_P_change"
                txtfrmhelp = " B_8102_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
            Case "CMD_V_Change"
                txtfrmhelp = " B_8102_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"

            ' The stop choice depends on the Text7 caption. If it reads exactly "Wait INP", an
            ' emergency stop is used; otherwise a slow-down stop uses the axis deceleration time.
            Case "DBoolean3"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If (Text7.Text = ""Wait INP"") Then                                                " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "    B_8102_emg_stop(intChoiceAxisNo)                                           " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Else                                                                           " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "    B_8102_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "End If                                                                         " & Chr(13) & Chr(10)

            Case "Label15"
                txtfrmhelp = ""
            Case "Label16"
                txtfrmhelp = ""
            Case "Label20"
                txtfrmhelp = ""
            Case "Label21"
                txtfrmhelp = ""
            Case "_Label2_0"
                txtfrmhelp = ""

            Case "Position1"
                txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
            Case "Position2"
                txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
            Case "Distance"
                txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
            Case "grp_Single_axis_move_repeat_mode_0"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_repeat_mode_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"

            ' When unchecked, a plain home move uses the min and max speeds. When checked, a home
            ' search passes the absolute value of the max speed and an offset parsed from Text3 on
            ' the HomeMove02 form.
            Case "Check1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then                             " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "     B_8102_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Else                                                      " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "     B_8102_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove02.DefInstance.Text3.Text))" & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "End If                                                    " & Chr(13) & Chr(10)

            Case "grp_Single_axis_move_profile_0"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_profile_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"

            Case "Start_Velocity"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
            Case "Maximum_Velocity"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
            Case "T_Acceleration"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
            Case "S_Acceleration"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
            Case "T_Deceleration"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
            Case "S_Deceleration"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
            ' The entered delay is scaled by 1000 before it is stored, so 0.5 typed in becomes
            ' 500.
            Case "Move_Delay"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"

            ' Setting the flag to 1 enables Text4 and calls its TextChanged handler directly, so
            ' the current range is sent at once. Setting it to 0 disables Text4 and unfixes the
            ' range.
            Case "grp_Fix_speed_flag_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                              " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = True                          " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & Chr(13) & Chr(10)
            Case "Text4"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)                       " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & Chr(13) & Chr(10)
            Case "grp_Fix_speed_flag_0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0       " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                          " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = False                     " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & " B_8102_unfix_speed_range(intChoiceAxisNo)" & Chr(13) & Chr(10)

            ' The card and axis snippets show only the increment, with no wrap-around or bounds
            ' check.
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"


            Case "Set_FA_Speed"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "Else                                                             " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "End If                                                           " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "                                                                 " & Chr(13) & Chr(10)
                txtfrmhelp = txtfrmhelp & "B_8102_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & Chr(13) & Chr(10)
            Case "Button1_Click"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                 " & Chr(13) & Chr(10)

        End Select

        ' This assignment runs for every key, including unmatched ones.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub

    ''' <summary>
    ''' The button caption is the only record of whether the window is shown. Only the exact caption
    ''' "Show Speed_Profile" opens it; any other caption takes the close branch.
    ''' </summary>
    Private Sub CMD_Speed_Profile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Speed_Profile.Click
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
            SpeedProfile02b.DefInstance.Show()
            CMD_Speed_Profile.Text = "Close Speed_Profile"
        Else
            SpeedProfile02b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If
    End Sub

    Private Sub Set_FA_Speed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_FA_Speed.TextChanged

        ' The rest of the handler runs only while DefInstance.IsInitializing is True; at any other
        ' time a text change returns here and nothing is stored or sent.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any run-time error below, such as from CDbl or the card call, jumps to L0, shows a
        ' message and leaves the handler.
        On Error GoTo L0

        ' Non-numeric text is replaced with the stored value. Setting Text raises TextChanged
        ' again, so the handler re-enters with numeric text. For example, "abc" with 2000 stored
        ' becomes "2000", the nested call stores 2000 and sends it, then this call also sends
        ' 2000.
        If IsNumeric(Set_FA_Speed.Text) Then
            FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)
        Else
            Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))
        End If
        ' The value for the selected axis is sent in both branches, whether it was newly parsed or
        ' restored.
        Call B_8102_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))
        Exit Sub

L0:
        ' Reached only through the error jump.
        MsgBox("Float Number required ")

    End Sub

End Class
