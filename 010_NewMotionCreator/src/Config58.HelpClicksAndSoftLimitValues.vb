' Keeps per-axis motion settings on the card in step with the form's controls, and offers
' right-click help for those controls. Six checkbox handlers each set or clear one bit of
' int_factor for the axis in intChoiceAxisNo, then send the whole word through
' B_8158_set_motion_int_factor. Two radio handlers write pcs_logic, and two text boxes parse the
' soft limits and send both limits together through B_8158_set_soft_limit. Every handler here
' except Activated does nothing unless DefInstance.IsInitializing is True. The checkbox handlers
' also stand down while check1_flag is 1.
Option Strict Off
Option Explicit On
Partial Friend Class Config58
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Bit &amp;H400 (bit 10) of the selected axis's int_factor follows this box. While check1_flag
	''' is 1, changing the box alters neither int_factor nor the card, even when IsInitializing is
	''' True.
	''' </summary>
	Private Sub grp_chk_int_factor_7_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_7.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H400

        If grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Clears the bit by subtracting only the part of the word that overlaps the mask. With
            ' int_factor = &H1C00 and mask &H400, (x And mask) is &H400 and the result is &H1800.
            ' If the bit is already clear, the subtraction takes away 0 and the word is unchanged,
            ' so this acts like x And Not mask.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Or sets the bit and leaves every other bit alone, so checking a bit that is already
            ' set changes nothing.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' The whole word is sent, not only the changed bit, so int_factor must already mirror the
        ' card's other bits for this axis. An Indeterminate state matches neither branch above,
        ' yet the unchanged word is still sent. CShort narrows the axis index, which must fit in a
        ' Short.
        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Same scheme as the handler above, for bit &amp;H800 (bit 11), with the same two guards.
	''' </summary>
	Private Sub grp_chk_int_factor_8_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_8.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H800

        If grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Unchecking with int_factor = &H0C00 gives (x And &H800) = &H800, so the result is
            ' &H0400 and only bit 10 survives.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' The word goes to whichever axis intChoiceAxisNo names when the event fires. If that
        ' index changes between clicks, later writes land on the other axis.
        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Drives bit &amp;H1000 (bit 12). Together with the two handlers above, this covers the
	''' adjacent bits 10, 11 and 12.
	''' </summary>
	Private Sub grp_chk_int_factor_9_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_9.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H1000

        If grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' With int_factor = &H1400 and the box unchecked, (x And &H1000) is &H1000 and the
            ' result is &H0400.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Drives bit &amp;H4000 (bit 14). The masks step from &amp;H1000 straight to &amp;H4000, so no
	''' handler in this file touches bit 13 (&amp;H2000).
	''' </summary>
	Private Sub grp_chk_int_factor_10_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_10.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H4000

        If grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Unchecking with int_factor = &H5000 gives (x And &H4000) = &H4000 and a result of
            ' &H1000.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Drives bit &amp;H8000 (bit 15). bitMask is a 32-bit Integer and the literal has no Short
	''' suffix, so the mask is the positive value 32768, not a negative number.
	''' </summary>
	Private Sub grp_chk_int_factor_11_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_11.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H8000

        If grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Unchecking with int_factor = &H8400 subtracts 32768 and leaves &H0400.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Drives bit &amp;H10000 (bit 16), the only mask here beyond the low 16 bits. The bit survives
	''' only if int_factor's elements are wider than 16 bits.
	''' </summary>
	Private Sub grp_chk_int_factor_12_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles grp_chk_int_factor_12.CheckedChanged
		
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If check1_flag = 1 Then Exit Sub
        Dim bitMask As Integer

        bitMask = &H10000

        If grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Unchecking with int_factor = &H10400 gives (x And &H10000) = &H10000 and a result of
            ' &H0400.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' Only the checkbox state decides the bit, and nothing here reads the word back from the
        ' card. A value changed on the card by other means is overwritten by this write.
        B_8158_set_motion_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))
	End Sub
	''' <summary>
	''' Runs each time the form becomes the active window, so the controls are refreshed through
	''' DisplayData on every activation. Unlike the handlers around it, it has no IsInitializing
	''' guard.
	''' </summary>
	Private Sub Config58_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated
        DisplayData()
    End Sub

    ''' <summary>
    ''' Right-click help pattern used by every MouseDown handler below: the right button passes a
    ''' key string to frmhelp_txt, and other buttons do nothing in the handler. Each key is written
    ''' as a literal that spells the control's name, not read from eventSender.
    ''' </summary>
    Private Sub grp_alm_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_alm_logic_0")
    End Sub

    ''' <summary>
    ''' The _1 key matches the _1 control. Renaming a control means editing its literal too, or help
    ''' looks up the old name.
    ''' </summary>
    Private Sub grp_alm_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_alm_logic_1")
    End Sub

    ''' <summary>
    ''' The alarm-mode pair uses the same right-button test. A left click on these controls is
    ''' ignored here.
    ''' </summary>
    Private Sub grp_alm_mode_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_alm_mode_0")
    End Sub

    Private Sub grp_alm_mode_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_alm_mode_1")
    End Sub

    ''' <summary>
    ''' Input-logic help keys. They are independent of the inp_enable keys just below, even though
    ''' the controls appear to belong together.
    ''' </summary>
    Private Sub grp_inp_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_inp_logic_0")
    End Sub

    Private Sub grp_inp_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_inp_logic_1")
    End Sub

    Private Sub grp_inp_enable_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_inp_enable_0")
    End Sub

    Private Sub grp_inp_enable_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_inp_enable_1")
    End Sub

    ''' <summary>
    ''' Help for the erc_logic pair. It reads nothing from the control and changes no setting.
    ''' </summary>
    Private Sub grp_erc_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_erc_logic_0")
    End Sub

    Private Sub grp_erc_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_erc_logic_1")
    End Sub

    ''' <summary>
    ''' The ERC pulse-width options have seven handlers, _0 to _6, each with its own key, so each
    ''' option can carry separate help text.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_0")
    End Sub

    Private Sub grp_ERC_Pulse_Width_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_1")
    End Sub

    Private Sub grp_ERC_Pulse_Width_2_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_2")
    End Sub

    Private Sub grp_ERC_Pulse_Width_3_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_3")
    End Sub

    Private Sub grp_ERC_Pulse_Width_4_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_4")
    End Sub

    Private Sub grp_ERC_Pulse_Width_5_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_5.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_5")
    End Sub

    Private Sub grp_ERC_Pulse_Width_6_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ERC_Pulse_Width_6")
    End Sub

    ''' <summary>
    ''' Keys for the limit-logic pair keep the mixed case of the control names (LIMIT, Logic)
    ''' exactly.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_LIMIT_Logic_0")
    End Sub

    Private Sub grp_LIMIT_Logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_LIMIT_Logic_1")
    End Sub

    Private Sub grp_org_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_org_logic_0")
    End Sub

    Private Sub grp_org_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_org_logic_1")
    End Sub

    Private Sub grp_EZ_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_EZ_logic_0")
    End Sub

    Private Sub grp_EZ_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_EZ_logic_1")
    End Sub

    ''' <summary>
    ''' The sd_ help group covers four pairs (enable, logic, mode, latch). None of their handlers
    ''' changes any setting.
    ''' </summary>
    Private Sub grp_sd_enable_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_enable_0")
    End Sub

    Private Sub grp_sd_enable_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_enable_1")
    End Sub

    Private Sub grp_sd_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_logic_0")
    End Sub

    Private Sub grp_sd_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_logic_1")
    End Sub

    Private Sub grp_sd_mode_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_mode_0")
    End Sub

    Private Sub grp_sd_mode_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_mode_1")
    End Sub

    ''' <summary>
    ''' The latch pair follows the same pattern. The guard suppresses help whenever
    ''' DefInstance.IsInitializing is False.
    ''' </summary>
    Private Sub grp_sd_latch_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_latch_0")
    End Sub

    Private Sub grp_sd_latch_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_sd_latch_1")
    End Sub

    Private Sub grp_ltc_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ltc_logic_0")
    End Sub

    Private Sub grp_ltc_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ltc_logic_1")
    End Sub

    ''' <summary>
    ''' Keys for the latch-source pair.
    ''' </summary>
    Private Sub grp_ltc_src_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ltc_src_0")
    End Sub

    Private Sub grp_ltc_src_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_ltc_src_1")
    End Sub

    ''' <summary>
    ''' Help for the pcs_logic radios. Their value changes are handled by the CheckedChanged
    ''' handlers further down.
    ''' </summary>
    Private Sub grp_pcs_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_pcs_logic_0")
    End Sub

    Private Sub grp_pcs_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_pcs_logic_1")
    End Sub

    ''' <summary>
    ''' Only help is wired to this button's MouseDown. This handler moves to no other card.
    ''' </summary>
    Private Sub Next_Card_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Card")
    End Sub

    ''' <summary>
    ''' As with Next_Card, right-click shows help and this handler does not change the selected
    ''' axis.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Axis")
    End Sub

    ''' <summary>
    ''' The pulse output mode has eight help handlers, _0 to _7.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_0")
    End Sub

    Private Sub grp_PLS_outmode_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_1")
    End Sub

    Private Sub grp_PLS_outmode_2_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_2")
    End Sub

    Private Sub grp_PLS_outmode_3_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_3")
    End Sub

    Private Sub grp_PLS_outmode_4_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_4")
    End Sub

    Private Sub grp_PLS_outmode_5_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_5.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_5")
    End Sub

    Private Sub grp_PLS_outmode_6_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_6")
    End Sub

    Private Sub grp_PLS_outmode_7_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_7.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_outmode_7")
    End Sub

    ''' <summary>
    ''' Feedback-source help pair.
    ''' </summary>
    Private Sub grp_Feedback_Src_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_Feedback_Src_0")
    End Sub

    Private Sub grp_Feedback_Src_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_Feedback_Src_1")
    End Sub

    ''' <summary>
    ''' The only text box in this run of handlers. Its key follows the same exact-name rule.
    ''' </summary>
    Private Sub txt_move_ratio_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles txt_move_ratio.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("txt_move_ratio")
    End Sub

    ''' <summary>
    ''' The pulse input mode has four help handlers, _0 to _3.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_Iptmode_0")
    End Sub

    Private Sub grp_PLS_Iptmode_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_Iptmode_1")
    End Sub

    Private Sub grp_PLS_Iptmode_2_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_Iptmode_2")
    End Sub

    Private Sub grp_PLS_Iptmode_3_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_Iptmode_3")
    End Sub

    Private Sub grp_PLS_logic_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_logic_0")
    End Sub

    Private Sub grp_PLS_logic_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_PLS_logic_1")
    End Sub

    ''' <summary>
    ''' Help for the int_factor checkboxes _0 to _12. A right-click raises MouseDown without
    ''' toggling a checkbox, so asking for help leaves int_factor unchanged.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_0")
    End Sub

    Private Sub grp_chk_int_factor_1_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_1")
    End Sub

    Private Sub grp_chk_int_factor_2_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_2")
    End Sub

    Private Sub grp_chk_int_factor_3_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_3.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_3")
    End Sub

    Private Sub grp_chk_int_factor_4_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_4.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_4")
    End Sub

    Private Sub grp_chk_int_factor_5_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_5.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_5")
    End Sub

    Private Sub grp_chk_int_factor_6_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_6.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_6")
    End Sub

    ''' <summary>
    ''' For boxes _7 to _12, this file holds both the help handler and the bit handler. The two
    ''' events are separate, so help never writes to the card.
    ''' </summary>
    Private Sub grp_chk_int_factor_7_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_7.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_7")
    End Sub

    Private Sub grp_chk_int_factor_8_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_8.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_8")
    End Sub

    Private Sub grp_chk_int_factor_9_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_9.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_9")
    End Sub

    Private Sub grp_chk_int_factor_10_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_10.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_10")
    End Sub

    Private Sub grp_chk_int_factor_11_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_11.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_11")
    End Sub

    ''' <summary>
    ''' Last checkbox help key, matching the bit-16 handler above.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_12.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("grp_chk_int_factor_12")
    End Sub

    ''' <summary>
    ''' The two radios map to pcs_logic 0 and 1. Switching raises CheckedChanged on both, but the
    ''' one being unchecked fails the Checked test, so the card receives one call per switch.
    ''' eventSender.Checked is late-bound, which Option Strict Off permits.
    ''' </summary>
    Private Sub grp_pcs_logic_0_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles grp_pcs_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            pcs_logic(intChoiceAxisNo) = 0
            ' Stores the value before sending it, so the array and the card agree for this axis.
            B_8158_set_pcs_logic(CShort(intChoiceAxisNo), CShort(pcs_logic(intChoiceAxisNo)))
        End If
    End Sub

    ''' <summary>
    ''' Same as the handler above, but selects value 1.
    ''' </summary>
    Private Sub grp_pcs_logic_1_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles grp_pcs_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            pcs_logic(intChoiceAxisNo) = 1
            B_8158_set_pcs_logic(CShort(intChoiceAxisNo), CShort(pcs_logic(intChoiceAxisNo)))
        End If
    End Sub

    ''' <summary>
    ''' Parses the positive soft limit on each keystroke and, whenever the text is numeric, sends
    ''' both limits for the axis.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles set_soft_PLUS_Limit.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        ' IsNumeric gates CDbl, so non-numeric typing is handled by reverting the text rather than
        ' by the error handler. Typing 250 key by key stores and sends 2, then 25, then 250, so
        ' the card sees every intermediate value.
        If IsNumeric(set_soft_PLUS_Limit.Text) = True Then
            PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)
        ElseIf Trim(set_soft_PLUS_Limit.Text) = "" Then
            ' An empty box is left as it is while the operator types a new value.
            Exit Sub
        Else
            ' Puts back the last stored value. Assigning Text raises TextChanged again, so this
            ' handler re-enters before it continues to the send below.
            set_soft_PLUS_Limit.Text = Format(PLUS_Limit(intChoiceAxisNo), "")
        End If

        ' CInt rounds each stored Double to the nearest Integer, with halves going to the even
        ' neighbour: 10.5 sends 10 and 11.5 sends 12. A value beyond the Integer range passes
        ' IsNumeric and is stored, but CInt then overflows and control jumps to ErrHandler,
        ' leaving the array holding that value.
        B_8158_set_soft_limit(CShort(intChoiceAxisNo), CInt(PLUS_Limit(intChoiceAxisNo)), CInt(NEG_Limit(intChoiceAxisNo)))
        ' Exit Sub keeps the normal path from falling into the message box.
        Exit Sub

' Reached only through a runtime error after On Error GoTo, such as a CInt or CShort overflow. The
' call to the card is then skipped, and the stored array value is not rolled back.
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Mirror of the positive-limit handler, with one extra pass-through case for a lone minus
    ''' sign.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles set_soft_NEG_Limit.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo ErrHandler
        ' Typing -250 key by key leaves the box alone at "-", then stores and sends -2, -25 and
        ' -250 in turn.
        If IsNumeric(set_soft_NEG_Limit.Text) = True Then
            NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)
        ElseIf Trim(set_soft_NEG_Limit.Text) = "" OrElse Trim(set_soft_NEG_Limit.Text) = "-" Then
            ' An empty box or a lone minus sign is left as it is while the operator types.
            Exit Sub
        Else
            ' Reverts to the stored negative limit, as the positive handler does, and likewise
            ' re-enters this handler through TextChanged.
            set_soft_NEG_Limit.Text = Format(NEG_Limit(intChoiceAxisNo), "")
        End If

        ' Sends the stored positive limit alongside the new negative one, so editing one box never
        ' resets the other on the card. With PLUS_Limit at 5000 and -3000 typed here, the call
        ' carries 5000 and -3000.
        B_8158_set_soft_limit(CShort(intChoiceAxisNo), CInt(PLUS_Limit(intChoiceAxisNo)), CInt(NEG_Limit(intChoiceAxisNo)))
        Exit Sub

' Same overflow path as the positive handler. The out-of-range negative value stays in NEG_Limit.
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Help key for the positive soft-limit box. Right-clicking it does not run the parse logic
    ''' above.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_PLUS_Limit.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("set_soft_PLUS_Limit")
    End Sub

    ''' <summary>
    ''' Help key for the negative soft-limit box.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_NEG_Limit.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("set_soft_NEG_Limit")
    End Sub

    ''' <summary>
    ''' Without a Handles clause, this handler runs only if it is attached with AddHandler. Its body
    ''' follows the same right-click help pattern, with the key Set_FA_Speed.
    ''' </summary>
    Private Sub Set_FA_Speed_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_FA_Speed")
    End Sub

    ''' <summary>
    ''' Also has no Handles clause, so it needs AddHandler to run. It uses the key pin23_input.
    ''' </summary>
    Private Sub pin23_input_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("pin23_input")
    End Sub

End Class
