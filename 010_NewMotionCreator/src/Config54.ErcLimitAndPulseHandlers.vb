' Pushes per-axis motion-card settings chosen on the form to the card as soon as a radio button or
' the move-ratio box changes. Each handler uses intChoiceAxisNo to pick the axis and writes the
' new value into that axis's slot of a shared settings array. It then calls the matching
' B_8154_set_* routine with the whole group of related stored values, so fields the handler did
' not touch are sent again unchanged. The value must be stored before the call because most calls
' read it back from the array. Each handler does nothing unless DefInstance.IsInitializing is
' True, and the radio handlers act only for the button that became checked.
Partial Friend Class Config54
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Sets in-position enable to 1 for the selected axis and sends it together with that axis's
	''' stored inp_logic. Only the checked state acts, so unchecking this button writes nothing.
	''' </summary>
	Private Sub grp_inp_enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_1.CheckedChanged
		' Returns at once whenever DefInstance.IsInitializing is False. The same guard opens every
		' handler below, so none of them stores or sends anything outside that state.
		If Not DefInstance.IsInitializing Then Exit Sub
		' sender is typed Object, so Checked is resolved late, at run time. A radio group raises
		' CheckedChanged on both the button losing the check and the button gaining it, and this
		' test lets only the newly checked one act.
		If sender.Checked Then
			inp_enable(intChoiceAxisNo) = 1
			Call B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub
	
	
	''' <summary>
	''' Both ERC logic buttons send logic, pulse width and mode together, so whatever
	''' ERC_Pulse_Width and erc_mode hold for the axis goes along. For example, axis 2 with width 3
	''' and mode 1 sends (2, 0, 3, 1).
	''' </summary>
	Private Sub grp_erc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 0
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Same as the handler above but with logic 1; axis 0 with width 0 and mode 0 sends (0, 1, 0,
	''' 0).
	''' </summary>
	Private Sub grp_erc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 1
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The seven pulse-width handlers pass their own number as a literal instead of reading it back
	''' from the array. The two are equal because the slot is set on the line before, so the card
	''' and the stored value stay in step.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 0
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 1
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 2
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 3
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 4
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_5.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 5
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_6.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 6
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6, erc_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The four ERC mode handlers mirror the width handlers: the mode goes in as a literal 0 to 3,
	''' while logic and pulse width come from the stored arrays.
	''' </summary>
	Private Sub grp_erc_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_mode(intChoiceAxisNo) = 0
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 0)
		End If
	End Sub
	
	Private Sub grp_erc_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_mode(intChoiceAxisNo) = 1
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 1)
		End If
	End Sub
	
	Private Sub grp_erc_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_mode(intChoiceAxisNo) = 2
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 2)
		End If
	End Sub
	
	Private Sub grp_erc_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_mode(intChoiceAxisNo) = 3
			Call B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 3)
		End If
	End Sub
	
	''' <summary>
	''' Limit logic is sent on its own, so changing it sends no other stored setting of the axis.
	''' </summary>
	Private Sub grp_LIMIT_Logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			LIMIT_Logic(intChoiceAxisNo) = 0
			Call B_8154_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_LIMIT_Logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			LIMIT_Logic(intChoiceAxisNo) = 1
			Call B_8154_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Origin logic and EZ logic both send the full homing setup, carrying Home_mode, ez_count and
	''' ERC_Out for the axis unchanged. These three arrays are only read here, so they keep whatever
	''' was stored for the axis before.
	''' </summary>
	Private Sub grp_org_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 0
			Call B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_org_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 1
			Call B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' EZ logic is the fourth argument of the same home-config call. For example, axis 1 with EZ
	''' logic 1 sends Home_mode(1), org_logic(1), 1, ez_count(1), ERC_Out(1).
	''' </summary>
	Private Sub grp_EZ_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 0
			Call B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_EZ_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 1
			Call B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Logic, latch and mode of the sd input go out in one call, so each of the six sd handlers
	''' sends all three from the arrays. The handlers differ only in which slot they write first.
	''' </summary>
	Private Sub grp_sd_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_logic(intChoiceAxisNo) = 0
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_sd_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_logic(intChoiceAxisNo) = 1
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_sd_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_mode(intChoiceAxisNo) = 0
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_sd_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_mode(intChoiceAxisNo) = 1
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The latch is the third argument, ahead of sd_mode. A latch change on axis 3 with logic 1 and
	''' mode 0 therefore sends (3, 1, 0, 0).
	''' </summary>
	Private Sub grp_sd_latch_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_latch(intChoiceAxisNo) = 0
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_sd_latch_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_latch(intChoiceAxisNo) = 1
			Call B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Eight pulse output modes, 0 to 7, are each sent on their own with the axis number. The value
	''' written is the button's own index.
	''' </summary>
	Private Sub grp_PLS_outmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 0
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 1
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 2
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 3
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 4
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_5.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 5
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_6.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 6
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_outmode_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_7.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_outmode(intChoiceAxisNo) = 7
			Call B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The feedback source is one value per axis, 0 or 1 in these two handlers, and is sent by
	''' itself.
	''' </summary>
	Private Sub grp_Feedback_Src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Feedback_Src(intChoiceAxisNo) = 0
			Call B_8154_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_Feedback_Src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Feedback_Src(intChoiceAxisNo) = 1
			Call B_8154_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Declared WithEvents so the Handles clause on txt_move_ratio_TextChanged binds to it.
	''' Assigning another TextBox to this field moves the handler to that box.
	''' </summary>
	Public WithEvents txt_move_ratio As System.Windows.Forms.TextBox
	
	
	''' <summary>
	''' Parses the typed move ratio on every keystroke and sends it to the card for the selected
	''' axis, keeping the last accepted value in move_ratio.
	''' </summary>
	Private Sub txt_move_ratio_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_move_ratio.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' Any run-time error from here on, including one raised by CDbl or by
		' B_8154_set_move_ratio, jumps to ErrHandler and shows the float message instead of
		' propagating out of the event.
		On Error GoTo ErrHandler
		' The exact text "-" is neither stored nor sent, and the box keeps the dash.
		If txt_move_ratio.Text = "-" Then MsgBox("Move Ratio must be grater than '0' ") : Exit Sub
		
		' Text that is not numeric, such as an empty box after backspacing, takes the Else branch.
		If IsNumeric(txt_move_ratio.Text) Then
			' A zero or negative ratio, as in "0" while "0.5" is typed, is neither stored nor sent.
			If CDbl(txt_move_ratio.Text) <= 0 Then Exit Sub
			' Only a positive number is stored; for example, "2.5" puts 2.5 into move_ratio for
			' the axis.
			move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)
		Else
            ' Writing the stored ratio back into the box raises TextChanged again, so this handler
            ' runs nested. With a stored 2, the box shows "2", the nested run stores and sends 2,
            ' and this outer run then sends 2 a second time below. With a stored 0, the nested run
            ' exits on the zero check and only the outer run sends 0.
            txt_move_ratio.Text = Format(move_ratio(intChoiceAxisNo))
		End If
		' Reached after a positive number was stored or after the box was reset, so it always
		' sends the stored ratio, never the raw text.
		Call B_8154_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))
		' Without this exit, the normal path would fall through into ErrHandler and show the error
		' message after every accepted value.
		Exit Sub
ErrHandler: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Input mode and PLS logic share one call, so the four input-mode handlers and the logic
	''' handler each send both values from the arrays.
	''' </summary>
	Private Sub grp_PLS_Iptmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_Iptmode(intChoiceAxisNo) = 0
			Call B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_Iptmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_Iptmode(intChoiceAxisNo) = 1
			Call B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_Iptmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_Iptmode(intChoiceAxisNo) = 2
			Call B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_PLS_Iptmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_Iptmode(intChoiceAxisNo) = 3
			Call B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Writes logic 0 into the third argument of the shared call and leaves the stored input mode
	''' as it is. For example, input mode 2 on axis 0 sends (0, 2, 0).
	''' </summary>
	Private Sub grp_PLS_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			PLS_logic(intChoiceAxisNo) = 0
			Call B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
		End If
	End Sub
	
End Class
