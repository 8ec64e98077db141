' Shows and saves the per-axis motion settings on this form. DisplayData reads module-level arrays
' at index intChoiceAxisNo and copies them into the form's radio buttons, check boxes and text
' boxes; the card and axis buttons change the selection first and then redraw. Each radio-button
' handler writes its value back into the same array and sends the related settings to the card
' through a B_8154_set_ call. Save_Config54 writes the arrays for the four axes of every present
' card, plus version numbers, into two INI files under WinDir.
Option Strict Off
Option Explicit On
Partial Friend Class Config54
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes every control from the arrays for the currently chosen axis. Assigning Checked or
    ''' CheckState here raises the controls' change events, so the handlers below can run during a
    ''' redraw. Those handlers act only when DefInstance.IsInitializing is True.
    ''' </summary>
    Private Sub DisplayData()
        ' Two-way settings use one rule: the _1 button is checked for any nonzero value and the _0
        ' button only for exactly 0. For example, alm_logic = 2 shows as the _1 choice.
        grp_alm_logic_1.Checked = ((alm_logic(intChoiceAxisNo) <> 0))
        grp_alm_logic_0.Checked = ((alm_logic(intChoiceAxisNo) = 0))

        grp_alm_mode_1.Checked = ((alm_mode(intChoiceAxisNo) <> 0))
        grp_alm_mode_0.Checked = ((alm_mode(intChoiceAxisNo) = 0))

        grp_inp_logic_1.Checked = ((inp_logic(intChoiceAxisNo) <> 0))
        grp_inp_logic_0.Checked = ((inp_logic(intChoiceAxisNo) = 0))

        grp_inp_enable_1.Checked = ((inp_enable(intChoiceAxisNo) <> 0))
        grp_inp_enable_0.Checked = ((inp_enable(intChoiceAxisNo) = 0))

        grp_LIMIT_Logic_1.Checked = ((LIMIT_Logic(intChoiceAxisNo) <> 0))
        grp_LIMIT_Logic_0.Checked = ((LIMIT_Logic(intChoiceAxisNo) = 0))

        ' The grp_el_enable pair reflects Soft_Limit_enable. The same array later decides whether
        ' the soft-limit mode group is disabled.
        grp_el_enable_1.Checked = ((Soft_Limit_enable(intChoiceAxisNo) <> 0))
        grp_el_enable_0.Checked = ((Soft_Limit_enable(intChoiceAxisNo) = 0))

        grp_org_logic_1.Checked = ((org_logic(intChoiceAxisNo) <> 0))
        grp_org_logic_0.Checked = ((org_logic(intChoiceAxisNo) = 0))

        grp_EZ_logic_1.Checked = ((ez_logic(intChoiceAxisNo) <> 0))
        grp_EZ_logic_0.Checked = ((ez_logic(intChoiceAxisNo) = 0))

        grp_ltc_logic_1.Checked = ((ltc_logic(intChoiceAxisNo) <> 0))
        grp_ltc_logic_0.Checked = ((ltc_logic(intChoiceAxisNo) = 0))

        grp_ltc_src_1.Checked = ((ltc_src(intChoiceAxisNo) <> 0))
        grp_ltc_src_0.Checked = ((ltc_src(intChoiceAxisNo) = 0))

        grp_pcs_logic_1.Checked = ((pcs_logic(intChoiceAxisNo) <> 0))
        grp_pcs_logic_0.Checked = ((pcs_logic(intChoiceAxisNo) = 0))

        grp_erc_logic_1.Checked = ((erc_logic(intChoiceAxisNo) <> 0))
        grp_erc_logic_0.Checked = ((erc_logic(intChoiceAxisNo) = 0))

        grp_gpio_logic_1.Checked = ((gpio_logic(intChoiceAxisNo) <> 0))
        grp_gpio_logic_0.Checked = ((gpio_logic(intChoiceAxisNo) = 0))

        ' All four buttons are cleared before one is set. For example, erc_mode = 5 leaves no ERC
        ' mode choice checked instead of leaving the previous axis's choice on screen.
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

        ' Valid values are 0 through 6. Any other value leaves all seven pulse-width buttons
        ' unchecked.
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

        ' The hardware limit mode uses the same nonzero/zero rule but its own set_ button names,
        ' not the grp_ names.
        set_Hardware_Limit_mode_1.Checked = ((Limit_mode(intChoiceAxisNo) <> 0))
        set_Hardware_Limit_mode_0.Checked = ((Limit_mode(intChoiceAxisNo) = 0))

        ' This branch only disables the group. Nothing in this method enables it again when
        ' Soft_Limit_enable is nonzero.
        If Soft_Limit_enable(intChoiceAxisNo) = 0 Then
            grp_set_Soft_Limit_mode.Enabled = False
        End If

        grp_sd_logic_1.Checked = ((sd_logic(intChoiceAxisNo) <> 0))
        grp_sd_logic_0.Checked = ((sd_logic(intChoiceAxisNo) = 0))

        grp_sd_enable_1.Checked = ((sd_enable(intChoiceAxisNo) <> 0))
        grp_sd_enable_0.Checked = ((sd_enable(intChoiceAxisNo) = 0))

        grp_sd_mode_1.Checked = ((sd_mode(intChoiceAxisNo) <> 0))
        grp_sd_mode_0.Checked = ((sd_mode(intChoiceAxisNo) = 0))

        grp_sd_latch_1.Checked = ((sd_latch(intChoiceAxisNo) <> 0))
        grp_sd_latch_0.Checked = ((sd_latch(intChoiceAxisNo) = 0))

        ' Valid output modes are 0 through 7. Every button is cleared first, so an out-of-range
        ' value shows no selection.
        grp_PLS_outmode_0.Checked = False
        grp_PLS_outmode_1.Checked = False
        grp_PLS_outmode_2.Checked = False
        grp_PLS_outmode_3.Checked = False
        grp_PLS_outmode_4.Checked = False
        grp_PLS_outmode_5.Checked = False
        grp_PLS_outmode_6.Checked = False
        grp_PLS_outmode_7.Checked = False
        If (PLS_outmode(intChoiceAxisNo) = 0) Then
            grp_PLS_outmode_0.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 1) Then
            grp_PLS_outmode_1.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 2) Then
            grp_PLS_outmode_2.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 3) Then
            grp_PLS_outmode_3.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 4) Then
            grp_PLS_outmode_4.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 5) Then
            grp_PLS_outmode_5.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 6) Then
            grp_PLS_outmode_6.Checked = True
        ElseIf (PLS_outmode(intChoiceAxisNo) = 7) Then
            grp_PLS_outmode_7.Checked = True
        End If

        grp_Feedback_Src_1.Checked = ((Feedback_Src(intChoiceAxisNo) <> 0))
        grp_Feedback_Src_0.Checked = ((Feedback_Src(intChoiceAxisNo) = 0))

        ' CStr gives the number without the leading space that Str adds for non-negative values.
        set_soft_PLUS_Limit.Text = CStr(PLUS_Limit(intChoiceAxisNo))
        set_soft_NEG_Limit.Text = CStr(NEG_Limit(intChoiceAxisNo))

        ' Unlike the groups above, these buttons are not cleared first. A value outside 0 to 2
        ' sets none of them, so whichever button was already checked stays checked.
        If Soft_Limit_mode(intChoiceAxisNo) = 0 Then
            set_Soft_Limit_mode_0.Checked = True
        ElseIf Soft_Limit_mode(intChoiceAxisNo) = 1 Then
            set_Soft_Limit_mode_1.Checked = True
        ElseIf Soft_Limit_mode(intChoiceAxisNo) = 2 Then
            set_Soft_Limit_mode_2.Checked = True
        End If

        ' PIN23 accepts 0 through 5. As with the soft-limit mode, a value outside that range
        ' changes no button, so the previous selection stays.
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

        ' Input modes are 0 through 3. All four buttons are cleared first, so any other value
        ' shows none checked.
        grp_PLS_Iptmode_0.Checked = False
        grp_PLS_Iptmode_1.Checked = False
        grp_PLS_Iptmode_2.Checked = False
        grp_PLS_Iptmode_3.Checked = False
        If (PLS_Iptmode(intChoiceAxisNo) = 0) Then
            grp_PLS_Iptmode_0.Checked = True
        ElseIf (PLS_Iptmode(intChoiceAxisNo) = 1) Then
            grp_PLS_Iptmode_1.Checked = True
        ElseIf (PLS_Iptmode(intChoiceAxisNo) = 2) Then
            grp_PLS_Iptmode_2.Checked = True
        ElseIf (PLS_Iptmode(intChoiceAxisNo) = 3) Then
            grp_PLS_Iptmode_3.Checked = True
        End If

        grp_PLS_logic_1.Checked = ((PLS_logic(intChoiceAxisNo) <> 0))
        grp_PLS_logic_0.Checked = ((PLS_logic(intChoiceAxisNo) = 0))

        'Modify on 2014.2.26 begin
        txt_move_ratio.Text = Str(move_ratio(intChoiceAxisNo))
        'Modify on 2014.2.26 end

        check1_flag = 1
        ' Each check box mirrors one bit of int_factor. Boxes 0 to 12 map to masks 1, 2, 4, &H10,
        ' &H20, &H40, &H80, &H400, &H800, &H1000, &H4000, &H8000 and &H10000, and bits &H8, &H100,
        ' &H200 and &H2000 have no box. For example, int_factor = 20 (&H14) checks boxes 2 and 3
        ' only.
        If (int_factor(intChoiceAxisNo) And &H1S) > 0 Then
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H2S) > 0 Then
            grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H4S) > 0 Then
            grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H10S) > 0 Then
            grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H20S) > 0 Then
            grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H40S) > 0 Then
            grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H80S) > 0 Then
            grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H400S) > 0 Then
            grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H800S) > 0 Then
            grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H1000S) > 0 Then
            grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H4000S) > 0 Then
            grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' The last two masks are written as Integer literals because &H8000 and &H10000 do not fit
        ' a positive Short.
        If (int_factor(intChoiceAxisNo) And &H8000) > 0 Then
            grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If (int_factor(intChoiceAxisNo) And &H10000) > 0 Then ' Modigy on  2014.3.5
            grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' check1_flag is 1 only while the check states above are assigned, so any
        ' CheckStateChanged events they raise occur with the flag set. It returns to 0 afterwards.
        check1_flag = 0

        ' Str puts a leading space before non-negative numbers. For example, card 2 displays as
        ' "Card no : Card  2" with two spaces.
        Configurate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
        Configurate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
    End Sub

	''' <summary>
	''' The card index must advance before DisplayData runs, because DisplayData reads the arrays
	''' through the chosen axis index.
	''' </summary>
	Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
		Call NextChoiceCardNo(CARDS_PCI_8154_Status)
		Call DisplayData()
		Call DisplayCardInfo()
	End Sub

	''' <summary>
	''' The axis is advanced first so that the redraw and the card information both show the new
	''' axis.
	''' </summary>
	Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
		Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
		Call DisplayData()
		Call DisplayCardInfo()
	End Sub

	Private Sub grp_alm_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged
		' The handler continues only while DefInstance.IsInitializing is True. Otherwise it
		' returns without changing the array or the card.
		If Not DefInstance.IsInitializing Then Exit Sub
        ' eventSender is late-bound, which Option Strict Off allows. Both buttons of a pair raise
        ' CheckedChanged on a switch, and only the one becoming checked acts, so the card receives
        ' one call per change.
        If eventSender.Checked Then
            alm_logic(intChoiceAxisNo) = 0
            ' The card call takes logic and mode together, so the stored alm_mode is resent
            ' unchanged alongside the new logic value.
            Call B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
	End Sub

	Private Sub grp_alm_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            alm_logic(intChoiceAxisNo) = 1
            Call B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
	End Sub

	''' <summary>
	''' Changing the mode resends the stored alm_logic with it, keeping the pair on the card
	''' consistent with the arrays.
	''' </summary>
	Private Sub grp_alm_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            alm_mode(intChoiceAxisNo) = 0
            Call B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
	End Sub

	Private Sub grp_alm_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_alm_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            alm_mode(intChoiceAxisNo) = 1
            Call B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        End If
	End Sub

	Private Sub grp_inp_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            inp_logic(intChoiceAxisNo) = 0
            ' B_8154_set_inp takes enable before logic, which is the reverse of the order of the
            ' control names.
            Call B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
	End Sub

	Private Sub grp_inp_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_logic_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            inp_logic(intChoiceAxisNo) = 1
            Call B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
	End Sub

	''' <summary>
	''' Disabling the input resends the current inp_logic, so the logic choice is kept on the card.
	''' </summary>
	Private Sub grp_inp_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_inp_enable_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            inp_enable(intChoiceAxisNo) = 0
            Call B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        End If
	End Sub

	''' <summary>
	''' Writes all settings to disk; it does not read them back. The selected card's driver and DLL
	''' versions go to the System section. Each present card gets a Card section with its firmware
	''' version and four Axis sections. A second INI file then receives further per-axis values.
	''' </summary>
	Public Sub Save_Config54()
		Dim ResultValue As Long
		Dim strTemp As String
        Dim DriverVersion As Integer
        Dim FirmwareVersion As Integer
        Dim DLLVersion As Integer

        Dim CardNo As Integer
		Dim AxisNo As Integer
		Dim section As String

		Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor
		' The previous cursor is saved here and put back as the method's last step.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		' DesFile is a shared field, not a local. When this method ends it holds the 8154MC.ini
		' path.
		DesFile = WinDir & "\8154.ini"

        ' The driver and DLL versions are read from the selected card. Each present card below is
        ' queried for its own FirmwareVersion.
        Call B_8154_get_version(intChoiceCardNo, FirmwareVersion, DriverVersion, DLLVersion)

		section = "System"
		' WritePrivateProfileString creates the file, section or key when missing and replaces an
		' existing key's value. Saving repeatedly therefore overwrites values rather than adding
		' duplicates.
		ResultValue = WritePrivateProfileString(section, "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)

		' With Option Strict Off, the Integer version is converted implicitly to its decimal text.
		strTemp = DriverVersion
		section = "System"
		ResultValue = WritePrivateProfileString(section, "DRVIER_Ver", strTemp, DesFile)

		strTemp = DLLVersion
		section = "System"
		ResultValue = WritePrivateProfileString(section, "DLL_Ver", strTemp, DesFile)

		' Cards whose status entry is False are skipped. Any sections already in the file for
		' those cards or their axes remain as they were.
		For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
			If (CARDS_PCI_8154_Status(CardNo)) Then

				section = "Card" & CStr(CardNo)

                ' This call also refreshes DriverVersion and DLLVersion, but only FirmwareVersion
                ' is written for each card.
                Call B_8154_get_version(CardNo, FirmwareVersion, DriverVersion, DLLVersion)
                strTemp = FirmwareVersion
				ResultValue = WritePrivateProfileString(section, "FIRMWARE_Ver", strTemp, DesFile)

				' Each card owns four consecutive axis numbers. For example, card 1 writes the
				' sections Axis4 to Axis7.
				For AxisNo = 4 * CardNo To (4 * CardNo + 3)

					' Axis sections are top-level sections named by the global axis number, not
					' nested under the Card section.
					section = "Axis" & CStr(AxisNo)

					strTemp = CStr(alm_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ALM_logic", strTemp, DesFile)

					strTemp = CStr(alm_mode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ALM_Mode", strTemp, DesFile)

					strTemp = CStr(inp_enable(AxisNo))
					ResultValue = WritePrivateProfileString(section, "INP_Enable", strTemp, DesFile)

					strTemp = CStr(inp_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "INP_Logic", strTemp, DesFile)

					strTemp = CStr(LIMIT_Logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "LIMIT_Logic", strTemp, DesFile)

					strTemp = CStr(pcs_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PCS_Logic", strTemp, DesFile)

					strTemp = CStr(ltc_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "LTC_Logic", strTemp, DesFile)

					strTemp = CStr(erc_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ERC_Logic", strTemp, DesFile)

					strTemp = CStr(ERC_Pulse_Width(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ERC_Pulse_Width", strTemp, DesFile)

					strTemp = CStr(erc_mode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ERC_Mode", strTemp, DesFile)

					strTemp = CStr(PLS_Iptmode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PLS_Iptmode", strTemp, DesFile)

					strTemp = CStr(PLS_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PLS_logic", strTemp, DesFile)

					strTemp = CStr(PLS_outmode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PLS_outmode", strTemp, DesFile)


					' CStr writes move_ratio without the leading space that Str adds when the same
					' value is shown on the form.
					strTemp = CStr(move_ratio(AxisNo))
					ResultValue = WritePrivateProfileString(section, "Move_Ratio", strTemp, DesFile)

					strTemp = CStr(ltc_src(AxisNo))
					ResultValue = WritePrivateProfileString(section, "LTC_Src", strTemp, DesFile)

					strTemp = CStr(Feedback_Src(AxisNo))
					ResultValue = WritePrivateProfileString(section, "Feedback_Src", strTemp, DesFile)

					' Home_mode is written to both INI files under the same key name.
					strTemp = CStr(Home_mode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "Home_mode", strTemp, DesFile)

					strTemp = CStr(org_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ORG_Logic", strTemp, DesFile)

					strTemp = CStr(ez_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "EZ_Logic", strTemp, DesFile)

					strTemp = CStr(ez_count(AxisNo))
					ResultValue = WritePrivateProfileString(section, "EZ_Count", strTemp, DesFile)

					strTemp = CStr(ERC_Out(AxisNo))
					ResultValue = WritePrivateProfileString(section, "ERC_Out", strTemp, DesFile)

					strTemp = CStr(PLUS_Limit(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PLUS_Limit", strTemp, DesFile)

					strTemp = CStr(NEG_Limit(AxisNo))
					ResultValue = WritePrivateProfileString(section, "NEG_Limit", strTemp, DesFile)

					strTemp = CStr(FA_Speed(AxisNo))
					ResultValue = WritePrivateProfileString(section, "FA_Speed", strTemp, DesFile)

					strTemp = CStr(sd_mode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "SD_Mode", strTemp, DesFile)

					strTemp = CStr(sd_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "SD_Logic", strTemp, DesFile)

					strTemp = CStr(sd_latch(AxisNo))
					ResultValue = WritePrivateProfileString(section, "SD_Latch", strTemp, DesFile)

					strTemp = CStr(SVON_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "SVON_logic", strTemp, DesFile)

					strTemp = CStr(gpio_logic(AxisNo))
					ResultValue = WritePrivateProfileString(section, "gpio_logic", strTemp, DesFile)

					strTemp = CStr(PIN23(AxisNo))
					ResultValue = WritePrivateProfileString(section, "PIN23", strTemp, DesFile)

					strTemp = CStr(Limit_mode(AxisNo))
					ResultValue = WritePrivateProfileString(section, "Limit_mode", strTemp, DesFile)
				Next
			End If
		Next

		' Modify on 2014.2.24 begin
        DesFile = WinDir & "\8154MC.ini"
        ' The second file reuses the same card and axis loop, so it covers exactly the axes
        ' written to 8154.ini.
        For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If (CARDS_PCI_8154_Status(CardNo)) Then
                section = "Card" & CStr(CardNo)
                For AxisNo = 4 * CardNo To (4 * CardNo + 3)
                    ' Only the Axis section name is used for writing in this loop.
                    section = "Axis" & CStr(AxisNo)

                    ' The whole bit mask is stored as one decimal number. For example, boxes 2 and
                    ' 3 checked gives "20".
                    strTemp = CStr(int_factor(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "int_factor", strTemp, DesFile)

                    strTemp = CStr(Soft_Limit_enable(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "Soft_Limit_enable", strTemp, DesFile)

                    strTemp = CStr(Soft_Limit_mode(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "Soft_Limit_mode", strTemp, DesFile)

                    strTemp = CStr(sd_enable(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "sd_enable", strTemp, DesFile)


                    strTemp = CStr(Speed_range(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "Speed_range", strTemp, DesFile)

                    ' This repeats the Home_mode value already saved in 8154.ini, so both files
                    ' hold the same value.
                    strTemp = CStr(Home_mode(AxisNo))
                    ResultValue = WritePrivateProfileString(section, "Home_mode", strTemp, DesFile)

                Next
            End If
        Next

		' Modify on 2014.2.24 end
		Me.Cursor = oldCursor
	End Sub
End Class
