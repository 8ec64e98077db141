Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADLIB117PUSBNS
Imports ADLINK

Partial Friend Class Operate02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class attach to these controls.
    ''' Assigning a different control to one of these fields moves its handlers to the new control
    ''' and detaches them from the old one. A field left as Nothing raises no events.
    ''' </summary>
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The help handler for this label passes "_Label2_0" with the leading underscore, so a rename
    ''' must change the field and that string together.
    ''' </summary>
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' T_Acceleration, T_Deceleration and Maximum_Velocity each have a right-click help handler
    ''' further down, keyed by these same names.
    ''' </summary>
    Public WithEvents T_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The handlers in this class hook only the right-button press on Position1 and Position2.
    ''' Nothing here reads or checks the text they hold.
    ''' </summary>
    Public WithEvents Position1 As System.Windows.Forms.TextBox
    Public WithEvents Position2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The two repeat-mode buttons share a group. One click raises CheckedChanged on the button
    ''' losing the check and again on the one gaining it.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
        ' Every handler in this form acts only while DefInstance.IsInitializing is True, and
        ' returns at once otherwise.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' eventSender is late bound under Option Strict Off, so it must be a control with a
        ' Checked property. Only the newly checked button passes this test, so each switch writes
        ' the array once.
        If eventSender.Checked Then
            ' Only the entry for intChoiceAxisNo is written. With intChoiceAxisNo = 2, entry 2
            ' becomes 0 and every other axis keeps its value, so the intended axis must already be
            ' chosen when the button is clicked.
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as the mode-0 handler, but stores 1 for the current axis.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
        ' Same gate as the mode-0 handler. While IsInitializing is False the button still shows
        ' the new check, but no entry is stored.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' Traced for axis 1: the mode-0 button loses its check and its handler skips, then
            ' this line sets entry 1 to 1. The order of the two events does not matter, because
            ' only one of them writes.
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
        End If
    End Sub

    ''' <summary>
    ''' Stores profile 0 for the current axis and sets the S-curve fields to match it.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
        ' While the gate is closed, neither the profile entry nor the S-curve fields change, so
        ' S_Acceleration and S_Deceleration keep whatever Enabled state they had.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Same filter as the repeat-mode handlers: only the button gaining the check writes.
        If eventSender.Checked Then
            ' The Enabled state set below is derived from this array entry, not from the button,
            ' so both follow the value stored for the current axis.
            Single_axis_move_profile(intChoiceAxisNo) = 0
            ' Profile 0 disables both S-curve fields, and any other value enables them. With 0
            ' just stored, the first branch runs.
            If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
                ' Disabling stops the user from editing these boxes but keeps the text already in
                ' them, so an earlier S-curve value stays in each control's Text.
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores profile 1 for the current axis and sets the S-curve fields to match it.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
        ' With the gate closed, choosing profile 1 leaves the S-curve fields as they were, even if
        ' profile 0 had disabled them earlier.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' For axis 3, entry 3 becomes 1 and the Else branch below enables both S-curve fields.
            ' The profile entries of other axes are not touched.
            Single_axis_move_profile(intChoiceAxisNo) = 1
            ' With 1 just stored, the Else branch runs and enables both S-curve fields.
            If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                ' There is only one pair of S-curve fields for all axes, so their Enabled state
                ' reflects the profile of the axis that is current at the moment of the click.
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Choosing a servo-on logic stores it for the current axis and sends it to the card within the
    ''' same event.
    ''' </summary>
    Private Sub grp_SVON_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_0.CheckedChanged
        ' Unlike the repeat-mode and profile handlers, the two servo-on logic handlers also call
        ' the card. With the gate open, a click therefore reaches the card during the event, and
        ' does not only store a setting.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the newly checked button gets past this test, so one switch between logic 0 and
        ' logic 1 makes exactly one card call.
        If eventSender.Checked Then
            ' This is written before the card call, so the array holds the new value whatever the
            ' call does.
            SVON_logic(intChoiceAxisNo) = 0
            ' Both arguments are narrowed to Short. An axis number outside -32768 to 32767 raises
            ' OverflowException before the card is reached. The logic values 0 and 1 always fit.
            HSL_Motion.B_8102_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Same as the logic-0 handler, but stores and sends 1.
    ''' </summary>
    Private Sub grp_SVON_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_1.CheckedChanged
        ' Same gate: with IsInitializing False, neither SVON_logic nor the card is touched.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' Traced for axis 0: entry 0 becomes 1, then the call below receives axis 0 and the
            ' value 1 read back from that entry.
            SVON_logic(intChoiceAxisNo) = 1
            ' The call is made as a statement, so this handler discards any value it returns.
            HSL_Motion.B_8102_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Right-click help. Each of these handlers passes its own control's name to frmhelp_txt as the
    ''' lookup key. Nothing ties the string to the control, so keep the two equal when renaming.
    ''' </summary>
    Private Sub Command_Position_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
        ' The help handlers share the IsInitializing gate with the option handlers above, so both
        ' kinds are active at the same times.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the right button opens help. Other buttons leave the control's normal click
        ' behaviour untouched.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The key is a literal and not eventSender's Name, so a handler copied for a new
            ' control needs its literal changed as well.
            frmhelp_txt("Command_Position")
        End If
    End Sub

    ''' <summary>
    ''' Text5_1, Text5_2 and Text5_3 each pass a different key string, one per box, following the
    ''' same pattern.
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

    ''' <summary>
    ''' Button reports the button pressed for this MouseDown, so a right press still matches while
    ''' the left button is held down.
    ''' </summary>
    Private Sub Text6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text6")
        End If
    End Sub

    ''' <summary>
    ''' Any press other than the right button returns without a call, so this handler adds nothing
    ''' to a normal left click.
    ''' </summary>
    Private Sub Set_Position_Bn_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_Position_Bn.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_Position_Bn")
        End If
    End Sub

    ''' <summary>
    ''' Same help pattern. The key is the control's name "Text7".
    ''' </summary>
    Private Sub Text7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text7.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text7")
        End If
    End Sub

    ''' <summary>
    ''' Text3_0 to Text3_2 follow the same pattern, each passing its own name as the key.
    ''' </summary>
    Private Sub Text3_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_2")
        End If
    End Sub

    Private Sub Text3_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_1")
        End If
    End Sub

    Private Sub Text3_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text3_0")
        End If
    End Sub

    ''' <summary>
    ''' This handler only opens help and changes no state of the form or the card.
    ''' </summary>
    Private Sub CMDClearINT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMDClearINT")
        End If
    End Sub

    ''' <summary>
    ''' Show_Vel and CMD_Show_Vel use separate keys that differ only by the CMD_ prefix, so each
    ''' keeps its own entry.
    ''' </summary>
    Private Sub Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Show_Vel")
        End If
    End Sub

    Private Sub CMD_Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' The servo-on buttons have both a CheckedChanged and a MouseDown handler. This one only
    ''' passes a help key and makes no card call, since the card is set only from CheckedChanged.
    ''' </summary>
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

    Private Sub CMD_P_change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_P_change")
        End If
    End Sub

    Private Sub CMD_V_Change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("CMD_V_Change")
        End If
    End Sub

    ''' <summary>
    ''' The ActiveX control raises its own event type. Its lowercase button field holds the
    ''' ActiveX button code, where 2 is the right button.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        ' The comparison must use the number 2 and not MouseButtons.Right, because
        ' MouseButtons.Right has a different numeric value and would never equal this ActiveX
        ' code.
        If eventArgs.button = 2 Then
            frmhelp_txt("DBoolean3")
        End If
    End Sub

    ''' <summary>
    ''' A Label cannot take focus but still raises MouseDown, so right-clicking this caption opens
    ''' help.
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

    ''' <summary>
    ''' Same pattern for Label20 and Label21, each keyed by its own name.
    ''' </summary>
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

    Private Sub _Label2_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _Label2_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("_Label2_0")
        End If
    End Sub

    ''' <summary>
    ''' Position1 and Position2 share no code: each handler passes its own name, so both keys must
    ''' be kept in step with their fields.
    ''' </summary>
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

    ''' <summary>
    ''' Same help pattern. The key is "Distance".
    ''' </summary>
    Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance")
        End If
    End Sub

    ''' <summary>
    ''' The repeat-mode buttons have a MouseDown handler for help next to their CheckedChanged
    ''' handlers. The two are independent, and this one stores no mode.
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

    ''' <summary>
    ''' Check1 is a CheckBox, and a right press does not toggle a CheckBox, so help opens without
    ''' changing its Checked state.
    ''' </summary>
    Private Sub Check1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Check1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Check1")
        End If
    End Sub

    ''' <summary>
    ''' Help only. The profile entry and the S-curve fields are changed only by the profile
    ''' CheckedChanged handlers.
    ''' </summary>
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

    ''' <summary>
    ''' Same help pattern. The key is "Start_Velocity".
    ''' </summary>
    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity")
        End If
    End Sub

    ''' <summary>
    ''' Maximum_Velocity is a TextBox field of this class, and its key matches the field name
    ''' exactly.
    ''' </summary>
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

    ''' <summary>
    ''' A disabled control raises no mouse events. While profile 0 has disabled S_Acceleration, a
    ''' right-click on it opens no help.
    ''' </summary>
    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration")
        End If
    End Sub

    ''' <summary>
    ''' Same help pattern for T_Deceleration. It is never disabled by the profile handlers, so its
    ''' help is always reachable while the gate is open.
    ''' </summary>
    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration")
        End If
    End Sub

    ''' <summary>
    ''' As with S_Acceleration, this help is unreachable while profile 0 keeps the field disabled.
    ''' </summary>
    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration")
        End If
    End Sub

    ''' <summary>
    ''' Same help pattern. The key is "Move_Delay".
    ''' </summary>
    Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay")
        End If
    End Sub

    ''' <summary>
    ''' The two fix-speed-flag handlers pass keys that differ only in the final digit, one per
    ''' option.
    ''' </summary>
    Private Sub grp_Fix_speed_flag_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_1")
        End If
    End Sub

    ''' <summary>
    ''' Same help pattern. The key is "Text4".
    ''' </summary>
    Private Sub Text4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Text4")
        End If
    End Sub

    Private Sub grp_Fix_speed_flag_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Fix_speed_flag_0")
        End If
    End Sub

    ''' <summary>
    ''' Help only. This handler changes no card or axis selection.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub

    ''' <summary>
    ''' This handler does not change intChoiceAxisNo, so the axis that the option handlers above
    ''' write to stays the same after a right press here.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub

End Class
