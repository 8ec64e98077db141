' Saves the motion card setup of every present card and its axes into two INI files in the Windows
' directory, and shows the move settings of two axes on the form. Save_Config02 runs two passes
' over the same card filter, sharing the DesFile field: first 8102.ini receives versions, pin
' settings and per-axis signal logic, then 8102MC.ini receives the two-axis linear and circular
' parameters per card and the single-axis and manual pulser parameters per axis. In both passes
' card i owns axes 2i and 2i+1. DisplayData reads the per-axis move arrays at intChoiceAxisNo1 and
' intChoiceAxisNo2, so those arrays and indexes must be filled before it is called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class XYInterpolation02
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Every value goes through WritePrivateProfileString, which creates the file or section when
	''' missing and replaces only the key it is given, so keys left unwritten keep whatever the file
	''' already held.
	''' </summary>
	Sub Save_Config02()
		Dim DriverVersion As Integer
		Dim FirmwareVersion As Integer
		Dim i As Integer
		Dim a As Integer
		
		' The current cursor is kept so it can be put back after both files have been written.
		Dim PrevCursor As System.Windows.Forms.Cursor = Me.Cursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' DesFile is a shared field, so the file a write goes to depends on the last assignment;
		' this one sends the first pass to 8102.ini.
		DesFile = WinDir & "\8102.ini"
		
		Dim lpRet As Long
        Dim DllVersion As Integer
        ' This call, for the chosen card, fills DriverVersion and DllVersion. Each present card
        ' below is queried for the FirmwareVersion stored under its section.
        B_8102_get_version(intChoiceCardNo, FirmwareVersion, DriverVersion, DllVersion)
        ' The System section holds one copy of these values, taken from the call above for
        ' intChoiceCardNo, not one per card.
        lpRet = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
        lpRet = WritePrivateProfileString("System", "DRVIER_Ver", CStr(DriverVersion), DesFile)
		lpRet = WritePrivateProfileString("System", "DLL_Ver", CStr(DllVersion), DesFile)
		
		' Slots whose CARDS_PCI_8102_Status entry is false are skipped, so their Card and Axis
		' sections in the file keep their earlier contents.
		For i = 0 To MAX_CARDS_PCI_8102 - 1
			If CARDS_PCI_8102_Status(i) Then
				' This call overwrites all three version variables, but only FirmwareVersion is
				' written for the card.
				B_8102_get_version(i, FirmwareVersion, DriverVersion, DllVersion)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "FIRMWARE_Ver", CStr(FirmwareVersion), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "PIN23", CStr(PIN23(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "PIN57", CStr(PIN57(i)), DesFile)
				' Each card covers two axes: card 0 writes Axis0 and Axis1, card 1 writes Axis2
				' and Axis3. The per-axis arrays therefore need at least 2 * MAX_CARDS_PCI_8102
				' entries.
				For a = 2 * i To 2 * i + 1
					' CStr turns each value into text, so whatever reads the file must parse it
					' back as the same type.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ALM_logic", CStr(alm_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ALM_Mode", CStr(alm_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "INP_Enable", CStr(inp_enable(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "INP_Logic", CStr(inp_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "LIMIT_Logic", CStr(LIMIT_Logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "PCS_Logic", CStr(pcs_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "LTC_Logic", CStr(ltc_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ERC_Logic", CStr(erc_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ERC_Pulse_Width", CStr(ERC_Pulse_Width(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "PLS_Iptmode", CStr(PLS_Iptmode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "PLS_logic", CStr(PLS_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "PLS_outmode", CStr(PLS_outmode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Move_Ratio", CStr(move_ratio(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "LTC_Src", CStr(ltc_src(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Feedback_Src", CStr(Feedback_Src(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Home_mode", CStr(Home_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ORG_Logic", CStr(org_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "EZ_Logic", CStr(ez_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "EZ_Count", CStr(ez_count(a)), DesFile)
					
					' ERC_Out is written apart from the other ERC keys but under the same Axis
					' section.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "ERC_Out", CStr(ERC_Out(a)), DesFile)
					
					' Limit values and FA_Speed are stored per axis, alongside the signal logic
					' settings.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "PLUS_Limit", CStr(PLUS_Limit(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "NEG_Limit", CStr(NEG_Limit(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "FA_Speed", CStr(FA_Speed(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "SD_Mode", CStr(sd_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "SD_Logic", CStr(sd_logic(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "SD_Latch", CStr(sd_latch(a)), DesFile)
					
				Next 
			End If
		Next 
		
		
		' Second pass: the same card filter and axis mapping, now sending motion parameters to
		' 8102MC.ini.
		DesFile = WinDir & "\8102MC.ini"
		
		For i = 0 To MAX_CARDS_PCI_8102 - 1
			If CARDS_PCI_8102_Status(i) Then
				' Two-axis linear and circular settings are indexed by card, not by axis, so they
				' go in Card sections with one entry per card.
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_axis_select", CStr(Two_axis_linear_axis_select(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_profile", CStr(Two_axis_linear_move_profile(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_mode", CStr(Two_axis_linear_move_mode(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_position1", CStr(Two_axis_linear_move_position1(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_position2", CStr(Two_axis_linear_move_position2(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_speed_min", CStr(Two_axis_linear_move_speed_min(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_speed_max", CStr(Two_axis_linear_move_speed_max(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_time_acc", CStr(Two_axis_linear_move_time_acc(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_time_dec", CStr(Two_axis_linear_move_time_dec(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_linear_move_s_vsacc", CStr(Two_axis_linear_move_s_vsacc(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), " Two_axis_linear_move_s_vsdec", CStr(Two_axis_linear_move_s_vsdec(i)), DesFile)
				
				' The circular settings hold an end point and a center point, each split into a
				' first and second axis coordinate.
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_axis_select", CStr(Two_axis_circular_axis_select(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), " Two_axis_circular_move_profile", CStr(Two_axis_circular_move_profile(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_mode", CStr(Two_axis_circular_move_mode(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), " Two_axis_circular_move_direction", CStr(Two_axis_circular_move_direction(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_end_pos1", CStr(Two_axis_circular_move_end_pos1(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_end_pos2", CStr(Two_axis_circular_move_end_pos2(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_center_pos1", CStr(Two_axis_circular_move_center_pos1(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_center_pos2", CStr(Two_axis_circular_move_center_pos2(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_speed_min", CStr(Two_axis_circular_move_speed_min(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_speed_max", CStr(Two_axis_circular_move_speed_max(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_time_acc", CStr(Two_axis_circular_move_time_acc(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_time_dec", CStr(Two_axis_circular_move_time_dec(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_s_vsacc", CStr(Two_axis_circular_move_s_vsacc(i)), DesFile)
				lpRet = WritePrivateProfileString("Card" & CStr(i), "Two_axis_circular_move_s_vsdec", CStr(Two_axis_circular_move_s_vsdec(i)), DesFile)
				
				
				
				
				' Per-axis motion settings for the card's two axes follow, using the same 2i and
				' 2i+1 mapping as the first pass.
				For a = 2 * i To 2 * i + 1
					
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "int_factor", CStr(int_factor(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Soft_Limit_enable", CStr(Soft_Limit_enable(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Soft_Limit_mode", CStr(Soft_Limit_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "sd_enable", CStr(sd_enable(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Speed_range", CStr(Speed_range(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Fix_speed_flag", CStr(Fix_speed_flag(a)), DesFile)
					
					' These single-axis arrays are the same ones DisplayData reads to fill the
					' form.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_profile", CStr(Single_axis_move_profile(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_mode", CStr(Single_axis_move_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_repeat_mode", CStr(Single_axis_move_repeat_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_position_abs1", CStr(Single_axis_move_position_abs1(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_position_abs2", CStr(Single_axis_move_position_abs2(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), " Single_axis_move_position_rel", CStr(Single_axis_move_position_rel(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_speed_min", CStr(Single_axis_move_speed_min(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_speed_max", CStr(Single_axis_move_speed_max(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_time_acc", CStr(Single_axis_move_time_acc(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_time_dec", CStr(Single_axis_move_time_dec(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_s_vsacc", CStr(Single_axis_move_s_vsacc(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_s_vsdec", CStr(Single_axis_move_s_vsdec(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Single_axis_move_delay", CStr(Single_axis_move_delay(a)), DesFile)
					
					' Manual pulser input mode and inversion are kept per axis.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Manual_Pulser_move_input_mode", CStr(Manual_Pulser_move_input_mode(a)), DesFile)
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Manual_Pulser_move_input_inverse", CStr(Manual_Pulser_move_input_inverse(a)), DesFile)
					
					' Home_mode is written here as well as into 8102.ini, so both files hold the
					' same value for the axis.
					lpRet = WritePrivateProfileString("Axis" & CStr(a), "Home_mode", CStr(Home_mode(a)), DesFile)
					
				Next 
			End If
		Next 
		
		
		' The earlier cursor is restored only after the second pass has written its last key.
		Me.Cursor = PrevCursor
	End Sub
	
	
	''' <summary>
	''' The text boxes are filled with Str, which puts a leading space before a number that is not
	''' negative; for example Str(100) gives " 100" and Str(-5) gives "-5".
	''' </summary>
	Private Sub DisplayData()
		
		' Zero checks the T-curve option and a nonzero profile value checks the S-curve option, so
		' exactly one of the two is set.
		Vel_T_Curve.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
		' CBool maps 0 to False and any nonzero value to True, so a profile value of 1 checks
		' S-curve and clears T-curve.
		Vel_S_Curve.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo1))
		' The speed, time and S-curve fields below all come from intChoiceAxisNo1; only Distance2
		' is read from the second axis.
		Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
		Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
		Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
		T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
		T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
		
		' intChoiceAxisNo2 supplies only the relative distance, so the two axes share the speed
		' and acceleration values shown.
		Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
		
		' The two labels name the axes in use; for example intChoiceAxisNo1 = 2 and
		' intChoiceAxisNo2 = 3 show "Axis 2" and "Axis 3".
		TextBox9.Text = "Axis " & CStr(intChoiceAxisNo1)
		Show_Vel_20.Text = "Axis " & CStr(intChoiceAxisNo2)
		
		
	End Sub
End Class
