Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate74
	Inherits System.Windows.Forms.Form
	'---------------------------------------------------------------------------------------
	'---------------------------------------------------------------------------------------
	'---------------------------------------------------------------------------------------

	Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
		' MsgBox blocks, so the flag stays True until the user dismisses the message.
		bolInRWData = True
		' Save_Config74 runs to completion before the message appears, so the message is shown
		' only after that call has returned.
		Save_Config74()
		' The message builds the paths from WinDir, the same directory Load_Config74 reads both
		' files from.
		MsgBox("Save to " & WinDir & "\8174.ini & 8174MC.ini")
		bolInRWData = False
	End Sub

	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' Both flags are cleared before Me.Close, so they already hold their new values when the
		' form's closing events run.
		bolOperate74a = False
		Operate74.DefInstance.IsInitializing = False
		Me.Close()
		' in_move is cleared only after Me.Close returns, so it still holds its old value while
		' the form's closing events run.
		in_move = 0
	End Sub

	''' <summary>
	''' Reads both configuration files for every card whose status is True, four axes per card, and
	''' sends the settings to the card. Entries for other cards are left as they were. A missing key
	''' reads as "0". Text that does not convert, or a value outside the Short range passed to a
	''' Short parameter, raises an exception.
	''' </summary>
	Public Sub Load_Config74()
		' temp is the text buffer filled by each GetPrivateProfileString call, and temp1 receives
		' that call's return value; axis holds the section name for the axis being read.
		Dim temp, axis As String
		Dim i, j As Integer
		Dim temp1 As Long
		Dim OrgCursor As System.Windows.Forms.Cursor

		' The cursor is restored at the end of the method.
		OrgCursor = Me.Cursor
		' The wait cursor stays in place for every file read and every card call in both passes
		' below.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' DesFile is not declared in this method, so after the method ends it still holds the path
		' to 8174MC.ini set later on.
		DesFile = WinDir & "\8174.ini"
		'temp initial
		temp = New String(Chr(0), 255)
		'Load version for information
		temp1 = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", temp, 256, DesFile)
		' The version keys are read into temp one after another, so each read replaces the
		' previous value.
		temp = New String(Chr(0), 255)
		temp1 = GetPrivateProfileString("System", "DRVIER_Ver", "0", temp, 256, DesFile)
		temp = New String(Chr(0), 255)
		temp1 = GetPrivateProfileString("System", "DLL_Ver", "0", temp, 256, DesFile)

		' The first pass reads 8174.ini for each card whose status is True.
		For i = 0 To MAX_CARDS_PCI_8174 - 1
			' Cards whose status is not True are skipped in both passes, so their axes are neither
			' read nor configured.
			If CARDS_PCI_8174_Status(i) = True Then
				' Card i owns global axes 4*i to 4*i+3, so card 2 covers axes 8 to 11. Every
				' per-axis array needs at least 4 * MAX_CARDS_PCI_8174 entries.
				For j = 4 * i To 4 * i + 3
					' The section name is built from the global axis number, so axis 9 is read
					' from the section "Axis9".
					axis = "Axis" & CStr(j)
					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ALM_logic", "0", temp, 256, DesFile)
					' CInt rounds fractional text to the nearest integer, with halves going to the
					' even neighbour, so "1.5" becomes 2 and a missing key gives "0", which
					' becomes 0.
					alm_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ALM_Mode", "0", temp, 256, DesFile)
					alm_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "INP_Enable", "0", temp, 256, DesFile)
					inp_enable(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "INP_Logic", "0", temp, 256, DesFile)
					inp_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "LIMIT_Logic", "0", temp, 256, DesFile)
					LIMIT_Logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "PCS_Logic", "0", temp, 256, DesFile)
					pcs_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "LTC_Logic", "0", temp, 256, DesFile)
					ltc_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ERC_Logic", "0", temp, 256, DesFile)
					erc_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ERC_Pulse_Width", "0", temp, 256, DesFile)
					ERC_Pulse_Width(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ERC_Mode", "0", temp, 256, DesFile)
					erc_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "PLS_Iptmode", "0", temp, 256, DesFile)
					PLS_Iptmode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "PLS_logic", "0", temp, 256, DesFile)
					PLS_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "PLS_outmode", "0", temp, 256, DesFile)
					PLS_outmode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Move_Ratio", "0", temp, 256, DesFile)
					' Move_Ratio is converted with CDbl, so a fractional ratio such as "0.5" keeps
					' its fraction.
					move_ratio(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "LTC_Src", "0", temp, 256, DesFile)
					ltc_src(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Feedback_Src", "0", temp, 256, DesFile)
					Feedback_Src(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Home_mode", "0", temp, 256, DesFile)
					Home_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ORG_Logic", "0", temp, 256, DesFile)
					org_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "EZ_Logic", "0", temp, 256, DesFile)
					ez_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "EZ_Count", "0", temp, 256, DesFile)
					ez_count(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "ERC_Out", "0", temp, 256, DesFile)
					ERC_Out(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "PLUS_Limit", "0", temp, 256, DesFile)
					' The two limits are kept as Double here and are rounded only when they are
					' passed to B_8174_set_soft_limit.
					PLUS_Limit(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "NEG_Limit", "0", temp, 256, DesFile)
					NEG_Limit(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "FA_Speed", "0", temp, 256, DesFile)
					FA_Speed(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "SD_Mode", "0", temp, 256, DesFile)
					sd_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "SD_Logic", "0", temp, 256, DesFile)
					sd_logic(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "SD_Latch", "0", temp, 256, DesFile)
					sd_latch(j) = CInt(temp)

					temp1 = GetPrivateProfileString(axis, "SVON_logic", "0", temp, 256, DesFile)
					SVON_logic(j) = CInt(temp)

					'---------------------------------------------------------------------------------------------------
					temp1 = GetPrivateProfileString(axis, "Limit_mode", "0", temp, 256, DesFile)
					Limit_mode(j) = CInt(temp)

					' A missing Move_Ratio key reads as 0, which becomes 1 before
					' B_8174_set_move_ratio receives it.
					If move_ratio(j) = 0 Then
						' A ratio stored as 0 is replaced, so B_8174_set_move_ratio never receives
						' 0 from this method.
						move_ratio(j) = 1
					End If

					' Speed_range is read again from 8174MC.ini in the second pass, which gives
					' a missing or zero value the same default.
					If Speed_range(j) = 0 Then
						Speed_range(j) = 100000
					End If
					'----------------------------------------------------------------------------------------------------
				Next j
			End If
		Next i

		' DesFile is reassigned here, so every read below comes from 8174MC.ini.
		DesFile = WinDir & "\8174MC.ini"

		' The first loop finishes for every card before this loop starts, so every value read from
		' 8174.ini for axis j is already in its array when the calls below use it.
		For i = 0 To MAX_CARDS_PCI_8174 - 1
			If CARDS_PCI_8174_Status(i) = True Then
				For j = 4 * i To 4 * i + 3
					axis = "Axis" & CStr(j)
					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "int_factor", "0", temp, 256, DesFile)
					' Each value in this pass is converted with CInt or CDbl just as in the first
					' pass, so text that does not convert raises an exception here too.
					int_factor(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Soft_Limit_enable", "0", temp, 256, DesFile)
					Soft_Limit_enable(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Soft_Limit_mode", "0", temp, 256, DesFile)
					Soft_Limit_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "sd_enable", "0", temp, 256, DesFile)
					sd_enable(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Speed_range", "0", temp, 256, DesFile)
					' Speed_range is converted with CDbl, and the default below applies only when
					' the stored result is exactly 0.
					Speed_range(j) = CDbl(temp)
					If Speed_range(j) = 0 Then
						' A missing key reads as "0", which becomes 0 and then 100000, so the
						' default holds after this pass whatever the first pass set.
						Speed_range(j) = 100000
					End If

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Fix_speed_flag", "0", temp, 256, DesFile)
					Fix_speed_flag(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_profile", "0", temp, 256, DesFile)
					Single_axis_move_profile(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_mode", "0", temp, 256, DesFile)
					Single_axis_move_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_repeat_mode", "0", temp, 256, DesFile)
					Single_axis_move_repeat_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_position_abs1", "0", temp, 256, DesFile)
					Single_axis_move_position_abs1(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_position_abs2", "0", temp, 256, DesFile)
					Single_axis_move_position_abs2(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_position_rel", "0", temp, 256, DesFile)
					Single_axis_move_position_rel(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_speed_min", "0", temp, 256, DesFile)
					Single_axis_move_speed_min(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_speed_max", "0", temp, 256, DesFile)
					Single_axis_move_speed_max(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_time_acc", "0", temp, 256, DesFile)
					Single_axis_move_time_acc(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_time_dec", "0", temp, 256, DesFile)
					Single_axis_move_time_dec(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_s_vsacc", "0", temp, 256, DesFile)
					Single_axis_move_s_vsacc(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_s_vsdec", "0", temp, 256, DesFile)
					Single_axis_move_s_vsdec(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Single_axis_move_delay", "0", temp, 256, DesFile)
					Single_axis_move_delay(j) = CDbl(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Manual_Pulser_move_input_mode", "0", temp, 256, DesFile)
					Manual_Pulser_move_input_mode(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					temp1 = GetPrivateProfileString(axis, "Manual_Pulser_move_input_inverse", "0", temp, 256, DesFile)
					Manual_Pulser_move_input_inverse(j) = CInt(temp)

					temp = New String(Chr(0), 255)
					' This value from 8174MC.ini replaces the Home_mode read from 8174.ini, so it
					' is the one passed to B_8174_set_home_config.
					temp1 = GetPrivateProfileString(axis, "Home_mode", "0", temp, 256, DesFile)
					' This read happens after the first pass has filled Home_mode for every card,
					' so the 8174MC.ini value is the one left in the array for each active card.
					Home_mode(j) = CInt(temp)
					'-------------------------------------------------------------------------------------------------------
					B_8174_set_limit_logic(j, LIMIT_Logic(j))
					B_8174_set_pcs_logic(j, pcs_logic(j))
					B_8174_set_ltc_logic(j, ltc_logic(j))
					B_8174_set_inp(j, inp_enable(j), inp_logic(j))
					B_8174_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))
					B_8174_set_alm(j, alm_logic(j), alm_mode(j))

					' The input mode and the input logic are sent together in one call.
					B_8174_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
					B_8174_set_pls_outmode(j, PLS_outmode(j))
					' The check in the first pass has turned a stored 0 into 1 before this call.
					B_8174_set_move_ratio(j, move_ratio(j))
					B_8174_set_latch_source(j, ltc_src(j))
					B_8174_set_feedback_src(j, Feedback_Src(j))
					' Home_mode here is the value read from 8174MC.ini, while the other four
					' arguments come from 8174.ini.
					B_8174_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))
					' CInt rounds the limits to the nearest integer, with halves going to the even
					' neighbour: 2.5 becomes 2 and 3.5 becomes 4.
					B_8174_set_soft_limit(j, CInt(PLUS_Limit(j)), CInt(NEG_Limit(j)))
					' FA_Speed is passed as the Double read with CDbl, with no rounding in this
					' method.
					B_8174_set_fa_speed(j, FA_Speed(j))
					B_8174_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))
					' The soft limit values are sent before the enable or disable call that
					' follows.
					B_8174_set_limit_mode(j, Limit_mode(j))
					' The enable call is made only when the value is exactly 1. Any other value
					' disables the soft limit.
					If Soft_Limit_enable(j) = 1 Then B_8174_enable_soft_limit(j, Soft_Limit_mode(j)) Else B_8174_disable_soft_limit(j)
					' sd_enable is passed exactly as read, with no check on its value, unlike
					' Soft_Limit_enable on the line above.
					B_8174_enable_sd(j, sd_enable(j))
					' The servo call comes after every other setting for the axis, so it always
					' runs last for each axis.
					B_8174_set_servo(j, SVON_logic(j))
					'-------------------------------------------------------------------------------------------------------
				Next
			End If
		Next i
		' The cursor saved at the start is put back once every active card has been read and
		' configured.
		Me.Cursor = OrgCursor
	End Sub
End Class
