' Handles the controls of an axis configuration form. Each CheckedChanged handler stores the
' chosen option in a per-axis array at index intChoiceAxisNo and then passes that entry, with any
' settings that share the same call, to the matching B_8174_set routine. The move-ratio text box
' checks its text before storing and sending it. The MouseDown handlers open help for the clicked
' control on a right click. All handlers except Activated act only while
' DefInstance.IsInitializing is True, and Option Strict Off is what lets them read sender.Checked
' on a plain Object through late binding.
Option Strict Off
Option Explicit On
Partial Friend Class Config74
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Handlers in the sd group change sd_logic, sd_mode or sd_latch, but all three go out together
	''' in one B_8174_set_sd call, so each handler re-sends the other two stored values unchanged.
	''' For example, checking this button while the axis holds sd_mode 0 and sd_latch 1 sends (axis,
	''' 1, 1, 0), because the argument order is logic, latch, mode.
	''' </summary>
	Private Sub grp_sd_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_1.CheckedChanged
		' When DefInstance.IsInitializing is False, the selection changes only on screen: nothing
		' is stored in the array and nothing is sent.
		If DefInstance.IsInitializing Then
			' CheckedChanged is raised when Checked turns False as well as when it turns True, so
			' this test makes only the newly checked option store and send its value; the option
			' being cleared does nothing.
			If sender.Checked Then
				' The array is written before the call so that the call, and any later sd handler,
				' reads the new value from sd_logic rather than a stale one.
				sd_logic(intChoiceAxisNo) = 1
				' intChoiceAxisNo picks both the array slot and the axis argument, so each axis
				' keeps its own stored trio of sd values.
				B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Selects sd mode 0, following the same store-then-send pattern as the logic handler, with
	''' sd_mode as the value that changes.
	''' </summary>
	Private Sub grp_sd_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				sd_mode(intChoiceAxisNo) = 0
				' The stored logic and latch for this axis are sent again along with the new mode.
				B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Selects sd mode 1, following the same pattern as mode 0.
	''' </summary>
	Private Sub grp_sd_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				sd_mode(intChoiceAxisNo) = 1
				B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' sd_latch is the third argument of B_8174_set_sd, between logic and mode, so the order of the
	''' call's arguments differs from the logic, mode, latch order of these handlers.
	''' </summary>
	Private Sub grp_sd_latch_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				sd_latch(intChoiceAxisNo) = 0
				B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Selects latch 1 and re-sends the stored logic and mode with it.
	''' </summary>
	Private Sub grp_sd_latch_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				sd_latch(intChoiceAxisNo) = 1
				B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Each PLS_outmode button stores the index in its own name (0 through 7) as the output mode.
	''' That single value goes to B_8174_set_pls_outmode, with no companion settings re-sent.
	''' </summary>
	Private Sub grp_PLS_outmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 0
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 1, following the same pattern as mode 0.
	''' </summary>
	Private Sub grp_PLS_outmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 1
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 2.
	''' </summary>
	Private Sub grp_PLS_outmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_2.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 2
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 3.
	''' </summary>
	Private Sub grp_PLS_outmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_3.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 3
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 4.
	''' </summary>
	Private Sub grp_PLS_outmode_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_4.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 4
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 5.
	''' </summary>
	Private Sub grp_PLS_outmode_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_5.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 5
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 6.
	''' </summary>
	Private Sub grp_PLS_outmode_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_6.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 6
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Output mode 7 is the highest value any handler here stores in PLS_outmode.
	''' </summary>
	Private Sub grp_PLS_outmode_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_7.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_outmode(intChoiceAxisNo) = 7
				B_8174_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Feedback_Src takes only 0 or 1 from these two buttons and is sent on its own through
	''' B_8174_set_feedback_src.
	''' </summary>
	Private Sub grp_Feedback_Src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				Feedback_Src(intChoiceAxisNo) = 0
				B_8174_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Feedback source 1, following the same pattern as source 0.
	''' </summary>
	Private Sub grp_Feedback_Src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				Feedback_Src(intChoiceAxisNo) = 1
				B_8174_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Each edit to the move-ratio box is checked at once. A value above 0 is stored in move_ratio
	''' for the axis and sent; a value of 0 or below is ignored; any other text is replaced by the
	''' stored ratio.
	''' </summary>
	Private Sub txt_move_ratio_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_move_ratio.TextChanged
		' The handler uses the same IsInitializing gate as the radio-button handlers, so edits
		' made while the flag is False are neither checked nor sent.
		If Not DefInstance.IsInitializing Then Exit Sub
		' Any runtime error after this point, whether from a CDbl conversion or from the
		' B_8174_set_move_ratio call, jumps to PROC_ERR. That shows "Float Number required" and
		' ends the handler.
		On Error GoTo PROC_ERR

		' A lone minus sign is caught before IsNumeric. It shows a message and leaves both the
		' text and move_ratio as they are, rather than reaching the revert branch, and the set
		' call is skipped.
		If txt_move_ratio.Text = "-" Then
			MsgBox("Move Ratio must be grater than '0' ")
			Exit Sub
		ElseIf IsNumeric(txt_move_ratio.Text) Then
			' move_ratio changes only when IsNumeric accepts the text and it is above 0.
			If CDbl(txt_move_ratio.Text) <= 0 Then Exit Sub
			' For example, typing "2.5" stores 2.5 and sends it, while "0" or "-3" leave at the
			' line above, keeping the old ratio and sending nothing.
			move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)
		Else
			' Setting Text here raises TextChanged again inside this call. When the stored ratio
			' is above 0, the restored text is numeric, so the nested call stores the same value
			' and sends it, and then this outer call sends it a second time.
			txt_move_ratio.Text = Format(move_ratio(intChoiceAxisNo), "")
		End If
		'Add by 2006.4.12
		B_8174_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))
		' This exit keeps the normal path from falling through into the error message below.
		Exit Sub
PROC_ERR: 
		' After the message, move_ratio keeps whatever was stored before the failing step. If the
		' set call itself failed, that includes the new ratio.
		MsgBox("Float Number required ")
	End Sub
	''' <summary>
	''' PLS_Iptmode (0 through 3) and PLS_logic share one B_8174_set_pls_iptmode call, so changing
	''' either one sends both. For example, choosing input mode 2 while PLS_logic is 1 sends (axis,
	''' 2, 1).
	''' </summary>
	Private Sub grp_PLS_Iptmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_Iptmode(intChoiceAxisNo) = 0
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Input mode 1; the stored PLS_logic is sent along with it.
	''' </summary>
	Private Sub grp_PLS_Iptmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_Iptmode(intChoiceAxisNo) = 1
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Input mode 2, following the same pattern.
	''' </summary>
	Private Sub grp_PLS_Iptmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_2.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_Iptmode(intChoiceAxisNo) = 2
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Input mode 3 is the highest value these handlers store in PLS_Iptmode.
	''' </summary>
	Private Sub grp_PLS_Iptmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_3.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_Iptmode(intChoiceAxisNo) = 3
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' This is the logic half of the same input-mode call: the stored PLS_Iptmode is re-sent
	''' unchanged with the new logic value.
	''' </summary>
	Private Sub grp_PLS_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_logic(intChoiceAxisNo) = 0
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Logic 1, sent together with the current input mode for the axis.
	''' </summary>
	Private Sub grp_PLS_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				PLS_logic(intChoiceAxisNo) = 1
				B_8174_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' ltc_logic is sent alone through B_8174_set_ltc_logic, independent of ltc_src.
	''' </summary>
	Private Sub grp_ltc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				ltc_logic(intChoiceAxisNo) = 0
				B_8174_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Latch logic 1, following the same pattern as logic 0.
	''' </summary>
	Private Sub grp_ltc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				ltc_logic(intChoiceAxisNo) = 1
				B_8174_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' The ltc_src array is sent through B_8174_set_latch_source, whose name does not follow the
	''' array name, so searching by array name will not find this call.
	''' </summary>
	Private Sub grp_ltc_src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_0.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				ltc_src(intChoiceAxisNo) = 0
				B_8174_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
			End If
		End If
	End Sub
	''' <summary>
	''' Latch source 1, following the same pattern as source 0.
	''' </summary>
	Private Sub grp_ltc_src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_1.CheckedChanged
		If DefInstance.IsInitializing Then
			If sender.Checked Then
				ltc_src(intChoiceAxisNo) = 1
				B_8174_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
			End If
		End If
	End Sub
	
	''' <summary>
	''' DisplayData runs every time the form is activated, not just the first time it is shown, and
	''' this handler has no IsInitializing gate.
	''' </summary>
	Private Sub Config74_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
		DisplayData()
	End Sub
	
	''' <summary>
	''' The help handlers respond only to the right mouse button and pass the control's own name as
	''' a string to frmhelp_txt. A left click does nothing here and leaves selection to the
	''' CheckedChanged handlers.
	''' </summary>
	Private Sub grp_alm_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_0.MouseDown
		' The help handlers are gated by the same IsInitializing flag as the setting handlers, so
		' help is unavailable whenever the settings are locked.
		If Not DefInstance.IsInitializing Then Exit Sub
		' Any other mouse button falls through with no action.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The string is a literal, so renaming the control does not change it; the literal
			' must be edited by hand to stay in step.
			frmhelp_txt("grp_alm_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for the second alm logic option, with the same right-click rule.
	''' </summary>
	Private Sub grp_alm_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_alm_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for alm mode 0.
	''' </summary>
	Private Sub grp_alm_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_alm_mode_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for alm mode 1.
	''' </summary>
	Private Sub grp_alm_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_alm_mode_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for inp logic 0.
	''' </summary>
	Private Sub grp_inp_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_inp_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for inp logic 1.
	''' </summary>
	Private Sub grp_inp_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_inp_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for inp enable 0.
	''' </summary>
	Private Sub grp_inp_enable_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_inp_enable_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for inp enable 1.
	''' </summary>
	Private Sub grp_inp_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_inp_enable_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for erc logic 0.
	''' </summary>
	Private Sub grp_erc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for erc logic 1.
	''' </summary>
	Private Sub grp_erc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' The seven ERC_Pulse_Width buttons (0 through 6) each pass their own name. The literal keeps
	''' the capitals of the control name exactly.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 1.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 2.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_2")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 3.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_3.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_3")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 4.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_4.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_4")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 5.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_5.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_5")
		End If
	End Sub
	
	''' <summary>
	''' Help for pulse width option 6, the last of the seven.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_6.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ERC_Pulse_Width_6")
		End If
	End Sub
	
	''' <summary>
	''' The erc mode buttons 0 through 3 each pass their own name to frmhelp_txt.
	''' </summary>
	Private Sub grp_erc_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_mode_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for erc mode 1.
	''' </summary>
	Private Sub grp_erc_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_mode_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for erc mode 2.
	''' </summary>
	Private Sub grp_erc_mode_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_mode_2")
		End If
	End Sub
	
	''' <summary>
	''' Help for erc mode 3.
	''' </summary>
	Private Sub grp_erc_mode_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_3.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_erc_mode_3")
		End If
	End Sub
	
	''' <summary>
	''' Help for LIMIT logic 0; the key keeps the control name's capitals.
	''' </summary>
	Private Sub grp_LIMIT_Logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_LIMIT_Logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for LIMIT logic 1.
	''' </summary>
	Private Sub grp_LIMIT_Logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_LIMIT_Logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for org logic 0.
	''' </summary>
	Private Sub grp_org_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_org_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for org logic 1.
	''' </summary>
	Private Sub grp_org_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_org_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for EZ logic 0.
	''' </summary>
	Private Sub grp_EZ_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_EZ_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for EZ logic 1.
	''' </summary>
	Private Sub grp_EZ_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_EZ_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd enable 0.
	''' </summary>
	Private Sub grp_sd_enable_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_enable_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd enable 1.
	''' </summary>
	Private Sub grp_sd_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_enable_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd logic 0; a left click on the same control is left to its CheckedChanged
	''' handling.
	''' </summary>
	Private Sub grp_sd_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd logic 1. The CheckedChanged handler above stores and sends the setting, while
	''' this one only opens help.
	''' </summary>
	Private Sub grp_sd_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd mode 0.
	''' </summary>
	Private Sub grp_sd_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_mode_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd mode 1.
	''' </summary>
	Private Sub grp_sd_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_mode_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd latch 0.
	''' </summary>
	Private Sub grp_sd_latch_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_latch_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for sd latch 1.
	''' </summary>
	Private Sub grp_sd_latch_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_sd_latch_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for ltc logic 0.
	''' </summary>
	Private Sub grp_ltc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ltc_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for ltc logic 1.
	''' </summary>
	Private Sub grp_ltc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ltc_logic_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for ltc src 0.
	''' </summary>
	Private Sub grp_ltc_src_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ltc_src_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for ltc src 1.
	''' </summary>
	Private Sub grp_ltc_src_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_ltc_src_1")
		End If
	End Sub
	
	''' <summary>
	''' Help for pcs logic 0.
	''' </summary>
	Private Sub grp_pcs_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_0.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_pcs_logic_0")
		End If
	End Sub
	
	''' <summary>
	''' Help for pcs logic 1, with the same right-click and IsInitializing rules as every other help
	''' handler.
	''' </summary>
	Private Sub grp_pcs_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("grp_pcs_logic_1")
		End If
	End Sub
	
End Class
