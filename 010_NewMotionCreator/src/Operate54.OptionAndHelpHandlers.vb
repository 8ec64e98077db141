' Keeps per-axis option choices for the Operate54 form and gives its controls right-click help.
' The radio-button handlers write 0 or 1 into one of three arrays at the slot given by
' intChoiceAxisNo, so one set of buttons edits whichever axis is chosen at that moment. The servo
' pair also passes its value straight to PCI_8154.B_8154_set_servo, and the profile pair enables
' or disables the two S_ text boxes. Each MouseDown handler acts only on the right button and
' passes the control's own name to frmhelp_txt as a key. Every handler first checks
' DefInstance.IsInitializing and does nothing unless it is True.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate54
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below bind to these controls, so removing it
    ''' from any of these fields breaks compilation of its handlers.
    ''' </summary>
    Public WithEvents Move_Delay As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Text5_3 As System.Windows.Forms.TextBox
    Public WithEvents Text5_2 As System.Windows.Forms.TextBox
    Public WithEvents Text5_1 As System.Windows.Forms.TextBox
    Public WithEvents Command_Position As System.Windows.Forms.TextBox
    Public WithEvents grp_SVON_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Position1 As System.Windows.Forms.TextBox
    Public WithEvents Position2 As System.Windows.Forms.TextBox
    Public WithEvents grp_Single_axis_move_profile_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_profile_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_repeat_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_repeat_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
	''' <summary>
	''' Per-axis settings, indexed by intChoiceAxisNo, with room for 128 axes.
	''' </summary>
	Dim SVON_logic(128) As Integer
    ''' <summary>
    ''' Public, unlike its two neighbours, so code outside this partial can read the profile choice.
    ''' All three arrays have upper bound 128, giving indices 0 to 128. An intChoiceAxisNo outside
    ''' that range makes any handler that indexes them throw IndexOutOfRangeException.
    ''' </summary>
    Public Single_axis_move_profile(128) As Integer
	''' <summary>
	''' A class-level Dim is Private. In this file it is written only by the repeat-mode radio pair,
	''' and unlike SVON_logic its value is not passed to any card call here.
	''' </summary>
	Dim Single_axis_move_repeat_mode(128) As Integer
	
	''' <summary>
	''' CheckedChanged fires both on the button being checked and on the one being cleared. The
	''' Checked test lets only the newly selected button store its value, here 0, for the current
	''' axis.
	''' </summary>
	Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
		' Returns at once unless DefInstance.IsInitializing is True, so a click made while the
		' flag is False leaves the array unchanged. The same guard opens every handler in this
		' file.
		If Not DefInstance.IsInitializing Then Exit Sub
		' eventSender is typed Object. Reading Checked compiles only because Option Strict is Off
		' and is resolved at run time, so attaching this handler to a control without a Checked
		' property fails only when the event fires.
		If eventSender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
		End If
	End Sub
	''' <summary>
	''' Mirror of the handler above; selecting this button stores 1 for the current axis instead.
	''' </summary>
	Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
		End If
	End Sub
	''' <summary>
	''' Stores profile 0 for the current axis and sets the S_Acceleration and S_Deceleration boxes
	''' to match the stored value.
	''' </summary>
	Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo) = 0
			' The slot was set to 0 one line earlier, so this test always takes the first branch
			' and both S_ boxes are disabled. For example, choosing this button with
			' intChoiceAxisNo = 3 sets Single_axis_move_profile(3) = 0 and greys both boxes.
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
	''' Stores profile 1 for the current axis and brings the two S_ boxes back.
	''' </summary>
	Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo) = 1
			' The slot was just set to 1, so the Else branch always runs and both S_ boxes are
			' enabled again.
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
	''' Besides recording 0 for the current axis, this handler passes the value to
	''' PCI_8154.B_8154_set_servo within the same click instead of holding it for a later step.
	''' </summary>
	Private Sub grp_SVON_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_logic(intChoiceAxisNo) = 0
			' The array is updated before the call, and Call discards any return value. If the
			' card call does not succeed, SVON_logic still holds the new value.
			Call PCI_8154.B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
		End If
	End Sub
	Private Sub grp_SVON_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_logic(intChoiceAxisNo) = 1
			' Both the array slot and the card call use intChoiceAxisNo, so the change applies to
			' the axis that is chosen at the moment of the click.
			Call PCI_8154.B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The help key is a string literal, not the control reference. Renaming the control therefore
	''' does not change the key that frmhelp_txt receives.
	''' </summary>
	Private Sub Command_Position_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		' Left and middle clicks fall through this test and do nothing.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Command_Position")
		End If
	End Sub
	''' <summary>
	''' Text5_1, Text5_2 and Text5_3 each pass a distinct key, so frmhelp_txt can tell the three
	''' boxes apart.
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
	''' The Handles clause binds this handler to Text6's MouseDown without any AddHandler call.
	''' </summary>
	Private Sub Text6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Text6.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Text6")
		End If
	End Sub
	''' <summary>
	''' The key string matches the control name exactly, including case and underscores, as in every
	''' handler here.
	''' </summary>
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
	''' <summary>
	''' No Handles clause, so this handler runs only if it is attached with AddHandler. The same
	''' holds for Text3_1, Text3_0, CMDClearINT, CMD_P_change, CMD_V_Change, Text4 and both
	''' grp_Fix_speed_flag handlers.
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
	Private Sub CMDClearINT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("CMDClearINT")
		End If
	End Sub
	''' <summary>
	''' Show_Vel and CMD_Show_Vel each get their own key even though their names differ only by
	''' prefix.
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
	''' Shows help for the radio button itself; it does not touch SVON_logic, which only the
	''' CheckedChanged handlers write.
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
	''' <summary>
	''' Like Text3_0 above, this has no Handles clause, so right-clicks reach it only through
	''' AddHandler.
	''' </summary>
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
	''' DBoolean3 is an ActiveX control whose event args report the mouse button as an integer in
	''' classic Visual Basic style. In that style 2 is the right button, which matches the
	''' MouseButtons.Right tests in the other handlers.
	''' </summary>
	Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.button = 2 Then
			Call frmhelp_txt("DBoolean3")
		End If
	End Sub
	''' <summary>
	''' Labels take part in help too, so right-clicking a caption shows help just as right-clicking
	''' its field does.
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
	''' The key keeps the leading underscore of _Label2_0 exactly as the control is named.
	''' </summary>
	Private Sub _Label2_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _Label2_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("_Label2_0")
		End If
	End Sub
	''' <summary>
	''' Position1, Position2 and Distance each pass their own name. None of these handlers reads or
	''' writes the box contents.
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
	Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Distance")
		End If
	End Sub
	''' <summary>
	''' Help for the repeat-mode buttons; Single_axis_move_repeat_mode is written only by their
	''' CheckedChanged handlers.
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
	''' Check1 has help here but no CheckedChanged handler in this file, so its state is not stored
	''' in any of the three arrays.
	''' </summary>
	Private Sub Check1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Check1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Check1")
		End If
	End Sub
	''' <summary>
	''' Help for the profile buttons; unlike their CheckedChanged handlers, this does not change
	''' whether the S_ boxes are enabled.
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
	''' Start_Velocity, Maximum_Velocity and the acceleration and deceleration boxes below follow
	''' the same right-click pattern, one key per box.
	''' </summary>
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
	''' <summary>
	''' The profile handlers may disable this box. A disabled Windows Forms control raises no mouse
	''' events, so this help does not open while profile 0 is in force; S_Deceleration behaves the
	''' same way.
	''' </summary>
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
	''' Move_Delay is always enabled by the code here, so its help stays reachable whatever profile
	''' is chosen.
	''' </summary>
	Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Move_Delay")
		End If
	End Sub
	''' <summary>
	''' Attached only through AddHandler, as noted for Text3_2; the _0 and _1 keys for this pair
	''' stay distinct.
	''' </summary>
	Private Sub grp_Fix_speed_flag_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_Fix_speed_flag_1")
		End If
	End Sub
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
	''' Help only. Choosing another card or axis changes intChoiceAxisNo, and with it the slot that
	''' every array handler in this file writes.
	''' </summary>
	Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Card")
		End If
	End Sub
	''' <summary>
	''' Same pattern as Next_Card: the key is the control's own name, passed unchanged to
	''' frmhelp_txt.
	''' </summary>
	Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Axis")
		End If
	End Sub
End Class
