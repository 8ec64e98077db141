' Handles the form's option buttons that set each axis's GPIO input function, GPIO logic and
' hardware limit mode, and runs a timer that lights status lamps. Each function or logic handler
' stores its choice in PIN23 or gpio_logic at the slot of the selected axis, intChoiceAxisNo. It
' then sends both stored values together for intChoiceCardNo and that axis, so both arrays need a
' valid entry for that axis before either handler runs. The limit-mode handlers keep Limit_mode
' the same way. Right-clicks on these controls pass the control's name to frmhelp_txt, and every
' handler acts only while DefInstance.IsInitializing is True.
Option Strict Off
Option Explicit On

Partial Friend Class Config74
	Inherits System.Windows.Forms.Form
	
	'PIN23 gpio
	
#Region "Windows 窗體設計工具產生的程式碼 "
#End Region
	
	''' <summary>
	''' Option 0 of the pin function group. The handlers for options 1 to 5 repeat this body and
	''' differ only in the number they store.
	''' </summary>
	Private Sub Set_gpio_input_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_0.CheckedChanged
		' Returns at once unless DefInstance.IsInitializing is True, so checking an option at any
		' other time changes neither the array nor the card.
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		' Any run-time error in the steps below jumps to SysErr, which ends the handler with no
		' message. If the driver call fails, PIN23 has already been updated.
		On Error GoTo SysErr
		' The option's index is the pin function code, 0 to 5. Only the newly checked option
		' stores and sends its number. The cleared option does nothing.
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 0
		' Sends the stored logic value along with the new function code, so the card keeps the
		' logic last chosen for this axis.
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
' Error exit: the handler simply ends here.
SysErr: 
	End Sub
	
	Private Sub Set_gpio_input_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo SysErr
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 1
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
SysErr: 
	End Sub
	
	Private Sub Set_gpio_input_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo SysErr
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 2
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
SysErr: 
	End Sub
	
	Private Sub Set_gpio_input_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo SysErr
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 3
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
SysErr: 
	End Sub
	
	Private Sub Set_gpio_input_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo SysErr
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 4
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
SysErr: 
	End Sub
	
	Private Sub Set_gpio_input_5_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_gpio_input_5.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		
		On Error GoTo SysErr
		If Not eventSender.Checked Then Exit Sub
		PIN23(intChoiceAxisNo) = 5
		B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		Exit Sub
SysErr: 
	End Sub
	
	''' <summary>
	''' Logic option 0 stores 0 and option 1 stores 1. Unlike the function handlers, neither logic
	''' handler sets an error trap, so a driver error here is not caught in this method.
	''' </summary>
	Private Sub grp_gpio_logic_0_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_gpio_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		' Clearing the other logic option also raises CheckedChanged, and this test makes that
		' handler send nothing. Only the newly checked option writes and sends.
		If eventSender.Checked Then
			gpio_logic(intChoiceAxisNo) = 0
			' Resends the stored function code with the new logic value, so changing the logic
			' keeps the function chosen earlier for this axis.
			B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_gpio_logic_1_CheckedChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_gpio_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If eventSender.Checked Then
			gpio_logic(intChoiceAxisNo) = 1
			B_8174_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Each MouseDown handler passes its own control's name to frmhelp_txt on a right-click. Left
	''' and middle clicks do nothing.
	''' </summary>
	Private Sub Set_gpio_input_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_0")
	End Sub
	
	Private Sub Set_gpio_input_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_1")
	End Sub
	
	Private Sub Set_gpio_input_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_2")
	End Sub
	
	Private Sub Set_gpio_input_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_3.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_3")
	End Sub
	
	Private Sub Set_gpio_input_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_4.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_4")
	End Sub
	
	Private Sub Set_gpio_input_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_5.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_gpio_input_5")
	End Sub
	
	Private Sub grp_gpio_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_gpio_logic_0")
	End Sub
	
	Private Sub grp_gpio_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_gpio_logic_1")
	End Sub

	''' <summary>
	''' Polls the IO status of the selected axis on each tick and shows it on the DBoolean4 lamps.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim ioStatus As Integer
		
		' The card type test comes before the initializing test. For any other card type the tick
		' does nothing, whatever the form's state.
		If ChoiceCardType = "PCI-8174" Then
			If Not DefInstance.IsInitializing Then Exit Sub
			' ioStatus starts at 0 on each tick and takes the value passed back for
			' intChoiceAxisNo. Only the axis number is passed, not the card number.
			B_8174_get_io_status(intChoiceAxisNo, ioStatus)
			' Bits map to lights in reverse order: bit 0 goes to light 14 and bit 14 goes to light
			' 0. For example, ioStatus = 5 sets bits 0 and 2, so lights 14 and 12 are on and the
			' rest are off. Each masked value is either 0 or the bit's own weight. Bit 15 is not
			' shown.
			DBoolean4.SetState(14, ioStatus And 1)
			DBoolean4.SetState(13, ioStatus And 2)
			DBoolean4.SetState(12, ioStatus And 4)
			DBoolean4.SetState(11, ioStatus And 8)
			DBoolean4.SetState(10, ioStatus And 16)
			DBoolean4.SetState(9, ioStatus And 32)
			DBoolean4.SetState(8, ioStatus And 64)
			DBoolean4.SetState(7, ioStatus And 128)
			DBoolean4.SetState(6, ioStatus And 256)
			DBoolean4.SetState(5, ioStatus And 512)
			DBoolean4.SetState(4, ioStatus And 1024)
			DBoolean4.SetState(3, ioStatus And 2048)
			DBoolean4.SetState(2, ioStatus And 4096)
			DBoolean4.SetState(1, ioStatus And 8192)
			DBoolean4.SetState(0, ioStatus And 16384)
		End If
	End Sub
	
	''' <summary>
	''' Limit mode 0 and 1 follow the store-then-send pattern of the logic options and react only
	''' when their option becomes checked.
	''' </summary>
	Private Sub set_Hardware_Limit_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Hardware_Limit_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If eventSender.Checked Then
			Limit_mode(intChoiceAxisNo) = 0
			' Unlike the GPIO calls, this call takes only the axis number, and the value sent is
			' the one just stored in Limit_mode.
			B_8174_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
			
		End If
	End Sub
	
	Private Sub set_Hardware_Limit_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Hardware_Limit_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If eventSender.Checked Then
			Limit_mode(intChoiceAxisNo) = 1
			B_8174_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
			
		End If
	End Sub
End Class
