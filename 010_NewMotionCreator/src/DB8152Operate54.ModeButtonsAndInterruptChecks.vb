' Handles the operator controls of a motion-card form: buttons that start and stop card
' interrupts, button groups that choose slave-motion or ECAM mode and its interpolation type, and
' check boxes that set per-card interrupt enables. Every mode or enable choice is stored in an
' array indexed by intChoiceCardNo, so only the selected card's entry changes. Most handlers act
' only while DefInstance.IsInitializing is true, and the two button-group handlers also do nothing
' while para_flag is 1. Captions and control colors are updated together with the stored mode.
Option Strict Off
Option Explicit On

Partial Friend Class DB8152Operate54
	Inherits System.Windows.Forms.Form

	Private Sub Int_Start_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Int_Start_Bn.Click
		' The start button passes all its work to Start_Wait_Interrupt.
		Start_Wait_Interrupt()
	End Sub
	
	Private Sub Int_Stop_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Int_Stop_Bn.Click
		' The ECAM interrupt factor is cleared before interrupt control is turned off, both with 0
		' for the selected card. The thread then sleeps 100 ms, which blocks the form for that
		' time.
		Call PCI_8154.B_8154_db52_set_ecam_int_factor(intChoiceCardNo, 0)
		Call PCI_8154.B_8154_db52_int_control(intChoiceCardNo, 0)
		Call System.Threading.Thread.Sleep(100)
	End Sub
	
	
	'UPGRADE_WARNING: Event DBoolean5.ButtonClick may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.10/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub DBoolean5_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean5.ButtonClick
		' The handler continues only while DefInstance.IsInitializing is true. In any other state
		' the click changes nothing, and a para_flag of 1 also stops it.
		If Not DefInstance.IsInitializing Then Exit Sub
		If para_flag = 1 Then Exit Sub
		' Only buttons 0 to 2 of this group pick the interpolation mode, and higher button numbers
		' are ignored.
		If eventArgs.buttonNo > 2 Then Exit Sub

		Dim bEZ As Boolean
		Dim bNormalMode As Boolean
		Dim bSRSTMode As Boolean
		bEZ = DBoolean5.GetState(0) <> 0
		bSRSTMode = DBoolean5.GetState(1) <> 0
		bNormalMode = DBoolean5.GetState(2) <> 0
		' A mode is stored only when exactly one of the three buttons is on: EZ gives 2, SRST
		' gives 1 and Normal gives 0. For example, EZ and SRST both on match no branch, so the
		' stored mode and both Play_Key captions stay as they were.
		If bEZ And (Not bSRSTMode) And (Not bNormalMode) Then 'EZ Interpolation
			Play_Key2.Text = "EZ Mode Start"
			Play_Key1.Text = "EZ Mode Start"
			DB8152_ECAM_Mode(intChoiceCardNo) = 2
		ElseIf (Not bEZ) And bSRSTMode And (Not bNormalMode) Then 'SRST Interpolation
			DB8152_ECAM_Mode(intChoiceCardNo) = 1
			Play_Key2.Text = "SRST Mode Start"
			Play_Key1.Text = "SRST Mode Start"
		ElseIf (Not bEZ) And (Not bSRSTMode) And bNormalMode Then 'Normal Single
			Play_Key2.Text = "Normal Mode Start"
			Play_Key1.Text = "Normal Mode Start"
			DB8152_ECAM_Mode(intChoiceCardNo) = 0
		End If
	End Sub
	
	
	'UPGRADE_WARNING: Event DBoolean6.ButtonClick may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.10/commoner/redir/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub DBoolean6_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean6.ButtonClick
		If Not DefInstance.IsInitializing Then Exit Sub
		If para_flag = 1 Then Exit Sub
		' State 1 makes DBoolean2 operable. Any other state turns it into an indicator and returns
		' before the mode logic below, so DB8152_Mode is left unchanged.
		If eventArgs.state = 1 Then
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
		Else
			DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			Exit Sub
		End If
		' Only buttons 0 and 1 choose between slave motion and ECAM.
		If eventArgs.buttonNo > 1 Then Exit Sub
		Dim bSlaveMotion As Boolean
		Dim bECAM As Boolean
		bSlaveMotion = DBoolean6.GetState(0) <> 0
		bECAM = DBoolean6.GetState(1) <> 0
		' Exactly one choice must be on. Slave motion alone stores mode 1, enables its group,
		' makes DBoolean5 an indicator and disables the ECAM group. ECAM alone stores 0 and does
		' the reverse. Both on or both off change nothing.
		If bSlaveMotion And Not bECAM Then
			DB8152_Mode(intChoiceCardNo) = 1
			GroupSlave_Motion.Enabled = True
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
			DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			GroupECAM.Enabled = False
		ElseIf Not bSlaveMotion And bECAM Then
			DB8152_Mode(intChoiceCardNo) = 0
			GroupECAM.Enabled = True
			DBoolean5.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean5.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
			DBoolean5.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
			GroupSlave_Motion.Enabled = False
		End If
	End Sub
	
	Private Sub Setup_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Setup_Config.Click
		' ShowDialog is modal, so this handler returns only after the configuration dialog is
		' closed.
		DB8152Config54.DefInstance.ShowDialog()
	End Sub
	
	
	Private Sub chk_int1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_int1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' Checked stores 1 and Unchecked stores 0 for the selected card. An Indeterminate state
		' matches neither branch and keeps the previous value. The other interrupt check boxes
		' below use the same mapping.
		If chk_int1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			DB8152_int1_enable(intChoiceCardNo) = 0
		ElseIf chk_int1.CheckState = System.Windows.Forms.CheckState.Checked Then 
			DB8152_int1_enable(intChoiceCardNo) = 1
		End If
	End Sub
	
	
	Private Sub chk_int2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_int2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If chk_int2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			DB8152_int2_enable(intChoiceCardNo) = 0
		ElseIf chk_int2.CheckState = System.Windows.Forms.CheckState.Checked Then 
			DB8152_int2_enable(intChoiceCardNo) = 1
		End If
	End Sub
	
	
	Private Sub chk_int3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_int3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If chk_int3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			DB8152_int3_enable(intChoiceCardNo) = 0
		ElseIf chk_int3.CheckState = System.Windows.Forms.CheckState.Checked Then 
			DB8152_int3_enable(intChoiceCardNo) = 1
		End If
	End Sub
	
	
	Private Sub chk_int4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_int4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If chk_int4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			DB8152_int4_enable(intChoiceCardNo) = 0
		ElseIf chk_int4.CheckState = System.Windows.Forms.CheckState.Checked Then 
			DB8152_int4_enable(intChoiceCardNo) = 1
		End If
	End Sub
	
	Private Sub chk_err_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_err.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' The error-interrupt enable uses the same 0/1 mapping for the selected card, and it too
		' acts only while IsInitializing is true.
		If chk_err.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			
			DB8152_err_enable(intChoiceCardNo) = 0
		ElseIf chk_err.CheckState = System.Windows.Forms.CheckState.Checked Then 
			
			DB8152_err_enable(intChoiceCardNo) = 1
		End If
	End Sub
	
	Private Sub chk_pulsecontinuous54_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_pulsecontinuous54.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' This flag is a single Boolean with no card index, unlike the enables above, so its value
		' is shared by every card that gets selected.
		If chk_pulsecontinuous54.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			bolpulsecontinuous54 = False
		ElseIf chk_pulsecontinuous54.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolpulsecontinuous54 = True
		End If
	End Sub

End Class
