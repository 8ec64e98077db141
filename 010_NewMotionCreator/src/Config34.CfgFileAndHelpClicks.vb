' Stores per-axis settings for seventeen arrays, declared outside these methods, in a text file in
' the Windows directory, and shows help when the form's option controls are right-clicked.
' Load_Config34 reads 816 values, 48 per array, in a fixed block order. Save_Config34 writes them
' back in exactly that order, one value per line, so the two methods must always change together.
' When the file is absent, Load_Config34 fills in defaults instead of reading. Each MouseDown
' handler passes its own fixed key to frmhelp_txt on a right-click, but only while DefInstance
' reports IsInitializing.
Option Strict Off
Option Explicit On

Partial Friend Class Config34
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Each Input call takes the next comma- or line-delimited field and converts it to the
	''' element's type, so the file must hold the arrays in the order Save_Config34 writes them. The
	''' same index means the same axis in every array, using the card * 4 + axis layout that the
	''' defaults branch shows.
	''' </summary>
	Public Sub Load_Config34()
		' In VB.NET this declares both i and j as Byte, not just j; 47 and the default-branch
		' counters fit within that range.
		Dim i, j As Byte
		' DesFile is not local, so after this line it keeps pointing at this file for any other
		' code that reads it.
		DesFile = WinDir & "\" & "8134.cfg"
		' Dir returns an empty string when no file matches, and that sends control to the defaults
		' branch below instead of reading.
		If Dir(DesFile) <> "" Then
			' Channel 1 is opened read-only. The Try that follows makes sure the channel is closed
			' even when a field fails to convert or the file ends early.
			FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
			Try
			For i = 0 To 47
				Input(1, PLS_outmode_340(i))
			Next i
			' The block for array n, counting from 0, starts at value 48 * n + 1, so this second
			' block starts at value 49.
			For i = 0 To 47
				Input(1, PLS_iptmode_340(i))
			Next i
			For i = 0 To 47
				Input(1, CNT_src_340(i))
			Next i
			For i = 0 To 47
				Input(1, HOME_mode_340(i))
			Next i
			For i = 0 To 47
				Input(1, ORG_logic_340(i))
			Next i
			For i = 0 To 47
				Input(1, ORG_Latch_340(i))
			Next i
			For i = 0 To 47
				Input(1, EZ_logic_340(i))
			Next i
			For i = 0 To 47
				Input(1, SD_logic_340(i))
			Next i
			' The enable flags form their own block right after the SD logic block. Both are read
			' separately, so a file that swaps them loads each into the other array without any
			' error.
			For i = 0 To 47
				Input(1, SD_Enable_340(i))
			Next i
			For i = 0 To 47
				Input(1, INP_logic_340(i))
			Next i
			For i = 0 To 47
				Input(1, INP_Enable_340(i))
			Next i
			For i = 0 To 47
				Input(1, ALM_logic_340(i))
			Next i
			For i = 0 To 47
				Input(1, ALM_mode_340(i))
			Next i
			For i = 0 To 47
				Input(1, MANU_iptmode_340(i))
			Next i
			For i = 0 To 47
				Input(1, OP_mode_340(i))
			Next i
			For i = 0 To 47
				Input(1, INT_factor_340(i))
			Next i
			' This is the 17th and last block. It starts at value 48 * 16 + 1 = 769 and ends at
			' value 816.
			For i = 0 To 47
				Input(1, SCALING_factor_ratio_340(i))
			Next i
			Finally
			' The channel closes after the 816 values are read, or when a read fails. Any values
			' beyond those at the end of the file are ignored.
			FileClose(1)
			End Try
		Else
			' Without a file, only indices below MAX_PCI_CARDS * 4 are set, four axes per card at
			' index i * 4 + j. For example, card 2, axis 3 (both counted from 0) is index 2 * 4 +
			' 3 = 11. Entries at or above MAX_PCI_CARDS * 4 keep whatever they held before.
			For i = 0 To MAX_PCI_CARDS - 1
				For j = 0 To 3
					PLS_outmode_340(i * 4 + j) = 0
					' The pulse input mode defaults to 2, while every other integer setting in
					' this loop defaults to 0.
					PLS_iptmode_340(i * 4 + j) = 2
					CNT_src_340(i * 4 + j) = 0
					HOME_mode_340(i * 4 + j) = 0
					ORG_logic_340(i * 4 + j) = 0
					ORG_Latch_340(i * 4 + j) = 0
					EZ_logic_340(i * 4 + j) = 0
					SD_logic_340(i * 4 + j) = 0
					SD_Enable_340(i * 4 + j) = 0
					INP_logic_340(i * 4 + j) = 0
					INP_Enable_340(i * 4 + j) = 0
					ALM_logic_340(i * 4 + j) = 0
					ALM_mode_340(i * 4 + j) = 0
					MANU_iptmode_340(i * 4 + j) = 0
					OP_mode_340(i * 4 + j) = 0
					INT_factor_340(i * 4 + j) = 0
					' The scaling ratio defaults to 1.0 rather than 0. The # suffix makes the
					' literal a Double.
					SCALING_factor_ratio_340(i * 4 + j) = 1.0#
				Next j
			Next i
		End If
	End Sub
	''' <summary>
	''' Writes the 17 arrays in the same block order that Load_Config34 reads them, 48 values each.
	''' Adding, removing or reordering a block here without the same change there shifts every later
	''' value into the wrong array on the next load.
	''' </summary>
	Public Sub Save_Config34()
		Dim i As Byte
		DesFile = WinDir & "\" & "8134.cfg"
		' OpenMode.Output creates the file or truncates an existing one, so the old settings are
		' gone as soon as this call succeeds.
		FileOpen(1, DesFile, OpenMode.Output)
		For i = 0 To 47
			' PrintLine puts each value on its own line, and Input in Load_Config34 reads it back
			' as one field per call.
			PrintLine(1, PLS_outmode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, PLS_iptmode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, CNT_src_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, HOME_mode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, ORG_logic_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, ORG_Latch_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, EZ_logic_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, SD_logic_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, SD_Enable_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, INP_logic_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, INP_Enable_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, ALM_logic_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, ALM_mode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, MANU_iptmode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, OP_mode_340(i))
		Next i
		For i = 0 To 47
			PrintLine(1, INT_factor_340(i))
		Next i
		For i = 0 To 47
			' This is the last block; after it the file holds exactly 17 * 48 = 816 lines.
			PrintLine(1, SCALING_factor_ratio_340(i))
		Next i
		' Closing the channel flushes buffered output, so the file on disk may be incomplete until
		' this line runs.
		FileClose(1)
	End Sub
	''' <summary>
	''' Shows help for this control on a right-click. The early return means help appears only while
	''' DefInstance.IsInitializing is True; left and middle clicks do nothing either way.
	''' </summary>
	Private Sub POMA_B_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles POMA_B_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			' The key is a fixed literal equal to the control's name and is not taken from sender,
			' so renaming the control leaves this text unchanged.
			Call frmhelp_txt("POMA_B_Phase_Mode")
		End If
	End Sub
	Private Sub POM_CWCCW_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles POM_CWCCW_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("POM_CWCCW_Mode")
		End If
	End Sub
	Private Sub PIA_Enable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIA_Enable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIA_Enable")
		End If
	End Sub
	''' <summary>
	''' The help key matches the Handles target, the same one-control, one-key pattern that every
	''' handler in this file follows.
	''' </summary>
	Private Sub Scaling_Factor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Scaling_Factor.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Scaling_Factor")
		End If
	End Sub
	Private Sub PIA_Disable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIA_Disable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIA_Disable")
		End If
	End Sub
	Private Sub PIM_4x_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIM_4x_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIM_4x_Phase_Mode")
		End If
	End Sub
	Private Sub PIM_2X_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIM_2X_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIM_2X_Phase_Mode")
		End If
	End Sub
	Private Sub PIM_1X_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIM_1X_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIM_1X_Phase_Mode")
		End If
	End Sub
	Private Sub PIM_CWCCW_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PIM_CWCCW_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("PIM_CWCCW_Mode")
		End If
	End Sub
	''' <summary>
	''' Each option in the ORG pairs (Active_Low/Active_High and Latch/Donot_Latch) has its own
	''' handler and key, so help needs an entry for each option, not each group.
	''' </summary>
	Private Sub ORG_Active_Low_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ORG_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ORG_Active_Low")
		End If
	End Sub
	Private Sub ORG_Active_High_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ORG_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ORG_Active_High")
		End If
	End Sub
	Private Sub ORG_Latch_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ORG_Latch.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ORG_Latch")
		End If
	End Sub
	Private Sub ORG_Donot_Latch_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ORG_Donot_Latch.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ORG_Donot_Latch")
		End If
	End Sub
	Private Sub IS_Active_Low_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IS_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("IS_Active_Low")
		End If
	End Sub
	Private Sub IS_Active_High_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IS_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("IS_Active_High")
		End If
	End Sub
	Private Sub SD_Disable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SD_Disable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("SD_Disable")
		End If
	End Sub
	''' <summary>
	''' This handler shares the SD_Enable prefix with the SD_Enable_340 array, but it only checks
	''' the mouse button and never touches the array.
	''' </summary>
	Private Sub SD_Enable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SD_Enable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("SD_Enable")
		End If
	End Sub
	Private Sub SD_Active_Low_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SD_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("SD_Active_Low")
		End If
	End Sub
	Private Sub SD_Active_High_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SD_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("SD_Active_High")
		End If
	End Sub
	Private Sub ALM_Active_Low_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ALM_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ALM_Active_Low")
		End If
	End Sub
	Private Sub ALM_Active_High_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ALM_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ALM_Active_High")
		End If
	End Sub
	Private Sub ALM_Decel_Then_Stop_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ALM_Decel_Then_Stop.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ALM_Decel_Then_Stop")
		End If
	End Sub
	Private Sub ALM_Immed_Stop_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ALM_Immed_Stop.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("ALM_Immed_Stop")
		End If
	End Sub
	Private Sub INP_Disable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INP_Disable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INP_Disable")
		End If
	End Sub
	Private Sub INP_Enable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INP_Enable.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INP_Enable")
		End If
	End Sub
	Private Sub INP_Active_Low_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INP_Active_Low.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INP_Active_Low")
		End If
	End Sub
	Private Sub INP_Active_High_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INP_Active_High.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INP_Active_High")
		End If
	End Sub
	''' <summary>
	''' The MPIM handlers send keys that differ from the PIM ones only by their prefix and case, for
	''' example "MPIM_4X_AB_Phase_Mode" versus "PIM_4x_Phase_Mode". Any lookup done by frmhelp_txt
	''' therefore sees them as distinct strings.
	''' </summary>
	Private Sub MPIM_4X_AB_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MPIM_4X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("MPIM_4X_AB_Phase_Mode")
		End If
	End Sub
	Private Sub MPIM_2X_AB_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MPIM_2X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("MPIM_2X_AB_Phase_Mode")
		End If
	End Sub
	Private Sub MPIM_1X_AB_Phase_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MPIM_1X_AB_Phase_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("MPIM_1X_AB_Phase_Mode")
		End If
	End Sub
	Private Sub MPIM_CWCCW_Mode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MPIM_CWCCW_Mode.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("MPIM_CWCCW_Mode")
		End If
	End Sub
	''' <summary>
	''' The five INT_Factor handlers differ only in the key string they pass.
	''' </summary>
	Private Sub INT_Factor_IEL_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_IEL.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INT_Factor_IEL")
		End If
	End Sub
	Private Sub INT_Factor_ALM_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_ALM.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INT_Factor_ALM")
		End If
	End Sub
	Private Sub INT_Factor_HMF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_HMF.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INT_Factor_HMF")
		End If
	End Sub
	Private Sub INT_Factor_OMF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_OMF.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INT_Factor_OMF")
		End If
	End Sub
	Private Sub INT_Factor_RDY_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles INT_Factor_RDY.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("INT_Factor_RDY")
		End If
	End Sub
	''' <summary>
	''' The three HM_ORG handlers use the same guard and button test, with keys HM_ORG, HM_ORG_IHS
	''' and HM_ORG_ILS.
	''' </summary>
	Private Sub HM_ORG_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("HM_ORG")
		End If
	End Sub
	Private Sub HM_ORG_IHS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG_IHS.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("HM_ORG_IHS")
		End If
	End Sub
	Private Sub HM_ORG_ILS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HM_ORG_ILS.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("HM_ORG_ILS")
		End If
	End Sub
	''' <summary>
	''' On a right-click this handler only shows help; it does not move to another card.
	''' </summary>
	Private Sub Next_Card_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Next_Card")
		End If
	End Sub
	''' <summary>
	''' As with Next_Card, a right-click here only requests help and changes no axis selection.
	''' </summary>
	Private Sub Next_Axis_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Next_Axis")
		End If
	End Sub
	''' <summary>
	''' A right-click on Load_Default only shows help. It does not reset the arrays the way the
	''' no-file branch of Load_Config34 does.
	''' </summary>
	Private Sub Load_Default_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Load_Default.MouseDown
		If Not DefInstance.IsInitializing Then
            Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Load_Default")
		End If
	End Sub
#Region "Windows Form Designer generated code "
#End Region 
End Class
