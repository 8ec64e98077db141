' Loads and saves the per-axis settings for the 8132 card type from a text file in the Windows
' folder, and sends right-clicks on the settings form's option controls to a help display.
' Load_Config32 and Save_Config32 share the module-level setting arrays, the DesFile path and file
' number 1, so neither may run while the other holds that number open. The file holds each array
' as a block of values with no labels, so the read order in Load_Config32 must match the write
' order in Save_Config32 exactly. Each MouseDown handler passes a fixed key string to frmhelp_txt
' when the right button is pressed.
Option Strict Off
Option Explicit On
Partial Friend Class Config32
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
	'Config Array
	'Load Config data for 8132 axis setting
	Sub Load_Config32()
		' The path is rebuilt on every call, so a change to WinDir between calls points load and
		' save at different files. When the file is missing, defaults are filled in and nothing is
		' written, so the file first appears only after a save.
		DesFile = WinDir & "\8132.cfg"

		' Dir returns an empty string when no file matches the path, which selects the defaults
		' branch below.
		If Dir(DesFile) <> "" Then
			' File number 1 is fixed, and FileOpen raises an error if that number is already open,
			' so this must not overlap with Save_Config32 or any other user of number 1.
			FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
			Try
			' A Byte counter is enough for 0 through 23, and each loop uses the next 24 fields of
			' the file, one per element.
			Dim i As Byte
			For i = 0 To 23
				' Input converts the next field to the element's type. If the file runs out of
				' fields or a field will not convert, an exception leaves the method after the
				' Finally block closes the file. Arrays already read keep their new values, and
				' the rest keep their old ones.
				Input(1, PLS_outmode_320(i))
			Next
			For i = 0 To 23
				Input(1, PLS_iptmode_320(i))
			Next
			For i = 0 To 23
				Input(1, CNT_src_320(i))
			Next
			For i = 0 To 23
				Input(1, HOME_mode_320(i))
			Next
			For i = 0 To 23
				Input(1, ORG_logic_320(i))
			Next
			For i = 0 To 23
				Input(1, ORG_Latch_320(i))
			Next
			For i = 0 To 23
				Input(1, EZ_logic_320(i))
			Next
			For i = 0 To 23
				Input(1, SD_logic_320(i))
			Next
			For i = 0 To 23
				Input(1, SD_Enable_320(i))
			Next
			For i = 0 To 23
				Input(1, INP_logic_320(i))
			Next
			For i = 0 To 23
				Input(1, INP_Enable_320(i))
			Next
			For i = 0 To 23
				Input(1, ALM_logic_320(i))
			Next
			For i = 0 To 23
				Input(1, ALM_mode_320(i))
			Next
			For i = 0 To 23
				Input(1, MANU_iptmode_320(i))
			Next
			For i = 0 To 23
				Input(1, OP_mode_320(i))
			Next
			For i = 0 To 23
				Input(1, INT_factor_320(i))
			Next
			For i = 0 To 23
				' This block is read last, so a file that ends early anywhere above leaves the
				' scaling ratios unread.
				Input(1, SCALING_factor_ratio_320(i))
			Next

			Finally
			' The file is closed after the values are read, or when a read fails, which frees
			' number 1 for the next open.
			FileClose(1)
			End Try
		Else
			' Defaults are laid out two entries per card, and the index i * 2 + j puts card i's
			' axis j at position 2i + j. For example, card 3 axis 1 lands at index 7. This branch
			' sets only indices 0 through 2 * MAX_PCI_CARDS - 1.
			Dim i, j As Byte
			For i = 0 To MAX_PCI_CARDS - 1
				For j = 0 To 1
					PLS_outmode_320(i * 2 + j) = 0
					' This setting defaults to 2, while most of the others default to 0.
					PLS_iptmode_320(i * 2 + j) = 2
					CNT_src_320(i * 2 + j) = 0
					HOME_mode_320(i * 2 + j) = 0
					ORG_logic_320(i * 2 + j) = 0
					ORG_Latch_320(i * 2 + j) = 0
					EZ_logic_320(i * 2 + j) = 0
					SD_logic_320(i * 2 + j) = 0
					SD_Enable_320(i * 2 + j) = 0
					INP_logic_320(i * 2 + j) = 0
					INP_Enable_320(i * 2 + j) = 0
					ALM_logic_320(i * 2 + j) = 0
					ALM_mode_320(i * 2 + j) = 0
					MANU_iptmode_320(i * 2 + j) = 0
					OP_mode_320(i * 2 + j) = 0
					INT_factor_320(i * 2 + j) = 0
					' The scaling ratio defaults to 1 rather than 0, which makes it the only other
					' nonzero default.
					SCALING_factor_ratio_320(i * 2 + j) = 1
				Next
			Next
		End If

	End Sub
	Sub Save_Config32()
		' Writes to the same path Load_Config32 reads from. OpenMode.Output creates the file, or
		' overwrites an existing one from the start.
		DesFile = WinDir & "\8132.cfg"

		' Uses the same file number as Load_Config32, so the two must not run at the same time.
		FileOpen(1, DesFile, OpenMode.Output)
		Dim i As Byte
		' PrintLine writes each value on its own line. The blocks follow the order Load_Config32
		' reads them in, so a new setting must be added at the same position in both methods.
		For i = 0 To 23
			PrintLine(1, PLS_outmode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, PLS_iptmode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, CNT_src_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, HOME_mode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, ORG_logic_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, ORG_Latch_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, EZ_logic_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, SD_logic_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, SD_Enable_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, INP_logic_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, INP_Enable_320(i))
		Next

		' The alarm blocks follow the INP blocks with no separator, because the file has no labels
		' and only position identifies each value.
		For i = 0 To 23
			PrintLine(1, ALM_logic_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, ALM_mode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, MANU_iptmode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, OP_mode_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, INT_factor_320(i))
		Next
		For i = 0 To 23
			PrintLine(1, SCALING_factor_ratio_320(i))
		Next
		' Closing flushes the written lines and frees file number 1 for the next load or save.
		FileClose(1)
	End Sub


	''' <summary>
	''' Goes on only while DefInstance.IsInitializing is True, and a press is ignored when it is
	''' False. A right click passes the literal key to frmhelp_txt, and any other button falls
	''' through with no action.
	''' </summary>
	Private Sub PIA_Enable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIA_Enable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIA_Enable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' Same pattern with its own key. The key is literal text, so renaming the control in the
	''' designer does not change it.
	''' </summary>
	Private Sub PIA_Disable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIA_Disable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIA_Disable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub Scaling_Factor_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Scaling_Factor.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "Scaling_Factor"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The three phase-mode options and the CW/CCW option each send their own key. Which help
	''' request is made depends on the option that was right-clicked, not on the option that is
	''' selected.
	''' </summary>
	Private Sub PIM_4x_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIM_4x_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIM_4x_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub PIM_2X_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIM_2X_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIM_2X_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub PIM_1X_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIM_1X_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIM_1X_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub PIM_CWCCW_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PIM_CWCCW_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "PIM_CWCCW_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' This handler only requests help. Nothing here changes which ORG option is selected.
	''' </summary>
	Private Sub ORG_Active_Low_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ORG_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ORG_Active_Low"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ORG_Active_High_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ORG_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ORG_Active_High"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ORG_Latch_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ORG_Latch.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ORG_Latch"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ORG_Donot_Latch_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ORG_Donot_Latch.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ORG_Donot_Latch"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The same guard applies here: while IsInitializing is False, even a right click on an IS
	''' option makes no help request.
	''' </summary>
	Private Sub IS_Active_Low_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles IS_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "IS_Active_Low"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub IS_Active_High_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles IS_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "IS_Active_High"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The SD group has four handlers with separate keys, two for enabling and two for logic level.
	''' </summary>
	Private Sub SD_Disable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SD_Disable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "SD_Disable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub SD_Enable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SD_Enable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "SD_Enable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub SD_Active_Low_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SD_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "SD_Active_Low"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub SD_Active_High_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SD_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "SD_Active_High"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The alarm logic options and stop-mode options each pass a key whose text matches the name of
	''' the control in their Handles clause.
	''' </summary>
	Private Sub ALM_Active_Low_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ALM_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ALM_Active_Low"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ALM_Active_High_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ALM_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ALM_Active_High"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ALM_Decel_Then_Stop_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ALM_Decel_Then_Stop.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ALM_Decel_Then_Stop"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub ALM_Immed_Stop_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ALM_Immed_Stop.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "ALM_Immed_Stop"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The INP group mirrors the SD group's enable and logic options, with four keys of its own.
	''' </summary>
	Private Sub INP_Disable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INP_Disable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INP_Disable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INP_Enable_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INP_Enable.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INP_Enable"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INP_Active_Low_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INP_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INP_Active_Low"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INP_Active_High_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INP_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INP_Active_High"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The MPIM keys differ from the PIM keys above in their prefix and in the AB in the name, so
	''' matching modes in the two groups still send distinct keys.
	''' </summary>
	Private Sub MPIM_4X_AB_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MPIM_4X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "MPIM_4X_AB_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub MPIM_2X_AB_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MPIM_2X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "MPIM_2X_AB_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub MPIM_1X_AB_Phase_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MPIM_1X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "MPIM_1X_AB_Phase_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub MPIM_CWCCW_Mode_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MPIM_CWCCW_Mode.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "MPIM_CWCCW_Mode"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' Each INT_Factor option sends its own key, keeping the IEL, ALM, HMF, OMF and RDY suffixes
	''' exactly as written.
	''' </summary>
	Private Sub INT_Factor_IEL_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_IEL.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INT_Factor_IEL"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INT_Factor_ALM_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_ALM.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INT_Factor_ALM"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INT_Factor_HMF_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_HMF.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INT_Factor_HMF"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INT_Factor_OMF_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_OMF.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INT_Factor_OMF"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub INT_Factor_RDY_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_RDY.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "INT_Factor_RDY"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The three HM_ORG options send three distinct keys. A left click does nothing in these
	''' handlers.
	''' </summary>
	Private Sub HM_ORG_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "HM_ORG"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub HM_ORG_IHS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG_IHS.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "HM_ORG_IHS"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub HM_ORG_ILS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG_ILS.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "HM_ORG_ILS"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' The Next_Card and Next_Axis controls use the same right-click help path. Their normal action
	''' is not handled in these methods.
	''' </summary>
	Private Sub Next_Card_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "Next_Card"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	Private Sub Next_Axis_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "Next_Axis"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub


	''' <summary>
	''' Right-clicking Load_Default only requests help. This handler does not touch the setting
	''' arrays or apply the defaults that Load_Config32 uses.
	''' </summary>
	Private Sub Load_Default_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Load_Default.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub

		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim outStr As String
			outStr = "Load_Default"
			Call frmhelp_txt(outStr)

			Exit Sub
		End If

	End Sub

End Class
