' Shows and edits the per-axis and per-card signal settings of a motion card on the Config02 form,
' keeping the settings arrays and the form controls in step. DisplayData copies the arrays for the
' selected axis (intChoiceAxisNo) and card (intChoiceCardNo) into radio buttons, check boxes and
' text boxes. The load handler and the next-card and next-axis buttons call it after the stored
' values or the selection change. Each CheckedChanged handler writes the value its radio button
' stands for back into an array, then passes that setting to a B_8102_set_ routine together with
' the stored values that share the same call. The handlers act only once
' DefInstance.IsInitializing is True, which the load handler sets after the first DisplayData, and
' only for the button that became checked.
Option Strict Off
Option Explicit On
Partial Friend Class Config02
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Two-state settings use a pair of radio buttons. With Option Strict Off the stored number
	''' converts to Boolean, so any nonzero value checks the _1 button and Not CBool checks the _0
	''' button. For example, a value of 0 gives _1 False and _0 True, while a value of 2 gives _1
	''' True and _0 False. Multi-choice settings mostly clear every button first and then check the
	''' one matching the stored number.
	''' </summary>
	Private Sub DisplayData()
		
		grp_alm_logic_1.Checked = alm_logic(intChoiceAxisNo)
		grp_alm_logic_0.Checked = Not CBool(alm_logic(intChoiceAxisNo))
		grp_alm_mode_1.Checked = alm_mode(intChoiceAxisNo)
		grp_alm_mode_0.Checked = Not CBool(alm_mode(intChoiceAxisNo))
		grp_inp_logic_1.Checked = inp_logic(intChoiceAxisNo)
		grp_inp_logic_0.Checked = Not CBool(inp_logic(intChoiceAxisNo))
		grp_inp_enable_1.Checked = inp_enable(intChoiceAxisNo)
		grp_inp_enable_0.Checked = Not CBool(inp_enable(intChoiceAxisNo))
		grp_LIMIT_Logic_1.Checked = LIMIT_Logic(intChoiceAxisNo)
		grp_LIMIT_Logic_0.Checked = Not CBool(LIMIT_Logic(intChoiceAxisNo))
		grp_el_enable_1.Checked = Soft_Limit_enable(intChoiceAxisNo)
		grp_el_enable_0.Checked = Not CBool(Soft_Limit_enable(intChoiceAxisNo))
		grp_org_logic_1.Checked = org_logic(intChoiceAxisNo)
		grp_org_logic_0.Checked = Not CBool(org_logic(intChoiceAxisNo))
		grp_EZ_logic_1.Checked = ez_logic(intChoiceAxisNo)
		grp_EZ_logic_0.Checked = Not CBool(ez_logic(intChoiceAxisNo))
		grp_ltc_logic_1.Checked = ltc_logic(intChoiceAxisNo)
		grp_ltc_logic_0.Checked = Not CBool(ltc_logic(intChoiceAxisNo))
		grp_ltc_src_1.Checked = ltc_src(intChoiceAxisNo)
		grp_ltc_src_0.Checked = Not CBool(ltc_src(intChoiceAxisNo))
		grp_pcs_logic_1.Checked = pcs_logic(intChoiceAxisNo)
		grp_pcs_logic_0.Checked = Not CBool(pcs_logic(intChoiceAxisNo))
		grp_erc_logic_1.Checked = erc_logic(intChoiceAxisNo)
		grp_erc_logic_0.Checked = Not CBool(erc_logic(intChoiceAxisNo))
		
		' Clearing all seven first means that when the stored width is outside 0 to 6, no button
		' is left checked from the previously shown axis.
		grp_ERC_Pulse_Width_0.Checked = False
		grp_ERC_Pulse_Width_1.Checked = False
		grp_ERC_Pulse_Width_2.Checked = False
		grp_ERC_Pulse_Width_3.Checked = False
		grp_ERC_Pulse_Width_4.Checked = False
		grp_ERC_Pulse_Width_5.Checked = False
		grp_ERC_Pulse_Width_6.Checked = False
		
		If ERC_Pulse_Width(intChoiceAxisNo) = 0 Then
			grp_ERC_Pulse_Width_0.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 1 Then 
			grp_ERC_Pulse_Width_1.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 2 Then 
			grp_ERC_Pulse_Width_2.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 3 Then 
			grp_ERC_Pulse_Width_3.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 4 Then 
			grp_ERC_Pulse_Width_4.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 5 Then 
			grp_ERC_Pulse_Width_5.Checked = True
		ElseIf ERC_Pulse_Width(intChoiceAxisNo) = 6 Then 
			grp_ERC_Pulse_Width_6.Checked = True
		End If
		
		grp_sd_logic_1.Checked = sd_logic(intChoiceAxisNo)
		grp_sd_logic_0.Checked = Not CBool(sd_logic(intChoiceAxisNo))
		grp_sd_enable_1.Checked = sd_enable(intChoiceAxisNo)
		grp_sd_enable_0.Checked = Not CBool(sd_enable(intChoiceAxisNo))
		grp_sd_mode_1.Checked = sd_mode(intChoiceAxisNo)
		grp_sd_mode_0.Checked = Not CBool(sd_mode(intChoiceAxisNo))
		grp_sd_latch_1.Checked = sd_latch(intChoiceAxisNo)
		grp_sd_latch_0.Checked = Not CBool(sd_latch(intChoiceAxisNo))
		set_Hardware_Limit_mode_1.Checked = Limit_mode(intChoiceAxisNo)
		set_Hardware_Limit_mode_0.Checked = Not CBool(Limit_mode(intChoiceAxisNo))
		
		' Only the 0 case is handled here: the group is disabled, and no line in this method
		' enables it again.
		If Soft_Limit_enable(intChoiceAxisNo) = 0 Then
			grp_set_Soft_Limit_mode.Enabled = False
		End If
		
		' Six pulse output modes, 0 to 5, use the same clear-then-check pattern, so a value
		' outside that range leaves none of them checked.
		grp_PLS_outmode_0.Checked = False
		grp_PLS_outmode_1.Checked = False
		grp_PLS_outmode_2.Checked = False
		grp_PLS_outmode_3.Checked = False
		grp_PLS_outmode_4.Checked = False
		grp_PLS_outmode_5.Checked = False
		
		If PLS_outmode(intChoiceAxisNo) = 0 Then
			grp_PLS_outmode_0.Checked = True
		ElseIf PLS_outmode(intChoiceAxisNo) = 1 Then 
			grp_PLS_outmode_1.Checked = True
		ElseIf PLS_outmode(intChoiceAxisNo) = 2 Then 
			grp_PLS_outmode_2.Checked = True
		ElseIf PLS_outmode(intChoiceAxisNo) = 3 Then 
			grp_PLS_outmode_3.Checked = True
		ElseIf PLS_outmode(intChoiceAxisNo) = 4 Then 
			grp_PLS_outmode_4.Checked = True
		ElseIf PLS_outmode(intChoiceAxisNo) = 5 Then 
			grp_PLS_outmode_5.Checked = True
		End If
		
		grp_Feedback_Src_1.Checked = Feedback_Src(intChoiceAxisNo)
		grp_Feedback_Src_0.Checked = Not CBool(Feedback_Src(intChoiceAxisNo))
		
		' CStr gives the number without the leading space that Str adds for non-negative values.
		set_soft_PLUS_Limit.Text = CStr(PLUS_Limit(intChoiceAxisNo))
		set_soft_NEG_Limit.Text = CStr(NEG_Limit(intChoiceAxisNo))
		
		' Unlike the groups above, these buttons are not cleared first, so a value outside 0 to 2
		' leaves the buttons as they already were.
		If Soft_Limit_mode(intChoiceAxisNo) = 0 Then
			set_Soft_Limit_mode_0.Checked = True
		ElseIf Soft_Limit_mode(intChoiceAxisNo) = 1 Then 
			set_Soft_Limit_mode_1.Checked = True
		ElseIf Soft_Limit_mode(intChoiceAxisNo) = 2 Then 
			set_Soft_Limit_mode_2.Checked = True
		End If
		
		' The pin selections are stored per card, so they are indexed by intChoiceCardNo rather
		' than by the axis number. A value outside 0 to 3 neither checks nor clears any button.
		If PIN23(intChoiceCardNo) = 0 Then
			grp_pin23_Select_0.Checked = True
		ElseIf PIN23(intChoiceCardNo) = 1 Then 
			grp_pin23_Select_1.Checked = True
		ElseIf PIN23(intChoiceCardNo) = 2 Then 
			grp_pin23_Select_2.Checked = True
		ElseIf PIN23(intChoiceCardNo) = 3 Then 
			grp_pin23_Select_3.Checked = True
		End If
		
		If PIN57(intChoiceCardNo) = 0 Then
			grp_pin57_Select_0.Checked = True
		ElseIf PIN57(intChoiceCardNo) = 1 Then 
			grp_pin57_Select_1.Checked = True
		ElseIf PIN57(intChoiceCardNo) = 2 Then 
			grp_pin57_Select_2.Checked = True
		ElseIf PIN57(intChoiceCardNo) = 3 Then 
			grp_pin57_Select_3.Checked = True
		End If
		
		' Four pulse input modes, 0 to 3; because all four are cleared first, an out-of-range
		' value leaves none checked.
		grp_PLS_Iptmode_0.Checked = False
		grp_PLS_Iptmode_1.Checked = False
		grp_PLS_Iptmode_2.Checked = False
		grp_PLS_Iptmode_3.Checked = False
		
		If PLS_Iptmode(intChoiceAxisNo) = 0 Then
			grp_PLS_Iptmode_0.Checked = True
		ElseIf PLS_Iptmode(intChoiceAxisNo) = 1 Then 
			grp_PLS_Iptmode_1.Checked = True
		ElseIf PLS_Iptmode(intChoiceAxisNo) = 2 Then 
			grp_PLS_Iptmode_2.Checked = True
		ElseIf PLS_Iptmode(intChoiceAxisNo) = 3 Then 
			grp_PLS_Iptmode_3.Checked = True
		End If
		
		grp_PLS_logic_1.Checked = PLS_logic(intChoiceAxisNo)
		grp_PLS_logic_0.Checked = Not CBool(PLS_logic(intChoiceAxisNo))
		
		' Str puts a leading space before a non-negative number, so a ratio of 2 shows as " 2".
		txt_move_ratio.Text = Str(move_ratio(intChoiceAxisNo))
		
		' check1_flag is 1 only while the interrupt checkboxes are set from int_factor, and
		' returns to 0 afterwards. Checkbox n maps to masks 1, 2, 4, 16, 32, 64, 128, 1024, 2048,
		' 4096, 16384, 32768 and 65536 in turn. Masks 8, 256, 512 and 8192 have no checkbox. For
		' example, int_factor 17 (1 + 16) checks boxes 0 and 3 only.
		check1_flag = 1
		
		' int_factor
		If (int_factor(intChoiceAxisNo) And 1) > &H0S Then
			' Each test masks one bit and compares the result with the Short zero literal &H0S, so
			' a box is checked exactly when its bit is set. Every box is set one way or the other,
			' so no check state is carried over from the previous axis.
			grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 2) > &H0S Then
			grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 4) > &H0S Then
			grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 16) > &H0S Then
			grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 32) > &H0S Then
			grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 64) > &H0S Then
			grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 128) > &H0S Then
			grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 1024) > &H0S Then
			grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 2048) > &H0S Then
			grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 4096) > &H0S Then
			grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 16384) > &H0S Then
			grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 32768) > &H0S Then
			grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		If (int_factor(intChoiceAxisNo) And 65536) > &H0S Then
			grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		check1_flag = 0
		
		' Str adds a leading space here too, so card 0 shows as "Card no : Card  0" with two
		' spaces.
		Configurate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
		Configurate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
		
	End Sub
	
	''' <summary>
	''' Advances the selected card, then refreshes the controls and the card information. The order
	''' matters because DisplayData reads intChoiceCardNo, which must already hold the new card.
	''' </summary>
	Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
		NextChoiceCardNo(CARDS_PCI_8102_Status)
		DisplayData()
		DisplayCardInfo()
	End Sub
	
	''' <summary>
	''' Advances the selected axis first, so that DisplayData and DisplayCardInfo read the new
	''' intChoiceAxisNo.
	''' </summary>
	Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
		NextCoiceAxisNo(CARDS_PCI_8102_Status)
		DisplayData()
		DisplayCardInfo()
	End Sub
	
	''' <summary>
	''' Load_Config02 runs before DisplayData so the arrays hold the values to show. IsInitializing
	''' is set True only after that, so the handlers below ignore the Checked assignments made by
	''' the first DisplayData instead of calling the B_8102_set_ routines.
	''' </summary>
	Private Sub Config02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call Load_Config02()
		Call DisplayData()
		' Once this is True, every Checked change reaches the handlers, including the changes
		' DisplayData makes on a later card or axis switch.
		DefInstance.IsInitializing = True
	End Sub
	
	''' <summary>
	''' A radio button that becomes unchecked also raises CheckedChanged. The sender.Checked test
	''' lets only the newly checked button write its value, so each choice leads to one
	''' B_8102_set_alm call.
	''' </summary>
	Private Sub grp_alm_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		' sender is typed Object, so sender.Checked is a late-bound property read, which Option
		' Strict Off permits.
		If sender.Checked Then
			alm_logic(intChoiceAxisNo) = 0
			' Both alarm values travel in one call, so alm_mode is re-sent unchanged from the
			' array. The array is written first so that the call carries the new alm_logic.
			Call B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_alm_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			alm_logic(intChoiceAxisNo) = 1
			Call B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Follows the alarm-logic pattern, but changes alm_mode and re-sends the stored alm_logic.
	''' </summary>
	Private Sub grp_alm_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			alm_mode(intChoiceAxisNo) = 0
			Call B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_alm_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			alm_mode(intChoiceAxisNo) = 1
			Call B_8102_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The in-position call takes enable before logic, the reverse of the alarm call's
	''' logic-then-mode order, so argument order matters when editing these lines.
	''' </summary>
	Private Sub grp_inp_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			inp_logic(intChoiceAxisNo) = 0
			Call B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_inp_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			inp_logic(intChoiceAxisNo) = 1
			Call B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_inp_enable_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			inp_enable(intChoiceAxisNo) = 0
			Call B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_inp_enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			inp_enable(intChoiceAxisNo) = 1
			Call B_8102_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The ERC logic is sent together with the stored pulse width, so only the logic changes.
	''' </summary>
	Private Sub grp_erc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 0
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_erc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			erc_logic(intChoiceAxisNo) = 1
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' Each pulse-width button stores its index, 0 to 6, and passes the same number as a literal,
	''' which equals the array value just written.
	''' </summary>
	Private Sub grp_ERC_Pulse_Width_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 0
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 1
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 2
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 3
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 4
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_5.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 5
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5)
		End If
	End Sub
	
	Private Sub grp_ERC_Pulse_Width_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_6.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ERC_Pulse_Width(intChoiceAxisNo) = 6
			Call B_8102_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6)
		End If
	End Sub
	
	''' <summary>
	''' The limit-logic call takes only the axis and this one value, so no other stored setting is
	''' re-sent.
	''' </summary>
	Private Sub grp_LIMIT_Logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			LIMIT_Logic(intChoiceAxisNo) = 0
			Call B_8102_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_LIMIT_Logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			LIMIT_Logic(intChoiceAxisNo) = 1
			Call B_8102_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The home configuration call carries five stored values. Home_mode, ez_count and ERC_Out are
	''' not edited in this file and are re-sent as they are, so they must already hold the values
	''' wanted for this axis.
	''' </summary>
	Private Sub grp_org_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 0
			Call B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_org_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			org_logic(intChoiceAxisNo) = 1
			Call B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' EZ logic shares the home-configuration call, so changing it also re-sends the stored
	''' org_logic and the other home values.
	''' </summary>
	Private Sub grp_EZ_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 0
			Call B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub grp_EZ_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			ez_logic(intChoiceAxisNo) = 1
			Call B_8102_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
		End If
	End Sub
	
	''' <summary>
	''' The SD call takes logic, latch and mode in that order, which differs from the order
	''' DisplayData shows them in (logic, enable, mode, latch). sd_enable is not part of this call.
	''' </summary>
	Private Sub grp_sd_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			sd_logic(intChoiceAxisNo) = 0
			Call B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
		End If
	End Sub
End Class
