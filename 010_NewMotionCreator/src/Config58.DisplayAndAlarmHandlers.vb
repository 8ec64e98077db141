' Keeps one axis of the 8158 motion card in step with per-axis setting arrays indexed by
' intChoiceAxisNo. Config8158 writes every stored entry for the selected axis to the card.
' DisplayData copies the same entries into the form's radio buttons, check boxes and text boxes.
' The CheckedChanged handlers work the other way: each stores the clicked option in its array and
' sends only that group's card call. Load fills the arrays and the display before it sets
' DefInstance.IsInitializing, and the handlers do nothing until that flag is True, so the first
' display does not write to the card.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Convert

Partial Friend Class Config58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pushes the whole stored configuration of the selected axis to the card, one library call per
    ''' setting group, reading each value from its array at index intChoiceAxisNo. Calls that take
    ''' several settings (SD, ERC, home, alarm, INP) receive all of them together, so every array
    ''' involved must already hold a valid value for this axis before this runs.
    ''' </summary>
    Public Sub Config8158()
        'Config8158卡及軸
        B_8158_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        B_8158_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        B_8158_enable_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo))
        B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        B_8158_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        ' The GPIO input call is addressed by card number plus the axis position within that card,
        ' taken as intChoiceAxisNo Mod 8; for example, axis 11 gives position 3.
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
        B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        B_8158_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
        B_8158_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        ' The soft limit positions are loaded before the enable or disable decision below, so
        ' enabling works from the positions just written.
        B_8158_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))
        B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        B_8158_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        B_8158_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))
        ' The pulse input mode and its logic travel in one call, so changing either one means
        ' resending both.
        B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))

        ' int_factor goes to the card as the whole bit mask; DisplayData shows some of the same
        ' bits as check boxes.
        B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

        ' Soft_Limit_enable chooses between enabling with the stored Soft_Limit_mode and disabling
        ' outright; the mode value is not sent when soft limits are disabled.
        If Soft_Limit_enable(intChoiceAxisNo) Then
            B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        Else
            B_8158_disable_soft_limit(intChoiceAxisNo)
        End If


    End Sub
    ''' <summary>
    ''' Redraws every control from the selected axis's array entries without calling the card.
    ''' Setting Checked raises the CheckedChanged handlers. Before Load sets
    ''' DefInstance.IsInitializing they return at once, but after that (for example after Next_Axis)
    ''' each newly checked option stores the value it already shows and resends its card call.
    ''' </summary>
    Private Sub DisplayData()

        ' With Option Strict Off, the stored number converts to Boolean, so any nonzero value
        ' checks the _1 option and the Not CBool form checks _0 only for zero; every two-option
        ' pair below follows this pattern.
        grp_alm_logic_1.Checked = (alm_logic(intChoiceAxisNo))
        grp_alm_logic_0.Checked = Not CBool(alm_logic(intChoiceAxisNo))

        grp_alm_mode_1.Checked = (alm_mode(intChoiceAxisNo))
        grp_alm_mode_0.Checked = Not CBool(alm_mode(intChoiceAxisNo))

        grp_inp_logic_1.Checked = (inp_logic(intChoiceAxisNo))
        grp_inp_logic_0.Checked = Not CBool(inp_logic(intChoiceAxisNo))

        grp_inp_enable_1.Checked = (inp_enable(intChoiceAxisNo))
        grp_inp_enable_0.Checked = Not CBool(inp_enable(intChoiceAxisNo))


        grp_LIMIT_Logic_1.Checked = (LIMIT_Logic(intChoiceAxisNo))
        grp_LIMIT_Logic_0.Checked = Not CBool(LIMIT_Logic(intChoiceAxisNo))

        grp_el_enable_1.Checked = (Soft_Limit_enable(intChoiceAxisNo))
        grp_el_enable_0.Checked = Not CBool(Soft_Limit_enable(intChoiceAxisNo))

        grp_org_logic_1.Checked = (org_logic(intChoiceAxisNo))
        grp_org_logic_0.Checked = Not CBool(org_logic(intChoiceAxisNo))


        grp_EZ_logic_1.Checked = (ez_logic(intChoiceAxisNo))
        grp_EZ_logic_0.Checked = Not CBool(ez_logic(intChoiceAxisNo))


        grp_ltc_logic_1.Checked = (ltc_logic(intChoiceAxisNo))
        grp_ltc_logic_0.Checked = Not CBool(ltc_logic(intChoiceAxisNo))

        grp_ltc_src_1.Checked = (ltc_src(intChoiceAxisNo))
        grp_ltc_src_0.Checked = Not CBool(ltc_src(intChoiceAxisNo))

        grp_pcs_logic_1.Checked = (pcs_logic(intChoiceAxisNo))
        grp_pcs_logic_0.Checked = Not CBool(pcs_logic(intChoiceAxisNo))

        grp_erc_logic_1.Checked = (erc_logic(intChoiceAxisNo))
        grp_erc_logic_0.Checked = Not CBool(erc_logic(intChoiceAxisNo))

        grp_gpio_logic_1.Checked = (gpio_logic(intChoiceAxisNo))
        grp_gpio_logic_0.Checked = Not CBool(gpio_logic(intChoiceAxisNo))

        ' Multi-valued settings clear every option first, then check the one that matches the
        ' stored value; a value outside 0 to 3 leaves all ERC mode options unchecked.
        grp_erc_mode_0.Checked = False
        grp_erc_mode_1.Checked = False
        grp_erc_mode_2.Checked = False
        grp_erc_mode_3.Checked = False

        If erc_mode(intChoiceAxisNo) = 0 Then
            grp_erc_mode_0.Checked = True
        ElseIf erc_mode(intChoiceAxisNo) = 1 Then
            grp_erc_mode_1.Checked = True
        ElseIf erc_mode(intChoiceAxisNo) = 2 Then
            grp_erc_mode_2.Checked = True
        ElseIf erc_mode(intChoiceAxisNo) = 3 Then
            grp_erc_mode_3.Checked = True
        End If

        ' The seven pulse-width choices, 0 to 6, use the same clear-then-pick pattern, so any
        ' other value shows no width selected.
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


        ' The hardware limit mode uses the same nonzero/zero pairing, although its option names
        ' start with set_Hardware_Limit_mode rather than grp_.
        set_Hardware_Limit_mode_1.Checked = (Limit_mode(intChoiceAxisNo))
        set_Hardware_Limit_mode_0.Checked = Not CBool(Limit_mode(intChoiceAxisNo))

        ' The soft limit mode group is disabled while soft limits are off; this method sets
        ' Enabled only to False.
        If Soft_Limit_enable(intChoiceAxisNo) = False Then grp_set_Soft_Limit_mode.Enabled = False

        grp_sd_logic_1.Checked = (sd_logic(intChoiceAxisNo))
        grp_sd_logic_0.Checked = Not CBool(sd_logic(intChoiceAxisNo))

        grp_sd_enable_1.Checked = (sd_enable(intChoiceAxisNo))
        grp_sd_enable_0.Checked = Not CBool(sd_enable(intChoiceAxisNo))

        grp_sd_mode_1.Checked = (sd_mode(intChoiceAxisNo))
        grp_sd_mode_0.Checked = Not CBool(sd_mode(intChoiceAxisNo))

        grp_sd_latch_1.Checked = (sd_latch(intChoiceAxisNo))
        grp_sd_latch_0.Checked = Not CBool(sd_latch(intChoiceAxisNo))

        ' The eight pulse output modes, 0 to 7, use the clear-then-pick pattern.
        grp_PLS_outmode_0.Checked = False
        grp_PLS_outmode_1.Checked = False
        grp_PLS_outmode_2.Checked = False
        grp_PLS_outmode_3.Checked = False
        grp_PLS_outmode_4.Checked = False
        grp_PLS_outmode_5.Checked = False
        grp_PLS_outmode_6.Checked = False
        grp_PLS_outmode_7.Checked = False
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
        ElseIf PLS_outmode(intChoiceAxisNo) = 6 Then
            grp_PLS_outmode_6.Checked = True
        ElseIf PLS_outmode(intChoiceAxisNo) = 7 Then
            grp_PLS_outmode_7.Checked = True
        End If


        grp_Feedback_Src_1.Checked = (Feedback_Src(intChoiceAxisNo))
        grp_Feedback_Src_0.Checked = Not CBool(Feedback_Src(intChoiceAxisNo))

        ' CStr gives the soft limit positions without the leading space that Str would add.
        set_soft_PLUS_Limit.Text = CStr(PLUS_Limit(intChoiceAxisNo))
        set_soft_NEG_Limit.Text = CStr(NEG_Limit(intChoiceAxisNo))
        ' Unlike the groups above, the soft limit mode options are not cleared first; only the
        ' values 0, 1 and 2 check an option, so any other value leaves the previous selection
        ' showing.
        If Soft_Limit_mode(intChoiceAxisNo) = 0 Then set_Soft_Limit_mode_0.Checked = True
        If Soft_Limit_mode(intChoiceAxisNo) = 1 Then set_Soft_Limit_mode_1.Checked = True
        If Soft_Limit_mode(intChoiceAxisNo) = 2 Then set_Soft_Limit_mode_2.Checked = True

        ' PIN23 picks one of six GPIO input options, 0 to 5, and as with the soft limit mode the
        ' options are not cleared beforehand.
        If (PIN23(intChoiceAxisNo) = 0) Then
            Set_gpio_input_0.Checked = True
        ElseIf (PIN23(intChoiceAxisNo) = 1) Then
            Set_gpio_input_1.Checked = True
        ElseIf (PIN23(intChoiceAxisNo) = 2) Then
            Set_gpio_input_2.Checked = True
        ElseIf (PIN23(intChoiceAxisNo) = 3) Then
            Set_gpio_input_3.Checked = True
        ElseIf (PIN23(intChoiceAxisNo) = 4) Then
            Set_gpio_input_4.Checked = True
        ElseIf (PIN23(intChoiceAxisNo) = 5) Then
            Set_gpio_input_5.Checked = True
        End If

        ' The four pulse input modes, 0 to 3, use the clear-then-pick pattern.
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

        grp_PLS_logic_1.Checked = (PLS_logic(intChoiceAxisNo))
        grp_PLS_logic_0.Checked = Not CBool(PLS_logic(intChoiceAxisNo))

        ' Str puts a leading space before non-negative numbers, so a ratio of 1 shows as " 1" in
        ' the text box.
        txt_move_ratio.Text = Str(move_ratio(intChoiceAxisNo))

        ''start of 0.41 complete
        check1_flag = 1
        ' Each check box mirrors one bit of the interrupt factor mask, tested with And, while
        ' check1_flag is held at 1 and then returned to 0 after the last box. The bits read are 1,
        ' 2, 4, 16, 32, 64, 128, 1024, 2048, 4096, 16384, 32768 and 65536, in box order, so bits
        ' 8, 256, 512 and 8192 have no box. For example, int_factor 33 (32 + 1) checks boxes 0 and
        ' 4 and clears the rest.
        If (int_factor(intChoiceAxisNo) And 1) > 0 Then
            '---(CH_motion or CH_BUSY or CH_driver or CH_timer1 or CH_timer2 or CH_timer3)
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 2) > 0 Then
            '---(CH_cmp or CH_ltc or CH_sd or CH_don or CH_dsp_err or CH_fe)
            grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 4) > 0 Then
            grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Bit 8 is skipped, so box 3 reads bit 16.
        If (int_factor(intChoiceAxisNo) And 16) > 0 Then
            grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 32) > 0 Then
            grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 64) > 0 Then
            grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 128) > 0 Then
            grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Bits 256 and 512 are skipped, so box 7 reads bit 1024.
        If (int_factor(intChoiceAxisNo) And 1024) > 0 Then
            grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 2048) > 0 Then
            grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (int_factor(intChoiceAxisNo) And 4096) > 0 Then
            grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Bit 8192 is skipped, so box 10 reads bit 16384.
        If (int_factor(intChoiceAxisNo) And 16384) > 0 Then
            grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        '#####################################################################################       
        If (int_factor(intChoiceAxisNo) And 32768) > 0 Then
            grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And 65536) > 0 Then
            grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        '########################################################################################

        check1_flag = 0
        'end of 0.41 complete

        Configurate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
        ' Str again adds a leading space, so axis 2 shows as "Axis no : Axis  2" with two spaces,
        ' and the card label above behaves the same way.
        Configurate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)

    End Sub

    ''' <summary>
    ''' Moves the card selection using the card status table, then redraws the controls and the card
    ''' information for the new selection; the redraw goes through DisplayData, so the note there
    ''' about handlers firing applies.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
        NextChoiceCardNo(CARDS_PCI_8158_Status)
        DisplayData()
        DisplayCardInfo()
    End Sub

    ''' <summary>
    ''' Moves the axis selection the same way, then redraws from the new axis's array entries, which
    ''' can resend that axis's checked options to the card.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
        NextCoiceAxisNo(CARDS_PCI_8158_Status)
        DisplayData()
        DisplayCardInfo()
    End Sub

    ''' <summary>
    ''' Load_Config58 runs before DisplayData so the arrays hold values to show.
    ''' DefInstance.IsInitializing is set to True only afterwards, which keeps the Checked changes
    ''' from this first display away from the card.
    ''' </summary>
    Private Sub Config58_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Load_Config58()
        Call DisplayData()
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' This pattern holds for every handler below. It returns at once until
    ''' DefInstance.IsInitializing is True, and acts only for the option that becomes checked,
    ''' because the option being unchecked raises the event too. It then stores the option's value
    ''' in the selected axis's array and sends the card call for that group.
    ''' </summary>
    Private Sub grp_alm_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        ' sender is an Object; with Option Strict Off, Checked is resolved at run time.
        If sender.Checked Then
            alm_logic(intChoiceAxisNo) = 0
            ' set_alm takes logic and mode together, so the unchanged mode is resent from its
            ' array along with the new logic.
            B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_alm_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            alm_logic(intChoiceAxisNo) = 1
            B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_alm_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_mode_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            alm_mode(intChoiceAxisNo) = 0
            ' Here the stored logic is resent unchanged along with the new mode.
            B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_alm_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_mode_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            alm_mode(intChoiceAxisNo) = 1
            B_8158_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_inp_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            inp_logic(intChoiceAxisNo) = 0
            ' set_inp takes enable and logic together, so the stored enable value is sent along
            ' with the new logic.
            B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_inp_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            inp_logic(intChoiceAxisNo) = 1
            B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If

    End Sub

    Private Sub grp_inp_enable_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            inp_enable(intChoiceAxisNo) = 0
            ' The stored logic is sent along with the new enable value.
            B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_inp_enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_enable_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If

        If sender.Checked Then
            inp_enable(intChoiceAxisNo) = 1
            B_8158_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' Unlike the handlers above, this one has no Handles clause, so it runs only when attached to
    ''' an event with AddHandler.
    ''' </summary>
    Private Sub grp_erc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            erc_logic(intChoiceAxisNo) = 0
            ' set_erc takes logic, pulse width and mode together, so width and mode are resent
            ' unchanged from their arrays.
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_erc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            erc_logic(intChoiceAxisNo) = 1
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' The pulse width handlers pass the width as a literal equal to the value just stored,
    ''' together with the stored ERC logic and mode. Like the ERC logic handlers, they have no
    ''' Handles clause.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 0
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 1
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 2
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 3
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 4
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 5
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5, erc_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Width 6 is the last of the seven options that DisplayData can show.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 6
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6, erc_mode(intChoiceAxisNo))
        End If
    End Sub

End Class
