' Loads per-axis motion settings from two binary files in the Windows directory, then pushes the
' hardware-related ones to every axis of every card. For each file, if it does not exist it is
' first created by writing the current in-memory arrays in a fixed order, and then the whole file
' is read back from the start in that same order. A new file therefore stores and returns the
' startup values. The first file holds signal and I/O settings that are later sent to the card
' through the B_8164_set_ calls; the second holds speed and move parameters that are only loaded
' into memory here. Reading is purely positional, so the write and read sequences must list the
' same arrays in the same order with the same element types.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate64
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Must run before those settings are used, because it both fills the shared arrays and
	''' configures the hardware. File numbers 3 and 1 are hard-coded, so neither may already be open
	''' elsewhere when this is called, or FileOpen raises an error.
	''' </summary>
	Public Sub Load_Config64()
		Dim i As Integer
		Dim j As Integer
		
		' DesFile is a shared field and is reassigned again before the second file is opened, so
		' it only points at 8164.ini until that point.
		DesFile = WinDir & "\8164.ini"
		' Dir returns an empty string when no matching file exists, which selects the
		' create-then-read path.
		If Dir(DesFile) = "" Then
			' In Binary mode each FilePut writes the raw bytes of the element's declared type. The
			' record layout is therefore fixed by the array types, and changing a type makes
			' existing files misread from that field onward.
			FileOpen(3, DesFile, OpenMode.Binary)
			' Binary file positions are 1-based, so position 1 is the first byte.
			Seek(3, 1)
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, hEvent64(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Int_count(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Event_int_factor(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Error_int_factor(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, alm_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, alm_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, inp_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, inp_enable(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, SVON_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, el_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, org_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, ez_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, ez_count(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, home_move_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, ERC_output(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, ltc_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, erc_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, ERC_time(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_enable(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_latch(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_output_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_source(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_logic(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, move_ratio(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, INT_enable(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(3, int_factor(i))
			Next i
			
		Else
			FileOpen(3, DesFile, OpenMode.Binary)
		End If
		' Both branches converge here with the file open. Rewinding to byte 1 lets the read-back
		' also follow a fresh write, where the position would otherwise sit at end of file.
		Seek(3, 1)
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, hEvent64(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Int_count(i))
			' The stored value is read only to advance the file position past this block and is
			' then discarded, so these counters always start at 0 whatever the file holds. The
			' same applies to the next two arrays.
			Int_count(i) = 0
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Event_int_factor(i))
			Event_int_factor(i) = 0
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Error_int_factor(i))
			Error_int_factor(i) = 0
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, alm_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, alm_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, inp_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, inp_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, SVON_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, el_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, org_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, ez_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, ez_count(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, home_move_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, ERC_output(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, ltc_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, erc_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, ERC_time(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_latch(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_output_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_source(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_logic(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, move_ratio(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, INT_enable(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(3, int_factor(i))
		Next i
		' Everything in the first file has been consumed by this point. A file shorter than the
		' expected layout would already have failed or left later arrays unfilled during the reads
		' above.
		FileClose(3)
		
		' Zero defaults are replaced here for values that must not be zero when used. For example,
		' an axis whose stored move_ratio is 0 gets 1 before it is passed to
		' B_8164_set_move_ratio.
		For i = 0 To Max_Channel_8164 - 1
			If move_ratio(i) = 0 Then
				move_ratio(i) = 1
			End If
			' Speed_range is patched before the second file is touched. A newly created 8164MC.ini
			' therefore stores 100000 instead of 0, but an existing file's value, even 0,
			' overwrites this default at the read below.
			If Speed_range(i) = 0 Then
				Speed_range(i) = 100000
			End If
		Next i
		
		' The second file follows the same create-if-missing-then-read pattern, using file number
		' 1.
		DesFile = WinDir & "\8164MC.ini"
		If Dir(DesFile) = "" Then
			FileOpen(1, DesFile, OpenMode.Binary)
			Seek(1, 1)
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Speed_range(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Fix_speed_flag(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_profile(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_repeat_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_abs1(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_abs2(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_rel(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_speed_min(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_speed_max(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_time_acc(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_time_dec(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_s_vsacc(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_s_vsdec(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_delay(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Manual_Pulser_move_input_mode(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				FilePut(1, Manual_Pulser_move_input_inverse(i))
			Next i
			For i = 0 To Max_Channel_8164 - 1
				' home_move_mode is also stored in 8164.ini. Because this file is read second, its
				' copy is the one that survives into the hardware setup below.
				FilePut(1, home_move_mode(i))
			Next i
			' The two-axis tables always have 12 entries, independent of Max_Channel_8164, so
			' their size must stay 12 in both the write and the read loops.
			For i = 0 To 11
				FilePut(1, Two_axis_linear_axis_select(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_profile(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_mode(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_position1(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_position2(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_speed_min(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_speed_max(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_time_acc(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_time_dec(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_s_vsacc(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_linear_move_s_vsdec(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_axis_select(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_profile(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_mode(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_direction(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_end_pos1(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_end_pos2(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_center_pos1(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_center_pos2(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_speed_min(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_speed_max(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_time_acc(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_time_dec(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_s_vsacc(i))
			Next i
			For i = 0 To 11
				FilePut(1, Two_axis_circular_move_s_vsdec(i))
			Next i
		Else
			FileOpen(1, DesFile, OpenMode.Binary)
		End If
		' Rewinds for the read-back, as for the first file, so a freshly written file is read from
		' its first byte.
		Seek(1, 1)
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Speed_range(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Fix_speed_flag(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_profile(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_repeat_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_abs1(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_abs2(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_rel(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_speed_min(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_speed_max(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_time_acc(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_time_dec(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_s_vsacc(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_s_vsdec(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_delay(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Manual_Pulser_move_input_mode(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			FileGet(1, Manual_Pulser_move_input_inverse(i))
		Next i
		For i = 0 To Max_Channel_8164 - 1
			' This read overwrites the home_move_mode values loaded from 8164.ini.
			FileGet(1, home_move_mode(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_axis_select(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_profile(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_mode(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_position1(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_position2(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_speed_min(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_speed_max(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_time_acc(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_time_dec(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_s_vsacc(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_linear_move_s_vsdec(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_axis_select(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_profile(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_mode(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_direction(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_end_pos1(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_end_pos2(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_center_pos1(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_center_pos2(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_speed_min(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_speed_max(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_time_acc(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_time_dec(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_s_vsacc(i))
		Next i
		For i = 0 To 11
			FileGet(1, Two_axis_circular_move_s_vsdec(i))
		Next i
		FileClose(1)
		
		' Axes are numbered card by card, four per card, as j + 4 * i. For example, card 1, axis 2
		' is axis 6. The highest index reached is 4 * MAX_CARDS_PCI_8164 - 1, so every per-axis
		' array used here must have at least that many entries.
		For i = 0 To [Global].MAX_CARDS_PCI_8164 - 1
			For j = 0 To 3
				B_8164_set_el(j + 4 * i, el_mode(j + 4 * i))
				' Home configuration combines five separately stored arrays for the same axis in
				' one call.
				B_8164_set_home_config(j + 4 * i, home_move_mode(j + 4 * i), org_logic(j + 4 * i), ez_logic(j + 4 * i), ez_count(j + 4 * i), ERC_output(j + 4 * i))
				' Latch logic is applied only to the third and fourth axis of each card (j = 2 and
				' 3). For the first two axes, the loaded ltc_logic values are kept in memory but
				' never sent.
				If j > 1 Then
					B_8164_set_ltc_logic(j + 4 * i, ltc_logic(j + 4 * i))
					
				End If
				
				' The calls below each push one stored group of settings for the axis. None of
				' their return values is checked, so a failed call leaves that axis unconfigured
				' without stopping the loop.
				B_8164_set_erc(j + 4 * i, erc_logic(j + 4 * i), ERC_time(j + 4 * i))
				
				B_8164_set_sd(j + 4 * i, sd_enable(j + 4 * i), sd_logic(j + 4 * i), sd_latch(j + 4 * i), sd_mode(j + 4 * i))
				
				B_8164_set_servo(j + 4 * i, SVON_logic(j + 4 * i))
				B_8164_set_alm(j + 4 * i, alm_logic(j + 4 * i), alm_mode(j + 4 * i))
				
				B_8164_set_inp(j + 4 * i, inp_enable(j + 4 * i), inp_logic(j + 4 * i))
				
				B_8164_set_pls_outmode(j + 4 * i, Pulse_output_mode(j + 4 * i))
				
				' The feedback source is set before the pulse input mode and logic for the same
				' axis.
				B_8164_set_feedback_src(j + 4 * i, Pulse_input_source(j + 4 * i))
				B_8164_set_pls_iptmode(j + 4 * i, Pulse_input_mode(j + 4 * i), Pulse_input_logic(j + 4 * i))
				' move_ratio is never 0 here, because zeros were replaced with 1 after the first
				' file was read.
				B_8164_set_move_ratio(j + 4 * i, move_ratio(j + 4 * i))
				
			Next 
		Next 
		
	End Sub
End Class
