' Reacts to the per-axis option radio buttons and to right mouse presses on the Operate58 form.
' Each of the three radio pairs writes into one of the arrays below, under whatever axis
' intChoiceAxisNo names when the event fires. The servo pair also passes its new value straight to
' PCI_8158.B_8158_set_servo. The profile pair enables or disables S_Acceleration and
' S_Deceleration. The remaining handlers answer a right press by handing the control's own name to
' frmhelp_txt. Option Strict Off is required because the handlers read sender.Checked late-bound
' from a System.Object.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' This form keeps three per-axis settings in arrays indexed by intChoiceAxisNo. Each entry
	''' holds 0 or 1, set by a pair of radio buttons. The arrays have room for 128 axes.
	''' </summary>
	Dim SVON_logic(128) As Integer
	''' <summary>
	''' Unlike the other two arrays, this one is Public, so code outside the form can read or change
	''' an axis's profile choice. With an upper bound of 128, each array has indexes 0 through 128,
	''' and an intChoiceAxisNo outside that range makes the handlers below throw
	''' IndexOutOfRangeException. A new Integer array starts at 0, so an axis that was never touched
	''' reads profile 0, repeat mode 0 and servo value 0.
	''' </summary>
	Public Single_axis_move_profile(128) As Integer
	''' <summary>
	''' Only the repeat-mode radio pair writes here. Choosing option 1 while axis 3 is selected sets
	''' slot 3 to 1 and leaves every other axis as it was. Unlike SVON_logic, no card call follows a
	''' change.
	''' </summary>
	Dim Single_axis_move_repeat_mode(128) As Integer
	''' <summary>
	''' These controls are declared WithEvents so that the Handles clauses further down (Show_Vel,
	''' CMD_Show_Vel, Text6, Text7, Set_Position_Bn) can bind to their MouseDown events. Without
	''' WithEvents those Handles clauses would not compile.
	''' </summary>
	Public WithEvents Show_Vel As System.Windows.Forms.TextBox
	Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents Set_Position_Bn As System.Windows.Forms.Button
	
	''' <summary>
	''' Stores repeat mode 0 for the selected axis and changes nothing else on the form or the card.
	''' </summary>
	Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' A radio pair raises CheckedChanged on both buttons when the choice moves. Picking option
		' 1 fires this handler with Checked False and the option 1 handler with Checked True.
		' Testing Checked lets only the newly selected button write, so the slot is never
		' overwritten with the value being left.
		If sender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
		End If
	End Sub
	
	Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
		End If
	End Sub
	
	''' <summary>
	''' Option 0 stores profile 0 and greys out S_Acceleration and S_Deceleration, while option 1
	''' below stores 1 and turns them back on. The profile value is kept per axis, but the Enabled
	''' state of the two boxes is a single form-wide setting.
	''' </summary>
	Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo) = 0
			' The slot was just set to 0, so the trace is: store 0, compare 0 = 0, then disable
			' both boxes.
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
	''' This mirrors option 0. Storing 1 makes the comparison below false, so the Else branch
	''' enables S_Acceleration and S_Deceleration.
	''' </summary>
	Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo) = 1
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
	''' The servo pair differs from the other two pairs: after storing the value it hands it to the
	''' card, so the card is told on the click itself.
	''' </summary>
	Private Sub grp_SVON_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			' The array is written before the call, so the value kept for this axis matches the
			' value sent. If the call throws, the array already holds the new value.
			SVON_logic(intChoiceAxisNo) = 0
			' Both arguments are narrowed to Short. An axis number above 32767 throws
			' OverflowException before the card is called.
			PCI_8158.B_8158_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Same steps as option 0 with the value 1. With axis 2 selected, this stores SVON_logic(2) = 1
	''' and then calls B_8158_set_servo(2, 1).
	''' </summary>
	Private Sub grp_SVON_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			SVON_logic(intChoiceAxisNo) = 1
			PCI_8158.B_8158_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Each help handler below follows one pattern: only a right press acts, and the text passed to
	''' frmhelp_txt is the control's own name. A left or middle press falls through with no effect
	''' here, so any Click handling is untouched.
	''' </summary>
	Private Sub Command_Position_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The string is a literal copy of the control name, so renaming the control in the
			' designer does not update it.
			frmhelp_txt("Command_Position")
		End If
	End Sub
	
	''' <summary>
	''' Text5_1, Text5_2 and Text5_3 each get their own handler and their own name string rather
	''' than sharing one method.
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
	
	''' <summary>
	''' This method has no Handles clause, so it runs only if AddHandler attaches it to an event.
	''' The same holds for the Text3_1, Text3_0, CMDClearINT, CMD_P_change, CMD_V_Change,
	''' grp_Fix_speed_flag and Text4 handlers.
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
	''' Show_Vel and CMD_Show_Vel reach this handler through the WithEvents fields declared at the
	''' top of the class.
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
	''' A right press on a servo radio only asks for help. The stored value and the card call come
	''' from the CheckedChanged handlers above, not from this MouseDown handler.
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
	''' The ActiveX control's event passes the button as a number instead of a MouseButtons value.
	''' There 2 is the right button.
	''' </summary>
	Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.button = 2 Then
			frmhelp_txt("DBoolean3")
		End If
	End Sub
	
	''' <summary>
	''' Labels raise MouseDown as well, so a right press on a caption also starts a help request
	''' under the label's own name.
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
	''' The leading underscore is part of the control name and is passed unchanged in the string.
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
	''' This handler only gives right-press help. The repeat-mode value itself is set by the
	''' CheckedChanged handler for the same button.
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
	
	''' <summary>
	''' While profile 0 has S_Acceleration disabled, Windows Forms delivers no mouse events to it,
	''' so this handler cannot run until profile 1 enables the box again. S_Deceleration below
	''' behaves the same way.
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
	
	Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Move_Delay")
		End If
	End Sub
	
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
	''' A right press here only requests help for Next_Card. No card or axis selection is changed by
	''' this method or by the Next_Axis handler that follows.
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
End Class
