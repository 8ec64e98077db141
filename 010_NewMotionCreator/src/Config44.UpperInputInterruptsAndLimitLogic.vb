' Turns checkbox changes into driver calls that set interrupt sources and limit-switch logic. Each
' interrupt checkbox owns one bit of a mask in di_int_factor (indexed by intChoiceCardNo) or
' int_factor (indexed by intChoiceAxisNo). Its handler sets or clears that bit and then sends the
' whole mask to the driver. The limit-logic pair writes 0 or 1 for the selected axis. Every
' handler returns at once unless DefInstance.IsInitializing is True, and the bit handlers also
' return while check1_flag is 1.
Option Strict Off
Option Explicit On
Partial Friend Class Config44
	Inherits System.Windows.Forms.Form
	
	Public WithEvents grp_di_int_factor_12 As System.Windows.Forms.CheckBox
	
	Private Sub grp_di_int_factor_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_12.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		' When check1_flag is 1, the handler returns before the stored mask or the driver changes.
		If check1_flag = 1 Then Exit Sub
		
		' Bit 12 of the card's GPIO interrupt mask.
		Dim bitMask As Integer
		bitMask = &H1000
		
		If grp_di_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' Clears the bit by subtracting (value And mask), which is the mask if the bit is set
			' and 0 if it is not. For example, &H3000 - &H1000 gives &H2000, while &H2000 - 0
			' stays &H2000.
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
		ElseIf grp_di_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked Then 
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or (bitMask)
		End If
		
		' The driver gets the whole mask, not just the changed bit, so bits set by the sibling
		' handlers are kept. An Indeterminate state matches neither branch, and the unchanged mask
		' is still sent.
		B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
	End Sub
	
	Private Sub grp_di_int_factor_13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_13.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If check1_flag = 1 Then Exit Sub
		
		Dim bitMask As Integer
		' Bit 13.
		bitMask = &H2000
		
		If grp_di_int_factor_13.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
		ElseIf grp_di_int_factor_13.CheckState = System.Windows.Forms.CheckState.Checked Then 
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or (bitMask)
		End If
		
		B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
	End Sub
	
	Private Sub grp_di_int_factor_14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_14.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If check1_flag = 1 Then Exit Sub
		
		Dim bitMask As Integer
		' Bit 14.
		bitMask = &H4000
		
		If grp_di_int_factor_14.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
		ElseIf grp_di_int_factor_14.CheckState = System.Windows.Forms.CheckState.Checked Then 
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
		End If
		
		B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
	End Sub
	
	Private Sub grp_di_int_factor_15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_15.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If check1_flag = 1 Then Exit Sub
		
		Dim bitMask As Integer
		' 32768 is &H8000, which is bit 15.
		bitMask = 32768
		
		If grp_di_int_factor_15.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
		ElseIf grp_di_int_factor_15.CheckState = System.Windows.Forms.CheckState.Checked Then 
			di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or (bitMask)
		End If
		
		B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
	End Sub
	
	'------ limit logic ----------------------------------------------
	
	Private Sub grp_LIMIT_Logic_1_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_1.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		' sender.checked is late-bound, which Option Strict Off allows. Only the control that
		' becomes checked writes a value, so the event from the control being unchecked changes
		' nothing.
		If CBool(sender.checked) Then
			LIMIT_Logic(intChoiceAxisNo) = 1
			B_8144_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
		
	End Sub
	
	Private Sub grp_LIMIT_Logic_0_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_0.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		If CBool(sender.checked) Then
			' The 0 setting mirrors the 1 written by the handler above.
			LIMIT_Logic(intChoiceAxisNo) = 0
			B_8144_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
		
	End Sub
	
	''' <summary>
	''' Unlike the GPIO handlers, this mask belongs to the selected axis, not the card.
	''' </summary>
	Private Sub grp_chk_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If check1_flag = 1 Then Exit Sub
		
		Dim bitMask As Integer
		
		' Bit 0 of the axis's motion interrupt mask. It is cleared and set the same way as the
		' GPIO bits.
		bitMask = 1
		
		If grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
		ElseIf grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or (bitMask)
		End If
		
		B_8144_set_motion_interrupt_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
	End Sub
	
End Class
