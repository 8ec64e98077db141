' Per-axis signal and pulse settings are applied as soon as the user picks an option on this form.
' Each option handler writes one code into a per-axis array indexed by intChoiceAxisNo, then calls
' a B_8164_set_* routine with that array entry and its sibling entries. Each routine therefore
' receives the whole group of related settings for the axis, not only the one that changed. The
' arrays are the shared state between handlers, so each array write must come before the call that
' reads it. A text handler does the same for the move ratio, and a checkbox handler toggles one
' bit of the interrupt factor.
Partial Friend Class Config64
Inherits System.Windows.Forms.Form
	'Axis Classification Parameter



	'Axis Classification Parameter

	'Axis Classification Parameter


	'Axis Classification Parameter


	'Axis Classification Parameter
	'Axis Classification Parameter

	'Axis Classification Parameter


	'Axis Classification Parameter
	'Axis Classification Parameter


	'Axis Classification Parameter

    Private Sub grp_inp_enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_1.CheckedChanged
		' The handler does work only while DefInstance.IsInitializing is True. At any other time
		' it returns before touching the arrays or the driver.
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		' sender is a plain Object, so Checked is resolved late at run time. CheckedChanged fires
		' both on the option being cleared and on the one being set. Only the newly set option
		' passes this test, so each user choice makes exactly one driver call.
		If sender.Checked Then
			inp_enable(intChoiceAxisNo) = 1
			' inp_logic goes out with its stored value for this axis, so changing the enable
			' leaves the logic setting as it was.
			B_8164_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_erc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		' erc_logic and ERC_time travel together in one set_erc call. The logic handlers resend
		' whatever time code is stored for the axis.
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 0
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_time(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_erc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 1
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_time(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' The seven ERC time handlers (codes 0 to 6) pass the code as a literal. Each literal matches
    ''' the value just stored, so the array and the driver stay in step.
    ''' </summary>
    Private Sub grp_ERC_time_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 0
			' erc_logic is read from the array here, so a logic change made earlier on this axis
			' is kept.
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0)
		End If
	End Sub

    Private Sub grp_ERC_time_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 1
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1)
		End If
	End Sub

    Private Sub grp_ERC_time_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_2.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 2
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2)
		End If
	End Sub

    ''' <summary>
    ''' Picking option 3 stores 3 in ERC_time for the selected axis and sends it with the current
    ''' erc_logic. The other time handlers differ only in the code.
    ''' </summary>
    Private Sub grp_ERC_time_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_3.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 3
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3)
		End If
	End Sub

    Private Sub grp_ERC_time_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_4.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 4
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4)
		End If
	End Sub

    Private Sub grp_ERC_time_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_5.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 5
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5)
		End If
	End Sub

    ''' <summary>
    ''' The highest time code offered here is 6. Any value outside 0 to 6 can reach ERC_time only
    ''' from code outside these handlers.
    ''' </summary>
    Private Sub grp_ERC_time_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_time_6.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ERC_time(intChoiceAxisNo) = 6
			B_8164_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6)
		End If
	End Sub

    ''' <summary>
    ''' el_mode is the only value set_el takes, so this pair of handlers needs no sibling values.
    ''' </summary>
    Private Sub grp_el_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_el_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			el_mode(intChoiceAxisNo) = 0
			B_8164_set_el(intChoiceAxisNo, el_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_el_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_el_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			el_mode(intChoiceAxisNo) = 1
			B_8164_set_el(intChoiceAxisNo, el_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' set_sd takes four per-axis values: enable, logic, latch and mode. Each of the eight sd
    ''' handlers changes one of them and resends the other three as stored. A default left in the
    ''' array is sent as-is until its own option is picked.
    ''' </summary>
    Private Sub grp_sd_enable_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_enable_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_enable(intChoiceAxisNo) = 0
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_sd_enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_enable_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_enable(intChoiceAxisNo) = 1
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' set_home_config takes five per-axis values. Only org_logic and ez_logic are changed by
    ''' handlers here. home_move_mode, ez_count and ERC_output are forwarded unchanged from their
    ''' arrays.
    ''' </summary>
    Private Sub grp_org_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 0
			B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_org_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 1
			B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' EZ logic goes through the same set_home_config call as the origin logic, so both settings
    ''' are always sent together.
    ''' </summary>
    Private Sub grp_EZ_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 0
			B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_EZ_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 1
			B_8164_set_home_config(intChoiceAxisNo, home_move_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_output(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' Changing sd_logic resends sd_enable, so the stored enable state is applied again on every
    ''' logic change.
    ''' </summary>
    Private Sub grp_sd_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_logic(intChoiceAxisNo) = 0
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_sd_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_logic(intChoiceAxisNo) = 1
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' sd_mode is the last argument to set_sd. Its value sits alongside latch in the same call.
    ''' </summary>
    Private Sub grp_sd_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_mode(intChoiceAxisNo) = 0
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_sd_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_mode(intChoiceAxisNo) = 1
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' sd_latch follows the same pattern as the other sd fields: update the array entry first, then
    ''' send all four.
    ''' </summary>
    Private Sub grp_sd_latch_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_latch(intChoiceAxisNo) = 0
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_sd_latch_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			sd_latch(intChoiceAxisNo) = 1
			B_8164_set_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo), sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' Eight output-mode options map to codes 0 to 7. Each code is stored and passed to
    ''' set_pls_outmode alone.
    ''' </summary>
    Private Sub grp_Pulse_output_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 0
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 1
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_2.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 2
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_3.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 3
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_4.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 4
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_5.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 5
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_output_mode_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_6.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 6
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' Code 7 is the last pulse output mode offered.
    ''' </summary>
    Private Sub grp_Pulse_output_mode_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_output_mode_7.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_output_mode(intChoiceAxisNo) = 7
			B_8164_set_pls_outmode(intChoiceAxisNo, Pulse_output_mode(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' Two feedback sources, 0 and 1. The chosen code is stored and sent to set_feedback_src with
    ''' no other values.
    ''' </summary>
    Private Sub grp_Pulse_input_source_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_source_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_source(intChoiceAxisNo) = 0
			B_8164_set_feedback_src(intChoiceAxisNo, Pulse_input_source(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_input_source_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_source_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_source(intChoiceAxisNo) = 1
			B_8164_set_feedback_src(intChoiceAxisNo, Pulse_input_source(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' The ratio is applied live as the user types, not on a confirm step. Any keystroke that
    ''' leaves an unparsable value raises the error message below.
    ''' </summary>
    Private Sub txt_move_ratio_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_move_ratio.TextChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler
		
		' A lone minus sign is the usual first keystroke of a negative number. It is rejected with
		' a message before CDbl is tried on it.
		If txt_move_ratio.Text = "-" Then
			MsgBox("Move Ratio must be grater than '0' ")
			Exit Sub
		End If
		
		' TextChanged fires on every keystroke, so each partial entry that parses is stored and
		' sent. Typing "12" sends 1 and then 12. CDbl follows the current culture's decimal
		' separator. A zero or negative ratio is neither stored nor sent.
		If CDbl(txt_move_ratio.Text) <= 0 Then Exit Sub
		' The text is parsed a second time here. The stored value and the sent value come from the
		' same text, so they agree.
		move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)
		B_8164_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))
		' This exit keeps a successful update from falling into the error handler label.
		Exit Sub
		
' Control reaches here on any run-time error after On Error GoTo. That includes CDbl on empty text
' (after the field is cleared) or non-numeric text such as "1a", and any error raised by
' set_move_ratio. Nothing is stored in those cases.
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

    ''' <summary>
    ''' Input mode and input logic share the set_pls_iptmode call. The four mode handlers, codes 0
    ''' to 3, each resend the stored Pulse_input_logic for the axis.
    ''' </summary>
    Private Sub grp_Pulse_input_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_mode(intChoiceAxisNo) = 0
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_input_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_mode(intChoiceAxisNo) = 1
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_input_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_mode_2.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_mode(intChoiceAxisNo) = 2
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_input_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_mode_3.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_mode(intChoiceAxisNo) = 3
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' Setting the input logic resends the stored Pulse_input_mode, so a mode chosen earlier
    ''' survives.
    ''' </summary>
    Private Sub grp_Pulse_input_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_logic(intChoiceAxisNo) = 0
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_Pulse_input_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Pulse_input_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			Pulse_input_logic(intChoiceAxisNo) = 1
			B_8164_set_pls_iptmode(intChoiceAxisNo, Pulse_input_mode(intChoiceAxisNo), Pulse_input_logic(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' ltc_logic is sent alone through set_ltc_logic with code 0 or 1.
    ''' </summary>
    Private Sub grp_ltc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ltc_logic(intChoiceAxisNo) = 0
			B_8164_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
		End If
	End Sub

    Private Sub grp_ltc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If sender.Checked Then
			ltc_logic(intChoiceAxisNo) = 1
			B_8164_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
		End If
	End Sub

    ''' <summary>
    ''' One checkbox controls bit 0 of int_factor for the selected axis. The other bits of the
    ''' stored factor are preserved, and the whole factor is sent each time.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_0.CheckedChanged
		Dim bitMask As Integer
		If Not DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		' When check1_flag is 1, the handler changes nothing, so the box's state can be set
		' without touching int_factor or the driver.
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		bitMask = 1
		
		If grp_chk_int_factor_0.CheckState = CheckState.Unchecked Then
			' Subtracting the masked bit clears only bit 0. With 5, 5 And 1 is 1, so the result is
			' 4. With 4, 4 And 1 is 0, so it stays 4.
			int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
		ElseIf grp_chk_int_factor_0.CheckState = CheckState.Checked Then 
			' Or sets bit 0 without affecting higher bits. For example, 4 Or 1 gives 5, and 5 Or 1
			' stays 5.
			int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
		End If
		
		' This call runs even when the CheckState is Indeterminate. In that case int_factor is
		' unchanged and is sent again as it stands.
		B_8164_set_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
	End Sub
End Class
