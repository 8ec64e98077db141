Option Strict Off
Option Explicit On

Partial Friend Class Operate74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text5_3, Text5_2 and Text5_1 are declared WithEvents so that the Handles clauses below can
    ''' bind their MouseDown events. In this file they appear only in the right-click help handlers.
    ''' </summary>
    Public WithEvents Text5_3 As System.Windows.Forms.TextBox
    Public WithEvents Text5_2 As System.Windows.Forms.TextBox
    Public WithEvents Text5_1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Command_Position is declared as a TextBox. The only handler in this file that uses it opens
    ''' help when it is right-clicked.
    ''' </summary>
    Public WithEvents Command_Position As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two servo-on radio buttons work as a pair. DisplayData checks _1 when SVON_logic for the
    ''' chosen axis is nonzero and _0 otherwise. Checking either button sends its value to the card
    ''' through B_8174_set_servo.
    ''' </summary>
    Public WithEvents grp_SVON_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' DBoolean3 is an ActiveX wrapper. Its mouse event arrives as MouseDownEvent, with its own
    ''' argument type instead of WinForms MouseEventArgs, so its help handler tests the button
    ''' differently from the others.
    ''' </summary>
    Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
    ''' <summary>
    ''' Check1 has only a help handler in this file. Right-clicking it shows help without toggling
    ''' it, because ButtonBase changes a check state only on the left button.
    ''' </summary>
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Distance, Position1 and Position2 show Single_axis_move_position_rel, _abs1 and _abs2 for
    ''' the chosen axis. Their TextChanged handlers copy numeric text back into those arrays at
    ''' index intChoiceAxisNo.
    ''' </summary>
    Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Position1 As System.Windows.Forms.TextBox
    Public WithEvents Position2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The profile pair mirrors Single_axis_move_profile for the chosen axis. It also decides
    ''' whether S_Acceleration and S_Deceleration accept input, both when it is clicked and when
    ''' DisplayData redraws the axis.
    ''' </summary>
    Public WithEvents grp_Single_axis_move_profile_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_profile_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The repeat-mode pair mirrors Single_axis_move_repeat_mode. Its value is only kept in the
    ''' array and is written to 8174MC.ini by Save_Config74; no card call uses it in this file.
    ''' </summary>
    Public WithEvents grp_Single_axis_move_repeat_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_repeat_mode_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These labels do nothing in this file except show right-click help, each keyed by its own
    ''' name.
    ''' </summary>
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label

    '-------------------for change para and axis status--------------------

    ''' <summary>
    ''' Moves text from Move_Delay into the per-axis delay array and puts the stored value back when
    ''' the text is not a number.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        ' Every handler in this file opens with this test. None of them stores a value, changes a
        ' control, calls the card or shows help unless DefInstance.IsInitializing is True.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' The trap is set before the para_flag test and stays active for the rest of the handler,
        ' including the write back to Move_Delay.Text in the revert branch.
        On Error GoTo changeERR

        ' While para_flag is 1, edits to Move_Delay are not stored, so text set from code leaves
        ' the per-axis delay as it is.
        If para_flag = 1 Then
            Exit Sub
        Else
            ' IsNumeric is checked before CDbl, so most bad text takes the revert branch instead
            ' of the error message. The message is left for failures that this test does not
            ' catch.
            If IsNumeric(Move_Delay.Text) Then
                ' The stored delay is the typed number times 1000, so "0.5" is kept as 500 and "2"
                ' as 2000.
                Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000
            Else
                ' Non-numeric text, including an empty box, is replaced by the stored value
                ' divided by 1000, so a stored 500 shows as "0.5". Writing the text raises
                ' TextChanged again, but the restored text is numeric, so that second pass stores
                ' a value and ends.
                Move_Delay.Text = CStr(Single_axis_move_delay(intChoiceAxisNo) / 1000)
            End If
            ' Without this Exit Sub, a successful store or revert would fall through into
            ' changeERR and show the error message every time.
            Exit Sub
        End If

' Any runtime error in this handler lands here, not only a bad number. An intChoiceAxisNo outside
' the array bounds shows the same message.
changeERR:
        ' After the message the array keeps whatever it held before the failing line. The box is
        ' not reset here, so the text that failed stays visible.
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' When DisplayData checks this button while showing an axis, this handler runs as well. It
    ''' writes back the value DisplayData just read, so the array for that axis ends up the same.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' The sender is late-bound under Option Strict Off, so Checked is looked up at run time.
        If eventSender.Checked Then
            ' Repeat mode is only stored per axis here; nothing is sent to the card.
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
        End If
    End Sub


    ''' <summary>
    ''' This handler runs only when the button becomes checked. If DisplayData moves the check here
    ''' for an axis whose stored repeat mode is a nonzero value other than 1, that value is replaced
    ''' by 1. The value stays in memory until Save_Config74 writes it.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' Stores repeat mode 1 for the selected axis only; the other axes keep their values.
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
        End If
    End Sub


    ''' <summary>
    ''' Profile 0 stores the value and disables the S_Acceleration and S_Deceleration boxes for the
    ''' selected axis.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ' acc profile
            Single_axis_move_profile(intChoiceAxisNo) = 0
            ' The profile was set to 0 on the line above, so the S_Acceleration and S_Deceleration
            ' boxes are always disabled here. Their stored values and text are not cleared.
            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If

        End If
    End Sub


    ''' <summary>
    ''' Profile 1 stores the value and enables the S_Acceleration and S_Deceleration boxes.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
        ' DisplayData applies the same zero-or-nonzero rule to Enabled. The S boxes therefore end
        ' up in the same state whether the profile comes from a click here or from redisplaying
        ' the axis.
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo) = 1
            ' The profile was just set to 1, so the S_Acceleration and S_Deceleration boxes are
            ' always enabled here.
            If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Logic 0 stores the value and sends it to the card for the selected axis.
    ''' </summary>
    Private Sub grp_SVON_logic_0_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles grp_SVON_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CheckedChanged fires on the button being cleared as well as the one being set. Only the
        ' newly checked button writes, so a switch stores and sends once.
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo) = 0
            ' Servo-on logic goes to the card as soon as the button is checked, with no Apply
            ' step. The array is written first, so the stored value and the value sent are the
            ' same.
            PCI_8174.B_8174_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If

    End Sub


    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a click does. When DisplayData moves
    ''' the check to this button for an axis with nonzero logic, this handler stores 1 and sends it
    ''' to the card. Any other nonzero value is replaced by 1.
    ''' </summary>
    Private Sub grp_SVON_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            SVON_logic(intChoiceAxisNo) = 1
            ' Same as the logic 0 handler, sending 1 for the selected axis. This call runs on
            ' every check, even if the axis already had logic 1.
            PCI_8174.B_8174_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Only the right button opens help. WinForms MouseEventArgs cannot cancel the press, so the
    ''' text box still handles the click in its usual way.
    ''' </summary>
    Private Sub Command_Position_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' The button is compared for equality with MouseButtons.Right. Left and middle presses do
        ' nothing in this handler.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The string passed to frmhelp_txt is the control's name and serves as its help key.
            ' If the control is renamed, this string still holds the old name unless it is changed
            ' too.
            Call frmhelp_txt("Command_Position")
        End If
    End Sub

    Private Sub Text5_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Each help key is a literal equal to the control's name. So Text5_1, Text5_2 and
            ' Text5_3 pass keys that differ only in their last digit.
            Call frmhelp_txt("Text5_1")
        End If
    End Sub

    Private Sub Text5_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text5_2")
        End If
    End Sub

    Private Sub Text5_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text5_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text5_3")
        End If
    End Sub

    ''' <summary>
    ''' Text6, Set_Position_Bn and Text7 are not among the fields declared at the top of this file.
    ''' Their Handles clauses still require each of them to be a WithEvents member of Operate74.
    ''' </summary>
    Private Sub Text6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text6")
        End If
    End Sub

    Private Sub Set_Position_Bn_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_Position_Bn.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Set_Position_Bn")
        End If
    End Sub

    Private Sub Text7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text7.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text7")
        End If
    End Sub

    Private Sub Text3_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text3_2")
        End If
    End Sub

    Private Sub Text3_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text3_1")
        End If
    End Sub

    Private Sub Text3_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text3_0")
        End If
    End Sub

    Private Sub CMDClearINT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("CMDClearINT")
        End If
    End Sub

    ''' <summary>
    ''' Show_Vel and CMD_Show_Vel appear in this file only through these help handlers. A
    ''' right-click on either one shows help and does nothing else.
    ''' </summary>
    Private Sub Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel")
        End If
    End Sub

    Private Sub CMD_Show_Vel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("CMD_Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking a radio button does not check it, because ButtonBase reacts only to the left
    ''' button. This shows help without changing SVON_logic or calling B_8174_set_servo.
    ''' </summary>
    Private Sub grp_SVON_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_0")
        End If
    End Sub

    Private Sub grp_SVON_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_SVON_logic_1")
        End If
    End Sub

    Private Sub CMD_P_change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("CMD_P_change")
        End If
    End Sub

    Private Sub CMD_V_Change_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("CMD_V_Change")
        End If
    End Sub

    ''' <summary>
    ''' The wrapper exposes the pressed button through a lowercase button member as a plain number,
    ''' instead of a MouseButtons value.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub

        ' This ActiveX event gives the button as a plain number, where 2 is the right
        ' button.
        If eventArgs.button = 2 Then
            Call frmhelp_txt("DBoolean3")
        End If
    End Sub

    Private Sub Label15_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Label15")
        End If
    End Sub

    Private Sub Label16_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Label16")
        End If
    End Sub

    Private Sub Label20_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Label20")
        End If
    End Sub

    Private Sub Label21_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Label21")
        End If
    End Sub

    ''' <summary>
    ''' The leading underscore is part of the control's name, and the help key passed below includes
    ''' it.
    ''' </summary>
    Private Sub _Label2_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _Label2_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("_Label2_0")
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking Position1 opens help and leaves its text as it is. Position1_TextChanged
    ''' therefore does not run, and Single_axis_move_position_abs1 keeps its value.
    ''' </summary>
    Private Sub Position1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1")
        End If
    End Sub

    Private Sub Position2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2")
        End If
    End Sub

    Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance")
        End If
    End Sub

    ''' <summary>
    ''' As with the servo-on pair, a right-click here shows help without checking the button, so
    ''' Single_axis_move_repeat_mode is not rewritten.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Single_axis_move_repeat_mode_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Single_axis_move_repeat_mode_1")
        End If
    End Sub

    Private Sub Check1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Check1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Check1")
        End If
    End Sub

    ''' <summary>
    ''' A right-click on a profile button leaves the profile, and the Enabled state of
    ''' S_Acceleration and S_Deceleration, unchanged.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Single_axis_move_profile_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Single_axis_move_profile_1")
        End If
    End Sub

    ''' <summary>
    ''' The velocity and acceleration boxes get help only here. Their edits are stored by the
    ''' TextChanged handlers in the same class, which this right-click does not trigger.
    ''' </summary>
    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity")
        End If
    End Sub

    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity")
        End If
    End Sub

    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration")
        End If
    End Sub

    ''' <summary>
    ''' When the profile is 0 this box is disabled, and a disabled WinForms control raises no mouse
    ''' events. Its help can therefore be opened by right-click only while Single_axis_move_profile
    ''' for the chosen axis is nonzero.
    ''' </summary>
    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration")
        End If
    End Sub

    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration")
        End If
    End Sub

    ''' <summary>
    ''' The same rule applies to S_Deceleration: while profile 0 keeps it disabled, this handler
    ''' cannot run.
    ''' </summary>
    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration")
        End If
    End Sub

    ''' <summary>
    ''' Move_Delay has both this help handler and Move_Delay_TextChanged. A right-click reaches only
    ''' this one, so the stored delay and its scaling by 1000 are not touched.
    ''' </summary>
    Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay")
        End If
    End Sub

    Private Sub grp_Fix_speed_flag_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Fix_speed_flag_1")
        End If
    End Sub

    Private Sub Text4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Text4")
        End If
    End Sub

    Private Sub grp_Fix_speed_flag_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Fix_speed_flag_0")
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking Next_Card only shows help. This handler does not change intChoiceCardNo or
    ''' intChoiceAxisNo.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card")
        End If
    End Sub

    ''' <summary>
    ''' Likewise, a right-click on Next_Axis shows help and leaves the chosen axis, and therefore
    ''' the index every handler above uses, unchanged.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis")
        End If
    End Sub

End Class
