Partial Friend Class Config02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right-clicking this button only looks up help. Choosing it with the left button is handled
    ''' by grp_inp_enable_1_CheckedChanged, which stores 1 in inp_enable and sends it to
    ''' B_8102_set_inp together with the stored inp_logic. Nothing in this handler writes to the
    ''' arrays or calls the card.
    ''' </summary>
    Private Sub grp_inp_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_1.MouseDown
        ' Every handler in this form acts only while DefInstance.IsInitializing is True and
        ' returns at once otherwise. Config02_Closed sets the flag to False, after which no
        ' handler here touches the arrays or the card.
        If DefInstance.IsInitializing = False Then Exit Sub
        ' A left or middle press fails this test and the handler ends without effect, leaving the
        ' normal click to select the button.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The argument is the control's own name spelled exactly; keep the two alike when a
            ' control is renamed.
            Call frmhelp_txt("grp_inp_enable_1")
        End If
    End Sub

    ''' <summary>
    ''' Help for the erc-logic buttons leaves erc_logic unchanged. The value changes only through
    ''' grp_erc_logic_0_CheckedChanged and grp_erc_logic_1_CheckedChanged, and each of them sends it
    ''' to B_8102_set_erc together with this axis's ERC_Pulse_Width.
    ''' </summary>
    Private Sub grp_erc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_erc_logic_0")
        End If
    End Sub

    ''' <summary>
    ''' The key differs from the 0 button's key only in its final digit, the same digit that names
    ''' the erc_logic value this button stands for.
    ''' </summary>
    Private Sub grp_erc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_erc_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' Each pulse-width button, 0 to 6, has its own help handler, covering the same seven values
    ''' DisplayData tests in ERC_Pulse_Width. Each key is the control's name, so an eighth width
    ''' would need a handler and a key of its own.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_0")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_1")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_2")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_3")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_4")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_5")
        End If
    End Sub
    ''' <summary>
    ''' This is the highest pulse-width button. A stored width above 6 leaves all seven unchecked,
    ''' yet each of them still answers a right-click here.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_6.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ERC_Pulse_Width_6")
        End If
    End Sub

    'grp_LIMIT_Logic
    Private Sub grp_LIMIT_Logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_0.MouseDown
        ' Until Config02_Load sets the flag after its first DisplayData, right-clicks here fall
        ' through and no help is shown.
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_LIMIT_Logic_0")
        End If
    End Sub
    ''' <summary>
    ''' Limit-logic help changes nothing. The matching CheckedChanged handler is the one that calls
    ''' B_8102_set_limit_logic with LIMIT_Logic for the selected axis.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_LIMIT_Logic_1")
        End If
    End Sub

    ''' <summary>
    ''' A right-click here sends nothing to the card. Selecting an org-logic button, by contrast,
    ''' resends the whole home configuration, including Home_mode, ez_logic, ez_count and ERC_Out.
    ''' </summary>
    Private Sub grp_org_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_org_logic_0")
        End If
    End Sub
    Private Sub grp_org_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_org_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' The EZ-logic buttons share that home-configuration call, so selecting one also resends
    ''' org_logic. Help here makes no card call at all.
    ''' </summary>
    Private Sub grp_EZ_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_EZ_logic_0")
        End If
    End Sub
    Private Sub grp_EZ_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_EZ_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' Selecting an sd-enable button calls B_8102_enable_sd with a literal rather than
    ''' B_8102_set_sd. This handler calls neither and only fetches help by name.
    ''' </summary>
    Private Sub grp_sd_enable_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_enable_0")
        End If
    End Sub

    Private Sub grp_sd_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_enable_1")
        End If
    End Sub
    ''' <summary>
    ''' sd_logic reaches the card through B_8102_set_sd together with sd_latch and sd_mode. A
    ''' right-click here reads and writes none of the three.
    ''' </summary>
    Private Sub grp_sd_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_logic_0")
        End If
    End Sub

    Private Sub grp_sd_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' This handler only fetches help and leaves sd_mode as DisplayData set it.
    ''' </summary>
    Private Sub grp_sd_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_mode_0")
        End If
    End Sub

    Private Sub grp_sd_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_mode_1")
        End If
    End Sub

    Private Sub grp_sd_latch_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_latch_0")
        End If
    End Sub

    Private Sub grp_sd_latch_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_sd_latch_1")
        End If
    End Sub

    Private Sub grp_ltc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ltc_logic_0")
        End If
    End Sub

    Private Sub grp_ltc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ltc_logic_1")
        End If
    End Sub

    Private Sub grp_ltc_src_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ltc_src_0")
        End If
    End Sub

    Private Sub grp_ltc_src_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_ltc_src_1")
        End If
    End Sub

    ''' <summary>
    ''' Selection of this button is handled by grp_pcs_logic_0_CheckedChanged further down, which
    ''' stores 0 and calls B_8102_set_pcs_logic. This handler only shows help.
    ''' </summary>
    Private Sub grp_pcs_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_pcs_logic_0")
        End If
    End Sub

    Private Sub grp_pcs_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_pcs_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking Next_Card shows help instead of advancing. The card is advanced by
    ''' Next_Card_Click, which then refreshes every control through DisplayData and DisplayCardInfo.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card")
        End If
    End Sub

    ''' <summary>
    ''' Same split for Next_Axis: this handler gives help only, while Next_Axis_Click calls
    ''' NextCoiceAxisNo and redraws the form for the new axis.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis")
        End If
    End Sub

    ''' <summary>
    ''' Each of the six output-mode buttons, 0 to 5, carries its own help key, matching the six
    ''' PLS_outmode values DisplayData can check.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_0")
        End If
    End Sub

    Private Sub grp_PLS_outmode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_1")
        End If
    End Sub

    Private Sub grp_PLS_outmode_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_2")
        End If
    End Sub

    Private Sub grp_PLS_outmode_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_3")
        End If
    End Sub

    Private Sub grp_PLS_outmode_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_4")
        End If
    End Sub

    Private Sub grp_PLS_outmode_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_outmode_5")
        End If
    End Sub

    Private Sub grp_Feedback_Src_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Feedback_Src_0")
        End If
    End Sub

    Private Sub grp_Feedback_Src_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_Feedback_Src_1")
        End If
    End Sub


    ''' <summary>
    ''' The ratio box takes right-clicks like the radio buttons do. DisplayData writes its text with
    ''' Str, so a non-negative ratio starts with a space, and this handler leaves that text alone.
    ''' </summary>
    Private Sub txt_move_ratio_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txt_move_ratio.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("txt_move_ratio")
        End If
    End Sub


    ''' <summary>
    ''' Each of the four input-mode buttons, 0 to 3, has its own help key, matching the values
    ''' DisplayData checks in PLS_Iptmode.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_Iptmode_0")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_Iptmode_1")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_Iptmode_2")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_Iptmode_3")
        End If
    End Sub

    Private Sub grp_PLS_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_logic_0")
        End If
    End Sub

    Private Sub grp_PLS_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_PLS_logic_1")
        End If
    End Sub

    'grp_chk_int_factor
    Private Sub grp_chk_int_factor_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_0.MouseDown
        ' Help keys follow the box index, not the mask. Box 3 stands for mask 16 in DisplayData,
        ' yet its key is "grp_chk_int_factor_3", so a change to the masks leaves these keys as
        ' they are.
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_0")
        End If
    End Sub
    Private Sub grp_chk_int_factor_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_1")
        End If
    End Sub
    Private Sub grp_chk_int_factor_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_2")
        End If
    End Sub
    Private Sub grp_chk_int_factor_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_3")
        End If
    End Sub
    Private Sub grp_chk_int_factor_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_4")
        End If
    End Sub
    Private Sub grp_chk_int_factor_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_5")
        End If
    End Sub
    Private Sub grp_chk_int_factor_6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_6.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_6")
        End If
    End Sub
    Private Sub grp_chk_int_factor_7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_7.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_7")
        End If
    End Sub
    Private Sub grp_chk_int_factor_8_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_8.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_8")
        End If
    End Sub
    Private Sub grp_chk_int_factor_9_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_9.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_9")
        End If
    End Sub
    Private Sub grp_chk_int_factor_10_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_10.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_10")
        End If
    End Sub
    Private Sub grp_chk_int_factor_11_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_11.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_11")
        End If
    End Sub
    ''' <summary>
    ''' Box 12 stands for mask 65536, the highest bit DisplayData tests. Its key ends in 12, not in
    ''' the mask value.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_12.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_chk_int_factor_12")
        End If
    End Sub

    ''' <summary>
    ''' intChoiceAxisNo picks both the array slot and the card axis, so the stored pcs_logic and the
    ''' card's setting always refer to the same axis.
    ''' </summary>
    Private Sub grp_pcs_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pcs_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Radio buttons raise CheckedChanged both for the button being cleared and for the one
        ' being set. This test lets only the newly selected button write its value and call the
        ' card. Reading Checked from eventSender, which is typed as Object, is a late-bound call
        ' and needs Option Strict Off.
        If eventSender.Checked Then
            ' pcs_logic is written before the call because the call reads its argument back from
            ' the array. With the two lines swapped, the card would receive the previous setting.
            pcs_logic(intChoiceAxisNo) = 0
            Call B_8102_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' The 1 button mirrors the 0 button, storing and sending 1 instead.
    ''' </summary>
    Private Sub grp_pcs_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pcs_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            pcs_logic(intChoiceAxisNo) = 1
            Call B_8102_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' TextChanged fires on every keystroke, so each edit that still reads as a number sends a new
    ''' limit pair to the card straight away. For example, selecting the old value and typing 1500
    ''' sends 1, then 15, then 150, then 1500 to the axis.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_soft_PLUS_Limit.TextChanged
        ' The flag test wraps the whole body instead of exiting early. When the flag is False,
        ' control goes straight to Exit Sub, so neither the array nor the card is touched and the
        ' error message cannot appear.
        If DefInstance.IsInitializing Then
            ' The error trap is turned on only once the flag test has passed. From here it covers
            ' IsNumeric, CDbl, the rewrite of Text and the card call.
            On Error GoTo set_soft_PLUS_Limit_err

            ' Text that is not numeric is never stored; unless the box is empty, it is rewritten
            ' from PLUS_Limit(intChoiceAxisNo). For example, a stray "a" typed after 200 leaves
            ' PLUS_Limit at 200 and puts the stored value back in the box.
            If IsNumeric(set_soft_PLUS_Limit.Text) Then
                ' IsNumeric and CDbl both read the text in the current culture. A value typed with
                ' that culture's decimal separator, say 2.5 under a point-decimal culture, stores
                ' 2.5 for the selected axis. In this box a lone "-" is neither numeric nor empty,
                ' so typing a minus sign first puts the stored value back at once.
                PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)
            ElseIf set_soft_PLUS_Limit.Text <> "" Then
                ' Assigning Text here raises TextChanged again and re-enters this handler before
                ' this pass reaches the card call. The call below runs on both branches, so
                ' rejected text still re-sends the stored, unchanged pair.
                set_soft_PLUS_Limit.Text = Format(PLUS_Limit(intChoiceAxisNo), "")
            End If

            ' The plus and minus limits are always sent as a pair from the arrays. Editing one box
            ' therefore re-sends the other axis limit exactly as it is stored.
            Call B_8102_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))

        End If

        ' Without this exit, the normal path would run on into the error label and show the
        ' message after every keystroke.
        Exit Sub

' Any runtime error after On Error lands here with this message, including one raised by the card
' call. In that case PLUS_Limit may already hold the new value even though the card call did not
' complete.
set_soft_PLUS_Limit_err: : MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Follows the same rules as the plus-limit box: per-keystroke updates, reset of non-numeric
    ''' text other than an empty box or a lone minus sign from NEG_Limit, re-entry when Text is
    ''' rewritten, and both limits sent together.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_soft_NEG_Limit.TextChanged
        ' This box uses the same wrapping test as the plus box. With the flag False, the handler
        ' drops to Exit Sub and never calls the card.
        If DefInstance.IsInitializing Then
            On Error GoTo set_soft_NEG_Limit_err

            ' Unlike the plus box, this box lets a lone "-" through unchanged, so a negative limit
            ' can be typed from its sign onward. Until a digit follows, NEG_Limit keeps its
            ' previous value.
            If IsNumeric(set_soft_NEG_Limit.Text) Then
                NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)
            ElseIf set_soft_NEG_Limit.Text <> "-" And set_soft_NEG_Limit.Text <> "" Then
                ' Example: NEG_Limit holds -5 after "-5" was typed. Adding "x" makes "-5x", which
                ' fails IsNumeric, so the box is rewritten from the stored -5 and the handler
                ' re-enters with numeric text.
                set_soft_NEG_Limit.Text = Format(NEG_Limit(intChoiceAxisNo), "")
            End If

            ' This call runs even when the box holds only "-" or is empty, and then it sends the
            ' stored pair unchanged. Every keystroke therefore reaches the card, whether or not a
            ' value was stored.
            Call B_8102_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))
        End If

        ' Keeps the successful path out of the error label below.
        Exit Sub

' Shows the same message for any runtime error after On Error, the card call included. NEG_Limit
' may already hold the new value at this point.
set_soft_NEG_Limit_err: : MsgBox("Float Number required ")

    End Sub


    ''' <summary>
    ''' This handler writes neither PLUS_Limit nor the box text, so a right-click raises no
    ''' TextChanged from here and sends no limits.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_PLUS_Limit.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("set_soft_PLUS_Limit")
        End If
    End Sub

    ''' <summary>
    ''' As with the plus box, this handler fetches help by name only and leaves NEG_Limit as stored.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_NEG_Limit.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("set_soft_NEG_Limit")
        End If
    End Sub
    Private Sub Set_FA_Speed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Set_FA_Speed")
        End If
    End Sub
    Private Sub pin23_input_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("pin23_input")
        End If
    End Sub
    Private Sub pin57_input_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("pin57_input")
        End If
    End Sub
    ''' <summary>
    ''' The array gets 0 and the card gets the literal 0. The two stay in step only while these
    ''' literals match each other.
    ''' </summary>
    Private Sub grp_sd_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_sd_enable_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            sd_enable(intChoiceAxisNo) = 0
            Call B_8102_enable_sd(intChoiceAxisNo, 0)
        End If
    End Sub

    ''' <summary>
    ''' As with the 0 button, the stored value and the value passed to the card are written
    ''' separately and must be kept equal.
    ''' </summary>
    Private Sub grp_sd_enable_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_sd_enable_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            sd_enable(intChoiceAxisNo) = 1
            Call B_8102_enable_sd(intChoiceAxisNo, 1)
        End If
    End Sub

    ''' <summary>
    ''' Turning the soft limit off also disables the mode group, so no mode can be picked while the
    ''' limit is off. Soft_Limit_mode keeps the last choice for this axis.
    ''' </summary>
    Private Sub grp_el_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_el_enable_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            Soft_Limit_enable(intChoiceAxisNo) = 0
            ' The disable call takes only the axis, so no mode reaches the card here.
            Call B_8102_disable_soft_limit(intChoiceAxisNo)
            ' A disabled group keeps its buttons' Checked state. The last chosen mode therefore
            ' stays visible, and it is the mode grp_el_enable_1 sends again.
            grp_set_Soft_Limit_mode.Enabled = False
        End If
    End Sub

    Private Sub grp_el_enable_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_el_enable_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ' Stored first, because DisplayData reads Soft_Limit_enable to decide whether to
            ' disable the mode group when this axis is shown again.
            Soft_Limit_enable(intChoiceAxisNo) = 1
            ' Re-enabling passes the mode stored for this axis, which still holds whatever was
            ' picked before the limit was turned off.
            Call B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
            ' DisplayData never sets the group's Enabled to True, so after an axis switch the
            ' group is re-enabled here. Moving from an axis with the limit off to one with it on
            ' makes DisplayData check this button. That raises this handler, which calls the card
            ' for the new axis and enables the group.
            grp_set_Soft_Limit_mode.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Choosing a mode calls the enable function, so it switches the soft limit on as well as
    ''' setting the mode. The user can reach these buttons only after grp_el_enable_1 has enabled
    ''' grp_set_Soft_Limit_mode.
    ''' </summary>
    Private Sub set_Soft_Limit_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ' The new mode is stored before the call reads it back as the argument. It is kept
            ' while the limit is off, so re-enabling sends it again.
            Soft_Limit_mode(intChoiceAxisNo) = 0
            Call B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            Soft_Limit_mode(intChoiceAxisNo) = 1
            Call B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Mode 2 is the highest choice. DisplayData sets no mode button for a stored value above 2, so
    ''' the button that was checked before stays as it was.
    ''' </summary>
    Private Sub set_Soft_Limit_mode_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            Soft_Limit_mode(intChoiceAxisNo) = 2
            Call B_8102_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' Pin input choices are indexed by intChoiceCardNo, not by axis, so the selected axis plays no
    ''' part in which slot is written or which card is called.
    ''' </summary>
    Private Sub grp_pin23_Select_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin23_Select_0.CheckedChanged
        ' As in the soft-limit boxes, the flag test wraps the body rather than exiting early. With
        ' the flag False, the handler reaches Exit Sub and never its error label.
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin23_Select_0_err

            PIN23(intChoiceCardNo) = 0
            ' The card number goes where the axis handlers pass intChoiceAxisNo, so this setting
            ' follows Next_Card and not Next_Axis.
            Call B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))

        End If

        ' Stops the normal path before the empty error label, which only ends the handler.
        Exit Sub

' An error raised after On Error ends the handler here with no message. PIN23 may then hold a
' value that the card call did not complete.
grp_pin23_Select_0_err:

    End Sub

    ''' <summary>
    ''' Same steps as the 0 button, with the value 1.
    ''' </summary>
    Private Sub grp_pin23_Select_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin23_Select_1.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin23_Select_1_err

            PIN23(intChoiceCardNo) = 1
            Call B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))

        End If

        Exit Sub

grp_pin23_Select_1_err:

    End Sub

    Private Sub grp_pin23_Select_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin23_Select_2.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin23_Select_2_err

            PIN23(intChoiceCardNo) = 2
            Call B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))

        End If

        Exit Sub

grp_pin23_Select_2_err:

    End Sub


    Private Sub grp_pin23_Select_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin23_Select_3.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin23_Select_3_err

            PIN23(intChoiceCardNo) = 3
            Call B_8102_select_pin23_input(intChoiceCardNo, PIN23(intChoiceCardNo))

        End If

        Exit Sub

grp_pin23_Select_3_err:

    End Sub

    ''' <summary>
    ''' PIN57 works the same way as PIN23. It is stored per card and sent with intChoiceCardNo, and
    ''' DisplayData reads PIN57(intChoiceCardNo) to choose which of the four buttons to check.
    ''' </summary>
    Private Sub grp_pin57_Select_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin57_Select_0.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin57_Select_0_err

            PIN57(intChoiceCardNo) = 0
            Call B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))

        End If

        Exit Sub

' Ends the handler silently on error. PIN57 may then hold a value that the card call did not
' complete.
grp_pin57_Select_0_err:

    End Sub

    Private Sub grp_pin57_Select_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin57_Select_1.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin57_Select_1_err

            PIN57(intChoiceCardNo) = 1
            Call B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))

        End If

        Exit Sub

grp_pin57_Select_1_err:

    End Sub

    Private Sub grp_pin57_Select_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin57_Select_2.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin57_Select_2_err

            PIN57(intChoiceCardNo) = 2
            Call B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))

        End If

        Exit Sub

grp_pin57_Select_2_err:

    End Sub

    ''' <summary>
    ''' This is the last pin-57 choice. The handlers in this class write only the literals 0 to 3 to
    ''' PIN57, and DisplayData checks no button for a stored value above 3.
    ''' </summary>
    Private Sub grp_pin57_Select_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pin57_Select_3.CheckedChanged
        If DefInstance.IsInitializing Then
            On Error GoTo grp_pin57_Select_3_err

            PIN57(intChoiceCardNo) = 3
            Call B_8102_select_pin57_input(intChoiceCardNo, PIN57(intChoiceCardNo))
        End If

        Exit Sub

grp_pin57_Select_3_err:

    End Sub

    ''' <summary>
    ''' Clearing IsInitializing here makes every guarded handler in this form return without acting
    ''' from this point on.
    ''' </summary>
    Private Sub Config02_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Cleared together with the handler flag when the form closes; this handler does nothing
        ' else.
        bolConfig02a = False
        ' Every guard in this class reads the flag through DefInstance rather than Me. This is
        ' therefore the instance whose flag must be cleared for the handlers to stop acting.
        DefInstance.IsInitializing = False
    End Sub
End Class
