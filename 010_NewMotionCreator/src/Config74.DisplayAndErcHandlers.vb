' Shows and edits the per-axis I/O and signal settings of the currently selected card and axis on
' a Windows Forms dialog. DisplayData copies the module-level arrays indexed by intChoiceAxisNo
' into radio buttons and text boxes. The card and axis buttons move the selection first and then
' call DisplayData, so the form always reflects the newly chosen axis. Each CheckedChanged handler
' writes one value back into its array and resends the whole related group of settings to the card
' through a B_8174_set_* call. The handlers read eventSender.Checked late-bound, which compiles
' only because Option Strict is Off.
Option Strict Off
Option Explicit On
Partial Friend Class Config74
    Inherits System.Windows.Forms.Form

#Region "DisplayData"
    ''' <summary>
    ''' Fills every option control from the arrays at index intChoiceAxisNo and takes no parameters,
    ''' so intChoiceAxisNo (and intChoiceCardNo for the label) must already hold the wanted
    ''' selection before it is called.
    ''' </summary>
    Private Sub DisplayData()
        ' Two-state settings use a button pair: any nonzero value checks the _1 button and only
        ' exactly 0 checks the _0 button. For example, a stored value of 2 still shows as _1.
        grp_alm_logic_1.Checked = alm_logic(intChoiceAxisNo) <> 0
        grp_alm_logic_0.Checked = alm_logic(intChoiceAxisNo) = 0

        ' Each Checked assignment that changes a button's state raises that button's
        ' CheckedChanged handler below, which may write the same value back and resend it to the
        ' card.
        grp_alm_mode_1.Checked = alm_mode(intChoiceAxisNo) <> 0
        grp_alm_mode_0.Checked = alm_mode(intChoiceAxisNo) = 0

        grp_inp_logic_1.Checked = inp_logic(intChoiceAxisNo) <> 0
        grp_inp_logic_0.Checked = inp_logic(intChoiceAxisNo) = 0

        grp_inp_enable_1.Checked = inp_enable(intChoiceAxisNo) <> 0
        grp_inp_enable_0.Checked = inp_enable(intChoiceAxisNo) = 0

        grp_LIMIT_Logic_1.Checked = LIMIT_Logic(intChoiceAxisNo) <> 0
        grp_LIMIT_Logic_0.Checked = LIMIT_Logic(intChoiceAxisNo) = 0

        ' The grp_el_enable pair is driven by Soft_Limit_enable, not by an array with a matching
        ' name.
        grp_el_enable_1.Checked = Soft_Limit_enable(intChoiceAxisNo) <> 0
        grp_el_enable_0.Checked = Soft_Limit_enable(intChoiceAxisNo) = 0


        grp_org_logic_1.Checked = org_logic(intChoiceAxisNo) <> 0
        grp_org_logic_0.Checked = org_logic(intChoiceAxisNo) = 0

        grp_EZ_logic_1.Checked = ez_logic(intChoiceAxisNo) <> 0
        grp_EZ_logic_0.Checked = ez_logic(intChoiceAxisNo) = 0

        grp_ltc_logic_1.Checked = ltc_logic(intChoiceAxisNo) <> 0
        grp_ltc_logic_0.Checked = ltc_logic(intChoiceAxisNo) = 0
        grp_ltc_src_1.Checked = ltc_src(intChoiceAxisNo) <> 0
        grp_ltc_src_0.Checked = ltc_src(intChoiceAxisNo) = 0
        grp_pcs_logic_1.Checked = pcs_logic(intChoiceAxisNo) <> 0
        grp_pcs_logic_0.Checked = pcs_logic(intChoiceAxisNo) = 0

        grp_erc_logic_1.Checked = erc_logic(intChoiceAxisNo) <> 0
        grp_erc_logic_0.Checked = erc_logic(intChoiceAxisNo) = 0
        grp_gpio_logic_1.Checked = gpio_logic(intChoiceAxisNo) <> 0
        grp_gpio_logic_0.Checked = gpio_logic(intChoiceAxisNo) = 0
        ' Four-way setting: every button is cleared first, then only the one equal to the stored
        ' value is checked. A value outside 0 to 3 therefore leaves all four unchecked.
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

        ' Same clear-then-set pattern for pulse-width codes 0 to 6. Any other stored code leaves
        ' the group with nothing selected.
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


        ' The hardware limit mode pair uses the set_ prefix rather than grp_, but follows the same
        ' nonzero/zero rule.
        set_Hardware_Limit_mode_1.Checked = Limit_mode(intChoiceAxisNo) <> 0
        set_Hardware_Limit_mode_0.Checked = Limit_mode(intChoiceAxisNo) = 0
        ' This method only ever turns the soft-limit mode group off, when soft limits are
        ' disabled. It never sets Enabled back to True.
        If Soft_Limit_enable(intChoiceAxisNo) = 0 Then
            grp_set_Soft_Limit_mode.Enabled = False
        End If

        grp_sd_logic_1.Checked = sd_logic(intChoiceAxisNo) <> 0
        grp_sd_logic_0.Checked = sd_logic(intChoiceAxisNo) = 0
        grp_sd_enable_1.Checked = sd_enable(intChoiceAxisNo) <> 0
        grp_sd_enable_0.Checked = sd_enable(intChoiceAxisNo) = 0

        grp_sd_mode_1.Checked = sd_mode(intChoiceAxisNo) <> 0
        grp_sd_mode_0.Checked = sd_mode(intChoiceAxisNo) = 0

        grp_sd_latch_1.Checked = sd_latch(intChoiceAxisNo) <> 0
        grp_sd_latch_0.Checked = sd_latch(intChoiceAxisNo) = 0

        ' Same clear-then-set pattern, for values 0 to 7.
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

        grp_Feedback_Src_1.Checked = Feedback_Src(intChoiceAxisNo) <> 0
        grp_Feedback_Src_0.Checked = Feedback_Src(intChoiceAxisNo) = 0

        ' CStr formats using the current culture and adds no leading space, unlike the Str calls
        ' used further down.
        set_soft_PLUS_Limit.Text = CStr(PLUS_Limit(intChoiceAxisNo))
        set_soft_NEG_Limit.Text = CStr(NEG_Limit(intChoiceAxisNo))


        ' Unlike the groups above, these buttons are not cleared first. A value outside 0 to 2
        ' checks nothing here, so whatever was checked before stays as it was.
        If Soft_Limit_mode(intChoiceAxisNo) = 0 Then
            set_Soft_Limit_mode_0.Checked = True
        ElseIf Soft_Limit_mode(intChoiceAxisNo) = 1 Then
            set_Soft_Limit_mode_1.Checked = True
        ElseIf Soft_Limit_mode(intChoiceAxisNo) = 2 Then
            set_Soft_Limit_mode_2.Checked = True
        End If

        ' PIN23 selects one of six GPIO input buttons for the codes 0 to 5, again without clearing
        ' the others first.
        If PIN23(intChoiceAxisNo) = 0 Then
            Set_gpio_input_0.Checked = True
        ElseIf PIN23(intChoiceAxisNo) = 1 Then
            Set_gpio_input_1.Checked = True
        ElseIf PIN23(intChoiceAxisNo) = 2 Then
            Set_gpio_input_2.Checked = True
        ElseIf PIN23(intChoiceAxisNo) = 3 Then
            Set_gpio_input_3.Checked = True
        ElseIf PIN23(intChoiceAxisNo) = 4 Then
            Set_gpio_input_4.Checked = True
        ElseIf PIN23(intChoiceAxisNo) = 5 Then
            Set_gpio_input_5.Checked = True
        End If

        ' Pulse input mode uses the full clear-then-set pattern over the codes 0 to 3.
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
        grp_PLS_logic_1.Checked = PLS_logic(intChoiceAxisNo) <> 0
        grp_PLS_logic_0.Checked = PLS_logic(intChoiceAxisNo) = 0

        ' Str always uses a period as the decimal separator and puts a leading space before
        ' non-negative numbers, so 1.5 shows as " 1.5".
        txt_move_ratio.Text = Str(move_ratio(intChoiceAxisNo))
        check1_flag = 1
        check1_flag = 0
        ' Because Str adds a leading space, card 1 shows as "Card no : Card  1", with two spaces
        ' before the number.
        Configurate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
        Configurate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
    End Sub
#End Region

#Region "控制卡上一張下一張掣"
    ''' <summary>
    ''' The card number must advance before the refresh. DisplayData and DisplayCardInfo both read
    ''' the updated selection, so calling them first would show the old card.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        NextChoiceCardNo(CARDS_PCI_8174_Status)
        DisplayData()
        DisplayCardInfo()

    End Sub
    ''' <summary>
    ''' Same order for the axis: move the selection, then redraw the per-axis settings and the card
    ''' information.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
        NextCoiceAxisNo(CARDS_PCI_8174_Status)
        DisplayData()
        DisplayCardInfo()
    End Sub
#End Region

#Region "set_alm"
    ''' <summary>
    ''' The handler does work only while DefInstance.IsInitializing is True and returns at once
    ''' otherwise. This same guard opens every handler in this file.
    ''' </summary>
    Private Sub grp_alm_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CheckedChanged fires for the button being cleared as well as the one being set. Acting
        ' only when Checked is True makes exactly one handler per pair update the array and the
        ' card.
        If eventSender.Checked Then

            alm_logic(intChoiceAxisNo) = 0
            ' The alarm logic and alarm mode always travel together, so changing either one
            ' resends both current values for the axis.
            B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_alm_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            alm_logic(intChoiceAxisNo) = 1
            B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))

        End If
    End Sub

    ''' <summary>
    ''' The alarm mode handlers mirror the logic handlers: they store the new mode and resend it
    ''' together with the stored logic.
    ''' </summary>
    Private Sub grp_alm_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            alm_mode(intChoiceAxisNo) = 0
            B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))


        End If
    End Sub

    Private Sub grp_alm_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            alm_mode(intChoiceAxisNo) = 1
            B_8174_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))

        End If
    End Sub
#End Region

#Region "設定inp_enable及inp_logic參數"
    ''' <summary>
    ''' The in-position settings are sent as enable first, then logic, the reverse of the order in
    ''' which the _logic handlers change them.
    ''' </summary>
    Private Sub grp_inp_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            inp_logic(intChoiceAxisNo) = 0
            ' Passes the axis's current inp_enable unchanged, so only the logic bit differs from
            ' what the card held before.
            B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_inp_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            inp_logic(intChoiceAxisNo) = 1
            B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))

        End If
    End Sub

    ''' <summary>
    ''' The enable handlers store the new flag and resend it together with the stored inp_logic.
    ''' </summary>
    Private Sub grp_inp_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_enable_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            inp_enable(intChoiceAxisNo) = 0
            B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_inp_enable_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_enable_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            inp_enable(intChoiceAxisNo) = 1
            B_8174_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))

        End If
    End Sub
#End Region

#Region "Error Recovery Contorl"
    ''' <summary>
    ''' The error recovery (ERC) output takes three values at once: logic, pulse-width code and
    ''' mode. Each handler in the three ERC regions changes one of them and resends all three.
    ''' </summary>
    Private Sub grp_erc_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_logic(intChoiceAxisNo) = 0
            ' Pulse width and mode are read from the arrays, so they must already hold valid
            ' values for this axis before the logic is changed.
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_erc_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_logic(intChoiceAxisNo) = 1
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))

        End If
    End Sub
#End Region

#Region "設定erc_Pulse_Width參數"
    ''' <summary>
    ''' The pulse-width handlers pass the code as a literal that matches the value just stored, so
    ''' the array and the card receive the same number.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 0
            ' The logic and mode arguments come from the arrays, so choosing a width leaves the
            ' other two ERC settings as they were.
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 0, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 1
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 1, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 2
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 2, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 3
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 3, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 4
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 4, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_5_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_5.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 5
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 5, erc_mode(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_6_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_ERC_Pulse_Width_6.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ERC_Pulse_Width(intChoiceAxisNo) = 6
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), 6, erc_mode(intChoiceAxisNo))

        End If
    End Sub
#End Region

#Region "設定Error Recovery Mode"
    ''' <summary>
    ''' The mode handlers follow the same pattern: they store the mode code 0 to 3 and pass the same
    ''' literal along with the stored logic and pulse width.
    ''' </summary>
    Private Sub grp_erc_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_mode_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_mode(intChoiceAxisNo) = 0
            ' The pulse width comes from ERC_Pulse_Width, so a width picked earlier for this axis
            ' is kept when the mode changes.
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 0)

        End If
    End Sub

    Private Sub grp_erc_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_mode_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_mode(intChoiceAxisNo) = 1
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 1)

        End If
    End Sub

    Private Sub grp_erc_mode_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_mode_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_mode(intChoiceAxisNo) = 2
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 2)

        End If
    End Sub

    Private Sub grp_erc_mode_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_erc_mode_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            erc_mode(intChoiceAxisNo) = 3
            B_8174_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 3)

        End If
    End Sub
#End Region

#Region "設定數位IO參數"

    ''' <summary>
    ''' The limit logic goes to the card on its own, as a single value per axis.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_LIMIT_Logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            LIMIT_Logic(intChoiceAxisNo) = 0
            B_8174_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))

        End If
    End Sub

    Private Sub grp_LIMIT_Logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_LIMIT_Logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            LIMIT_Logic(intChoiceAxisNo) = 1
            B_8174_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))

        End If
    End Sub

    ''' <summary>
    ''' The origin logic is part of the home configuration, so changing it resends all five home
    ''' values: Home_mode, org_logic, ez_logic, ez_count and ERC_Out.
    ''' </summary>
    Private Sub grp_org_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_org_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            org_logic(intChoiceAxisNo) = 0
            ' ERC_Out and ez_count are separate from the ERC arrays used above. They are read here
            ' as they stand, so the home setup keeps its own ERC output setting.
            B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_org_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_org_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            org_logic(intChoiceAxisNo) = 1
            B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' The EZ logic shares the same home configuration call, so it also resends the current
    ''' Home_mode, org_logic, ez_count and ERC_Out.
    ''' </summary>
    Private Sub grp_EZ_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_EZ_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ez_logic(intChoiceAxisNo) = 0
            B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_EZ_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_EZ_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            ez_logic(intChoiceAxisNo) = 1
            B_8174_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' The slow-down (sd) settings are sent as one group, so changing the logic here also resends
    ''' the stored latch and mode values.
    ''' </summary>
    Private Sub grp_sd_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_sd_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then

            sd_logic(intChoiceAxisNo) = 0
            ' The argument order is logic, latch, mode, which differs from the order the sd pairs
            ' are filled in DisplayData (logic, enable, mode, latch). sd_enable is not part of
            ' this call.
            B_8174_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub
#End Region
End Class
