' Shows users the code line that each PCI-8134 configuration control stands for, writes the stored
' settings for the chosen axis to the pci_8134 driver, and polls that axis's I/O status on a timer
' to colour the indicator panels. Every member works on the per-axis arrays (the *_340 names) at
' index intChoiceAxisNo, so changing the axis switches which settings are shown, written and
' polled. DefInstance.IsInitializing is the shared gate: Timer1_Tick polls only while it is True,
' and the Closed handler sets it False. ConfigurateData only sends what is already in the arrays,
' so the arrays must be filled before it is called.
Option Strict Off
Option Explicit On
Partial Friend Class Config34
	Inherits System.Windows.Forms.Form

	'****************************
	'*  PCI-8134                *
	'****************************
	
	Private Sub frmhelp_txt(ByVal sendbox As String)
		' Maps a control name to the matching assignment text and shows it in frmhelpa's box. It
		' only builds text and changes no array. There is no Case Else, so an unknown name leaves
		' txtfrmhelp as it was and the box shows the previous help again.
		Select Case sendbox
			Case "POMA_B_Phase_Mode"
				txtfrmhelp = "PLS_outmode_340(intChoiceAxisNo) = 0"
			Case "POM_CWCCW_Mode"
				txtfrmhelp = "PLS_outmode_340(intChoiceAxisNo) = 1"
			Case "PIA_Enable"
				txtfrmhelp = "CNT_src_340(intChoiceAxisNo) = 1"
			Case "Scaling_Factor"
				txtfrmhelp = "SCALING_factor_ratio_340(intChoiceAxisNo) = SF"
			Case "PIA_Disable"
				txtfrmhelp = "CNT_src_340(intChoiceAxisNo) = 0"
			Case "PIM_4x_Phase_Mode"
				txtfrmhelp = "PLS_iptmode_340(intChoiceAxisNo) = 2"
			Case "PIM_2X_Phase_Mode"
				txtfrmhelp = "PLS_iptmode_340(intChoiceAxisNo) = 1"
			Case "PIM_1X_Phase_Mode"
				txtfrmhelp = "PLS_iptmode_340(intChoiceAxisNo) = 0"
			Case "PIM_CWCCW_Mode"
				txtfrmhelp = "PLS_iptmode_340(intChoiceAxisNo) = 3"
			Case "ORG_Active_Low"
				txtfrmhelp = "ORG_logic_340(intChoiceAxisNo) = 0"
			Case "ORG_Active_High"
				txtfrmhelp = "ORG_logic_340(intChoiceAxisNo) = 1"
			Case "ORG_Latch"
				txtfrmhelp = "ORG_Latch_340(intChoiceAxisNo) = 1"
			Case "ORG_Donot_Latch"
				txtfrmhelp = "ORG_Latch_340(intChoiceAxisNo) = 0"
			Case "IS_Active_Low"
				txtfrmhelp = "EZ_logic_340(intChoiceAxisNo) = 0"
			Case "IS_Active_High"
				txtfrmhelp = "EZ_logic_340(intChoiceAxisNo) = 1"
			Case "SD_Disable"
				txtfrmhelp = "SD_Enable_340(intChoiceAxisNo) = 0"
			Case "SD_Enable"
				txtfrmhelp = "SD_Enable_340(intChoiceAxisNo) = 1"
			Case "SD_Active_Low"
				txtfrmhelp = "SD_logic_340(intChoiceAxisNo) = 0"
			Case "SD_Active_High"
				txtfrmhelp = "SD_logic_340(intChoiceAxisNo) = 1"
			Case "ALM_Active_Low"
				txtfrmhelp = "ALM_logic_340(intChoiceAxisNo) = 0"
			Case "ALM_Active_High"
				txtfrmhelp = "ALM_logic_340(intChoiceAxisNo) = 1"
			Case "ALM_Immed_Stop"
				txtfrmhelp = "ALM_mode_340(intChoiceAxisNo) = 0"
			Case "ALM_Decel_Then_Stop"
				txtfrmhelp = "ALM_mode_340(intChoiceAxisNo) = 1"
			Case "INP_Disable"
				txtfrmhelp = "INP_Enable_340(intChoiceAxisNo) = 0"
			Case "INP_Enable"
				txtfrmhelp = "INP_Enable_340(intChoiceAxisNo) = 1"
			Case "INP_Active_Low"
				txtfrmhelp = "INP_logic_340(intChoiceAxisNo) = 0"
			Case "INP_Active_High"
				txtfrmhelp = "INP_logic_340(intChoiceAxisNo) = 1"
			Case "MPIM_4X_AB_Phase_Mode"
				txtfrmhelp = "MANU_iptmode_340(intChoiceAxisNo) = 2"
			Case "MPIM_2X_AB_Phase_Mode"
				txtfrmhelp = "MANU_iptmode_340(intChoiceAxisNo) = 1"
			Case "MPIM_1X_AB_Phase_Mode"
				txtfrmhelp = "MANU_iptmode_340(intChoiceAxisNo) = 0"
			Case "MPIM_CWCCW_Mode"
				txtfrmhelp = "MANU_iptmode_340(intChoiceAxisNo) = 3"
			Case "INT_Factor_IEL"
				txtfrmhelp = ""
				' The interrupt-factor texts show INT_factor_340 being built by adding a fixed
				' weight for each checked box. For example, with ALM and OMF checked and the rest
				' unchecked, the total is 0 + 4 + 64 = 68.
				txtfrmhelp = txtfrmhelp & "If (INT_Factor_IEL.CheckState = 1) Then                                  " & vbNewLine
				txtfrmhelp = txtfrmhelp & "    INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 3" & vbNewLine
				txtfrmhelp = txtfrmhelp & "End If                                                                   " & vbNewLine
			Case "INT_Factor_ALM"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (INT_Factor_ALM.CheckState = 1) Then                                  " & vbNewLine
				txtfrmhelp = txtfrmhelp & "    INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 4" & vbNewLine
				txtfrmhelp = txtfrmhelp & "End If                                                                   " & vbNewLine
			Case "INT_Factor_HMF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (INT_Factor_HMF.CheckState = 1) Then                                   " & vbNewLine
				txtfrmhelp = txtfrmhelp & "    INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 32" & vbNewLine
				txtfrmhelp = txtfrmhelp & "End If                                                                    " & vbNewLine
			Case "INT_Factor_OMF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (INT_Factor_OMF.CheckState = 1) Then                                   " & vbNewLine
				txtfrmhelp = txtfrmhelp & "    INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 64" & vbNewLine
				txtfrmhelp = txtfrmhelp & "End If                                                                    " & vbNewLine
			Case "INT_Factor_RDY"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (INT_Factor_RDY.CheckState = 1) Then                                        " & vbNewLine
				txtfrmhelp = txtfrmhelp & "    INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 8388608" & vbNewLine
				txtfrmhelp = txtfrmhelp & "End If                                                                         " & vbNewLine
			Case "HM_ORG"
				txtfrmhelp = "HOME_mode_340(intChoiceAxisNo) = 0"
			Case "HM_ORG_IHS"
				txtfrmhelp = "HOME_mode_340(intChoiceAxisNo) = 1"
			Case "HM_ORG_ILS"
				txtfrmhelp = "HOME_mode_340(intChoiceAxisNo) = 2"
			Case "Next_Card"
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
			Case "Next_Axis"
				txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
			Case "Load_Default"
				' Lists the default value of every per-axis setting as one line each. It is
				' display text only, so the real defaults must be kept in step with it by hand.
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "PLS_outmode_340(intChoiceAxisNo) = 0         " & vbNewLine
				txtfrmhelp = txtfrmhelp & "PLS_iptmode_340(intChoiceAxisNo) = 2         " & vbNewLine
				txtfrmhelp = txtfrmhelp & "CNT_src_340(intChoiceAxisNo) = 0             " & vbNewLine
				txtfrmhelp = txtfrmhelp & "HOME_mode_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "ORG_logic_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "ORG_Latch_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "EZ_logic_340(intChoiceAxisNo) = 0            " & vbNewLine
				txtfrmhelp = txtfrmhelp & "SD_logic_340(intChoiceAxisNo) = 0            " & vbNewLine
				txtfrmhelp = txtfrmhelp & "SD_Enable_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "INP_logic_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "INP_Enable_340(intChoiceAxisNo) = 0          " & vbNewLine
				txtfrmhelp = txtfrmhelp & "ALM_logic_340(intChoiceAxisNo) = 0           " & vbNewLine
				txtfrmhelp = txtfrmhelp & "ALM_mode_340(intChoiceAxisNo) = 0            " & vbNewLine
				txtfrmhelp = txtfrmhelp & "MANU_iptmode_340(intChoiceAxisNo) = 2        " & vbNewLine
				txtfrmhelp = txtfrmhelp & "OP_mode_340(intChoiceAxisNo) = 0             " & vbNewLine
				txtfrmhelp = txtfrmhelp & "INT_factor_340(intChoiceAxisNo) = 0          " & vbNewLine
				txtfrmhelp = txtfrmhelp & "SCALING_factor_ratio_340(intChoiceAxisNo) = 1" & vbNewLine
		End Select
		' Runs after every case, so the box is always refreshed, even when no case matched.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
	
	''' <summary>
	''' Clearing IsInitializing makes later Timer1_Tick calls exit at once, so the closed form's
	''' panels are no longer polled. Clearing bolConfig34a lets the form be opened again.
	''' </summary>
	Private Sub Config34_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		bolConfig34a = False
		DefInstance.IsInitializing = False
	End Sub
	
	''' <summary>
	''' Sends each stored setting for the chosen axis to the driver, one call per setting group.
	''' Only the axis index is passed, so the card that is addressed depends on the driver's own
	''' state. set_sd_logic always gets 0 as its middle argument, and set_manu_iptmode always gets 1
	''' as its last argument, whatever the arrays hold.
	''' </summary>
	Private Sub ConfigurateData()
		pci_8134.set_cnt_src(intChoiceAxisNo, CNT_src_340(intChoiceAxisNo))
		pci_8134.set_pls_iptmode(intChoiceAxisNo, PLS_iptmode_340(intChoiceAxisNo))

		pci_8134.set_move_ratio(intChoiceAxisNo, SCALING_factor_ratio_340(intChoiceAxisNo))

		' Home mode, ORG logic, ORG latch and EZ logic go to the driver together in one call, so
		' all four are taken from the arrays at the same moment.
		pci_8134.set_home_config(intChoiceAxisNo, HOME_mode_340(intChoiceAxisNo), ORG_logic_340(intChoiceAxisNo), ORG_Latch_340(intChoiceAxisNo), EZ_logic_340(intChoiceAxisNo))
		pci_8134.set_sd_logic(intChoiceAxisNo, SD_logic_340(intChoiceAxisNo), 0, SD_Enable_340(intChoiceAxisNo))
		pci_8134.set_pls_outmode(intChoiceAxisNo, PLS_outmode_340(intChoiceAxisNo))

		pci_8134.set_inp_logic(intChoiceAxisNo, INP_logic_340(intChoiceAxisNo), INP_Enable_340(intChoiceAxisNo))
		pci_8134.set_alm_logic(intChoiceAxisNo, ALM_logic_340(intChoiceAxisNo), ALM_mode_340(intChoiceAxisNo))

		pci_8134.set_manu_iptmode(intChoiceAxisNo, MANU_iptmode_340(intChoiceAxisNo), 1)
		pci_8134.set_int_factor(intChoiceAxisNo, INT_factor_340(intChoiceAxisNo))
	End Sub
	
	''' <summary>
	''' Polls only when the selected card type is exactly "PCI-8134" and the form is still
	''' initialised. Otherwise the tick does nothing and the panels keep their last colours.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		If ChoiceCardType = "PCI-8134" Then
			If Not DefInstance.IsInitializing Then Exit Sub
			Dim io_sts As Integer = 0

			' io_sts starts at 0 and is read back after this call, then passed on for decoding.
			pci_8134.get_io_status(intChoiceAxisNo, io_sts)

			process_io_status(io_sts)

		End If
	End Sub

	''' <summary>
	''' Decodes io_sts by checking the status weights from largest to smallest. When a weight fits,
	''' its panel turns green (OLE &amp;HFF00) and the weight is subtracted; otherwise the panel
	''' turns red (&amp;HFF). This works only if each weight is larger than the sum of all weights
	''' checked after it, so the order of the blocks must not change. Panels for a disabled feature
	''' are painted black (&amp;H0).
	''' </summary>
	Private Sub process_io_status(ByVal io_sts As Integer)

		' When INP is disabled, its weight is still removed so the smaller flags below are
		' compared correctly, and the panel is shown black instead of red or green.
		If INP_Enable_340(intChoiceAxisNo) = 1 Then
			If io_sts >= inp_sts Then
				IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - inp_sts
			Else
				IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else
			If io_sts >= inp_sts Then io_sts = io_sts - inp_sts
			IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If

		' The 1024 and 512 weights have no panel. They are stripped here so that, when set, they
		' do not turn on RDY or the flags after it.
		If io_sts >= 1024 Then io_sts = io_sts - 1024
		If io_sts >= 512 Then io_sts = io_sts - 512
		If io_sts >= 512 Then io_sts = io_sts - 512

		' From here on, each always-shown flag follows the same test-and-subtract pattern as the
		' INP block: green and subtract when set, red when not.
		If io_sts >= rdy_sts Then
			IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - rdy_sts
		Else
			IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		If io_sts >= svon_sts Then
			IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - svon_sts
		Else
			IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		If io_sts >= alm_switch Then
			IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - alm_switch
		Else
			IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		If io_sts >= idx_switch Then
			IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - idx_switch
		Else
			IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		If io_sts >= org_limit Then
			IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - org_limit
		Else
			IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		' The slow-down pair follows the same rule as INP. When SD is enabled, both MSD and PSD
		' are decoded; when disabled, their weights are removed and both panels turn black.
		If SD_Enable_340(intChoiceAxisNo) = 1 Then
			If io_sts >= nsd_switch Then
				IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - nsd_switch
			Else
				IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If

			If io_sts >= psd_switch Then
				IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = io_sts - psd_switch
			Else
				IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else
			If io_sts >= nsd_switch Then io_sts = io_sts - nsd_switch
			IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0) ' No process
			If io_sts >= psd_switch Then io_sts = io_sts - psd_switch
			IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0) ' No process
		End If

		' The limit flags are checked last because they have the smallest weights. Whatever
		' remains in io_sts after PEL is not used.
		If io_sts >= neg_limit Then
			IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - neg_limit
		Else
			IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

		If io_sts >= pos_limit Then
			IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = io_sts - pos_limit
		Else
			IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If

	End Sub

End Class
