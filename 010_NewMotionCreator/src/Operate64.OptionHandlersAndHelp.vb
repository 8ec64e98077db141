' Handles the per-axis option radio buttons and the right-click help for the controls on this
' motion form. The fixed-speed and servo-on-logic handlers write the chosen value into per-axis
' arrays at index intChoiceAxisNo and pass it straight to the PCI_8164 library, so the axis
' currently selected is the only one changed. Every mouse-down handler reacts only to the right
' button and hands the control's name to frmhelp_txt. frmhelp_txt builds a short code snippet into
' the shared txtfrmhelp string and copies it into frmhelpa's text box. All handlers first check
' DefInstance.IsInitializing and return at once when it is False, so none of them acts unless that
' flag is set.
Option Strict Off
Option Explicit On
Partial Friend Class Operate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selecting the fixed-speed option records 1 for the current axis, enables the Text4 entry and
    ''' feeds its present text through Text4_TextChanged. CheckedChanged also fires on the button
    ''' being cleared, so the Checked test below keeps that button from acting.
    ''' </summary>
    Private Sub grp_Fix_speed_flag_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Fix_speed_flag_1.CheckedChanged
        ' Returns at once unless DefInstance.IsInitializing is True; the same test opens every
        ' handler in this file.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' The flag is kept per axis: with intChoiceAxisNo = 2 only Fix_speed_flag(2) changes,
            ' and the other axes keep their settings.
            Fix_speed_flag(intChoiceAxisNo) = 1
            ' The flag was just set to 1, so this test is false and the Else branch runs. The
            ' mirror handler below sets 0 and takes the first branch.
            If Fix_speed_flag(intChoiceAxisNo) = 0 Then
                Text4.Enabled = False
                PCI_8164.B_8164_unfix_speed_range(intChoiceAxisNo)
            Else
                Text4.Enabled = True
                ' Calling the TextChanged handler directly applies whatever is already in Text4
                ' now, without waiting for the user to edit the box.
                Text4_TextChanged(Text4, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unfixed option: stores 0 for the current axis, disables Text4 so no range can be typed, and
    ''' calls the library to drop the fixed speed range on that axis.
    ''' </summary>
    Private Sub grp_Fix_speed_flag_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Fix_speed_flag_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Fix_speed_flag(intChoiceAxisNo) = 0
            If Fix_speed_flag(intChoiceAxisNo) = 0 Then
                Text4.Enabled = False
                ' Only the axis number is passed, and the return value of B_8164_unfix_speed_range
                ' is not checked here.
                PCI_8164.B_8164_unfix_speed_range(intChoiceAxisNo)
            Else
                Text4.Enabled = True
                Text4_TextChanged(Text4, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Servo-on logic 0 for the selected axis. The value is stored in SVON_logic first and then
    ''' read back from that array for B_8164_set_servo, so the array holds the same value that was
    ''' sent to the card.
    ''' </summary>
    Private Sub grp_SVON_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo) = 0
            PCI_8164.B_8164_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Same as the logic-0 handler, but with value 1. Only the newly checked button acts, since
    ''' clearing the other button of the pair also fires CheckedChanged.
    ''' </summary>
    Private Sub grp_SVON_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo) = 1
            PCI_8164.B_8164_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the command-position display; left and middle clicks do nothing. The
    ''' string passed must match a Case label in frmhelp_txt exactly, so renaming a control also
    ''' means renaming its key.
    ''' </summary>
    Private Sub Command_Position_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Command_Position")
        End If
    End Sub

    ''' <summary>
    ''' The handlers from here on follow one pattern: guard on IsInitializing, test for the right
    ''' button, then pass the control's own name as the help key.
    ''' </summary>
    Private Sub Text5_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text5_1")
        End If
    End Sub

    Private Sub Text5_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text5_2")
        End If
    End Sub

    Private Sub Text5_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text5_3")
        End If
    End Sub

    Private Sub Text6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text6")
        End If
    End Sub

    Private Sub Set_Position_Bn_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_Position_Bn.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_Position_Bn")
        End If
    End Sub

    Private Sub Text7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text7.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text7")
        End If
    End Sub

    Private Sub Text3_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text3_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_2")
        End If
    End Sub

    Private Sub Text3_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text3_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_1")
        End If
    End Sub

    Private Sub Text3_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text3_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_0")
        End If
    End Sub

    ''' <summary>
    ''' The help for the interrupt-clear button lists three per-axis counters reset to zero.
    ''' </summary>
    Private Sub CMDClearINT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDClearINT.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMDClearINT")
        End If
    End Sub

    ''' <summary>
    ''' Right-click on the live-speed box shows a snippet with an If block, built over several lines
    ''' in frmhelp_txt.
    ''' </summary>
    Private Sub Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' This key maps to an empty string, so right-clicking here blanks the help box.
    ''' </summary>
    Private Sub CMD_Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_Show_Vel")
        End If
    End Sub

    Private Sub grp_SVON_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_0")
        End If
    End Sub

    Private Sub grp_SVON_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_SVON_logic_1")
        End If
    End Sub

    Private Sub CMD_P_change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_P_change.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_P_change")
        End If
    End Sub

    Private Sub CMD_V_Change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_V_Change.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_V_Change")
        End If
    End Sub

    ''' <summary>
    ''' This ActiveX control's event reports the button as a number rather than a MouseButtons
    ''' value, so 2, the right button, is tested in place of MouseButtons.Right.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.button = 2 Then
            frmhelp_txt("DBoolean3")
        End If
    End Sub

    ''' <summary>
    ''' The label keys Label15, Label16, Label20, Label21 and _Label2_0 all map to empty help text.
    ''' </summary>
    Private Sub Label15_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label15")
        End If
    End Sub

    Private Sub Label16_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label16")
        End If
    End Sub

    Private Sub Label20_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label20")
        End If
    End Sub

    Private Sub Label21_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label21")
        End If
    End Sub

    ''' <summary>
    ''' The key keeps the leading underscore so that it matches this control's name as it stands.
    ''' </summary>
    Private Sub _Label2_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _Label2_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("_Label2_0")
        End If
    End Sub

    Private Sub Position1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1")
        End If
    End Sub

    Private Sub Position2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2")
        End If
    End Sub

    Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance")
        End If
    End Sub

    ''' <summary>
    ''' The repeat-mode and profile radio buttons show one-line help that assigns 0 or 1 to the
    ''' matching per-axis array.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_1")
        End If
    End Sub

    Private Sub Check1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Check1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Check1")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_1")
        End If
    End Sub

    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity")
        End If
    End Sub

    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity")
        End If
    End Sub

    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration")
        End If
    End Sub

    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration")
        End If
    End Sub

    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration")
        End If
    End Sub

    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration")
        End If
    End Sub

    ''' <summary>
    ''' The help for the delay box shows the entry scaled by 1000 on its way into the per-axis delay
    ''' array.
    ''' </summary>
    Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay")
        End If
    End Sub

    ''' <summary>
    ''' Right-click help only; the fixed-speed state itself is changed by the CheckedChanged
    ''' handlers at the top of the file.
    ''' </summary>
    Private Sub grp_Fix_speed_flag_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Fix_speed_flag_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_1")
        End If
    End Sub

    Private Sub Text4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text4")
        End If
    End Sub

    Private Sub grp_Fix_speed_flag_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Fix_speed_flag_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_0")
        End If
    End Sub

    ''' <summary>
    ''' Card and axis stepping buttons show a one-line increment of the selected index as their
    ''' help.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub

    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub


    ''' <summary>
    ''' Maps a control name to a snippet of code text describing that control, stores it in the
    ''' form-level txtfrmhelp, then shows it in frmhelpa.TextBox1. A name with no matching Case
    ''' leaves txtfrmhelp as it was, so the previous help text is shown again; a Case that sets an
    ''' empty string clears the box instead. The snippets are display text only and are never run.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            Case "Command_Position"
                ' Multi-line entries start from an empty string so earlier help does not carry
                ' over. Each statement is then appended as one line ended with vbCrLf.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_get_command(intChoiceAxisNo, CMD)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)" & vbCrLf

            Case "Text5_1"  '現在位置
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_get_position(intChoiceAxisNo, Pos)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text5_1.Text = Str(Pos)" & vbCrLf

            Case "Text5_2"  '誤差量
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_get_error_counter(intChoiceAxisNo, pos1)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text5_2.Text = Str(pos1)" & vbCrLf

            Case "Text5_3"  '目標位置
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8164_get_target_pos(intChoiceAxisNo, Pos)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text5_3.Text = Str(Pos)" & vbCrLf

            Case "Text6"    '置入座標
                ' Single-line entries assign the whole string in one step, which also replaces any
                ' earlier text.
                txtfrmhelp = "Pos = CDbl(Text6.Text)"

            Case "Set_Position_Bn"  '座標設定
                txtfrmhelp = ""
                ' The set-position snippet lists four calls in order, all taking the value typed
                ' in Text6 except the error-counter reset, which takes only the axis.
                txtfrmhelp = txtfrmhelp & "B_8164_set_position(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_command(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_reset_error_counter(intChoiceAxisNo)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf

            Case "Text7"    '運動狀態
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "io_sts = B_8164_motion_done(intChoiceAxisNo)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text7.Text = Str(io_sts)" & vbCrLf

            Case "Text3_2"  'LIMIT原因
                ' The snippet renders the factor with Hex, so 255 would appear as FF, while the
                ' Text3_0 entry uses CStr to give a decimal count.
                txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
            Case "Text3_1"  'SD原因
                txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
            Case "Text3_0"  '硬體中斷
                txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"

            Case "CMDClearINT"  '清除中斷
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbCrLf

            Case "Show_Vel" '即時速度
                txtfrmhelp = ""
                ' The speed snippet is a complete If block; the extra bare vbCrLf adds a blank
                ' line before the final assignment.
                txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8164_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "    Speed = 0.0#" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
                txtfrmhelp = txtfrmhelp & vbCrLf
                txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)" & vbCrLf

            ' Keys set to an empty string still overwrite txtfrmhelp, so right-clicking these
            ' controls blanks the help box rather than leaving older text.
            Case "CMD_Show_Vel"
                txtfrmhelp = ""

            Case "grp_SVON_logic_0" 'logic0
                txtfrmhelp = ""
                ' The servo-logic snippets show the same two steps as the CheckedChanged handlers
                ' above, with a blank line between the assignment and the library call.
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf

            Case "grp_SVON_logic_1"  'logic1
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf

            Case "CMD_P_change" '馬上定位
                ' Position and speed change entries each name one library call fed from the
                ' per-axis target position, maximum speed and acceleration time arrays.
                txtfrmhelp = "B_8164_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
            Case "CMD_V_Change" '馬上變速
                txtfrmhelp = "B_8164_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"

            Case "DBoolean3"
                txtfrmhelp = ""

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
                ' Position and distance entries show the text box parsed with CDbl into the
                ' per-axis array at intChoiceAxisNo.
                txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
            Case "Position2"
                txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
            Case "Distance"
                txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"

            Case "grp_Single_axis_move_repeat_mode_0"   '重複
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_repeat_mode_1"  '設定圈數
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
            Case "Check1"   '歸原點方向
                txtfrmhelp = ""
                ' The Check1 snippet picks between two home calls by CheckState. The second call
                ' takes Abs of the maximum speed and reads Text3 of HomeMove64's default instance.
                txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then" & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8164_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8164_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove64.DefInstance.Text3.Text))" & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If" & vbCrLf

            Case "grp_Single_axis_move_profile_0"   '梯行
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_profile_1"   'S行
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"

            Case "Start_Velocity"   '初速
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
            Case "Maximum_Velocity" '運轉速度
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
            Case "T_Acceleration"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
            Case "S_Acceleration"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
            Case "T_Deceleration"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
            Case "S_Deceleration"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
            Case "Move_Delay"   '延遲
                ' The snippet multiplies the delay entry by 1000.0, so an entry of 0.5 would be
                ' stored as 500.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"

            Case "grp_Fix_speed_flag_1" 'fix
                txtfrmhelp = ""
                ' The fixed-speed snippets show only the branch each handler above takes after
                ' setting its flag, not the If test around it.
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1" & vbCrLf
                txtfrmhelp = txtfrmhelp & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = True" & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & vbCrLf

            Case "Text4"
                txtfrmhelp = ""
                ' The Text4 help describes storing the typed value in Speed_range for the axis and
                ' passing it to B_8164_fix_speed_range.
                txtfrmhelp = txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & vbCrLf

            Case "grp_Fix_speed_flag_0"    'unfix
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & vbCrLf
                txtfrmhelp = txtfrmhelp & "Text4.Enabled = False" & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8164_unfix_speed_range(intChoiceAxisNo)" & vbCrLf

            Case "Next_Card"
                ' Card and axis snippets show a plain increment by one, with no bound check in the
                ' text.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
            Case "ErrorDetectSet"
                ' The two error-detect entries differ only in their last argument: 1 for set and 0
                ' for off.
                txtfrmhelp = "B_8164_set_error_counter_check(intChoiceAxisNo, CInt(ErrorDetect.Text), 1)"
            Case "ErrorDetectOff"
                txtfrmhelp = "B_8164_set_error_counter_check(intChoiceAxisNo, CInt(ErrorDetect.Text), 0)"

        End Select
        ' Runs after every Case, and also when no Case matched, so frmhelpa always receives the
        ' current value of txtfrmhelp.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub
End Class
