' Loads the per-channel motion settings for the PCI-8164 cards from two binary files in the
' Windows folder and then pushes them to the hardware. The first file, 8164.ini, holds the I/O and
' interface settings. The second, 8164MC.ini, holds the speed, single-axis, manual pulser and
' two-axis move settings. If a file is missing, it is first created from the current in-memory
' arrays and then read back, so both branches end with the arrays filled from the file. Each read
' must follow the exact order and element types of the write, because FilePut/FileGet without a
' record number work on a running byte position. After both files are closed, every channel of
' every card is configured through the PCI_8164 calls.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Call this only while file numbers 3 and 1 are free. FileOpen raises an error if either
	''' number is already open.
	''' </summary>
	Public Sub Load_Config64()
		
		' j walks channels or array slots. axis is used as a card index in the final hardware
		' loop.
		Dim j, axis As Integer
        ' DesFile is shared state on [Global]. It is reassigned to the second file name further
        ' down.
        [Global].DesFile = [Global].WinDir & "\8164.ini"
		' Dir returns an empty string when the path does not exist, which is the signal to build a
		' new file from the current array values.
		If Dir(DesFile) = vbNullString Then
			' Binary mode creates the file if it is missing. Each FilePut then writes one element
			' at the current position and advances by that element's size.
			FileOpen(3, DesFile, OpenMode.Binary)
			' Positions are 1-based, so this starts writing at the first byte.
			Seek(3, 1)
			
			' The file layout is one block per array, each Max_Channel_8164 elements long, in
			' exactly this order. The read section below mirrors it block for block.
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, hEvent(j))
			Next j
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Int_count(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Event_int_factor(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Error_int_factor(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, alm_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, alm_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, inp_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, inp_enable(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, SVON_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, el_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, org_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, ez_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, ez_count(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, home_move_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, ERC_output(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, ltc_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, erc_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, ERC_time(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_enable(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, sd_latch(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_output_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_source(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, Pulse_input_logic(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, move_ratio(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, INT_enable(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(3, int_factor(j))
			Next 
		Else
			' An existing file is only opened here. Nothing is written, so its stored values will
			' overwrite the in-memory arrays.
			FileOpen(3, DesFile, OpenMode.Binary)
		End If
		
		' This rewinds to byte 1. On the create path the position sits at the end of what was just
		' written, and reading from there would return nothing useful.
		Seek(3, 1)
		
		' For a freshly created file, this read-back returns the same values that were just
		' written, so the arrays are unchanged.
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, hEvent(j))
		Next j
		
		' Each counter is still read so that the byte position stays aligned with the layout. It
		' is then forced to zero, so counters always start at zero after a load whatever the file
		' holds.
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Int_count(j))
			Int_count(j) = 0
		Next 
		
		' This uses the same read-then-clear pattern as Int_count. The stored factor is consumed
		' to keep later blocks aligned, then discarded.
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Event_int_factor(j))
			Event_int_factor(j) = 0
		Next 
		
		' This is the last block that is cleared. Every block from alm_logic onward keeps the
		' value read from the file.
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Error_int_factor(j))
			Error_int_factor(j) = 0
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, alm_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, alm_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, inp_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, inp_enable(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, SVON_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, el_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, org_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, ez_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, ez_count(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, home_move_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, ERC_output(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, ltc_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, erc_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, ERC_time(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_enable(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, sd_latch(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_output_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_source(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, Pulse_input_logic(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, move_ratio(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, INT_enable(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(3, int_factor(j))
		Next 
		
		' File 3 must be closed here. That frees the number and finishes 8164.ini before the
		' second file is handled on number 1.
		FileClose(3)
		
		' Zero values are replaced with usable defaults before 8164MC.ini is handled. A newly
		' created second file therefore stores the defaulted Speed_range.
		For j = 0 To Max_Channel_8164 - 1
			' A ratio of 0 becomes 1. This is the value later passed to B_8164_set_move_ratio.
			If move_ratio(j) = 0 Then move_ratio(j) = 1
			
			' A Speed_range of 0 becomes 100000 here. If 8164MC.ini already exists, however, the
			' value read from it replaces this, including a stored zero.
			If Speed_range(j) = 0 Then Speed_range(j) = 100000
		Next 
		
        ' The path is switched to the second file. The rest of the routine uses file number 1.
        [Global].DesFile = [Global].WinDir & "\8164MC.ini"
		' This follows the same create-then-read rule as the first file. A missing file is written
		' from the current arrays before being read back.
		If Dir(DesFile) = vbNullString Then
			'建立设置文件
            FileOpen(1, [Global].DesFile, OpenMode.Binary)
			
			' Writing starts at byte 1. The read section repeats this exact block order.
			Seek(1, 1)
			
			For j = 0 To Max_Channel_8164 - 1 'Pulsersetting1 Page File Record
				FilePut(1, Speed_range(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Fix_speed_flag(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_profile(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_repeat_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_abs1(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_abs2(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_position_rel(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_speed_min(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_speed_max(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_time_acc(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_time_dec(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_s_vsacc(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_s_vsdec(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Single_axis_move_delay(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1 'Pulsersetting2 Page File Record
				FilePut(1, Manual_Pulser_move_input_mode(j))
			Next 
			
			For j = 0 To Max_Channel_8164 - 1
				FilePut(1, Manual_Pulser_move_input_inverse(j))
			Next 
			
			' home_move_mode is also stored in 8164.ini. Because this file is read later, the
			' value from 8164MC.ini is the one kept and sent to B_8164_set_home_config.
			For j = 0 To Max_Channel_8164 - 1 'PulserSetting3 Page File Record
				FilePut(1, home_move_mode(j))
			Next 
			
			' The two-axis blocks have a fixed 12 slots (0 to 11), independent of
			' Max_Channel_8164. The read loops use the same bound so the layout stays aligned.
			For j = 0 To 11 'PulserSetting4 Page File Record
				FilePut(1, Two_axis_linear_axis_select(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_profile(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_mode(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_position1(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_position2(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_speed_min(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_speed_max(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_time_acc(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_time_dec(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_s_vsacc(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_linear_move_s_vsdec(j))
			Next 
			
			' Circular-move blocks follow the linear ones, also 12 slots each.
			For j = 0 To 11 'PulserSetting5 Page File Record
				FilePut(1, Two_axis_circular_axis_select(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_profile(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_mode(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_direction(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_end_pos1(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_end_pos2(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_center_pos1(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_center_pos2(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_speed_min(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_speed_max(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_time_acc(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_time_dec(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_s_vsacc(j))
			Next 
			
			For j = 0 To 11
				FilePut(1, Two_axis_circular_move_s_vsdec(j))
			Next 
			
		Else
            ' Opening an existing file skips all writes, so every array below is loaded from the
            ' stored contents.
            FileOpen(1, [Global].DesFile, OpenMode.Binary)
		End If
		' This rewinds to byte 1 for both paths before the read-back.
		Seek(1, 1)
		For j = 0 To Max_Channel_8164 - 1 'Pulsersetting1 Page File Record
			FileGet(1, Speed_range(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Fix_speed_flag(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_profile(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_repeat_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_abs1(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_abs2(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_position_rel(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_speed_min(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_speed_max(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_time_acc(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_time_dec(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_s_vsacc(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_s_vsdec(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Single_axis_move_delay(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1 'Pulsersetting2 Page File Record
			FileGet(1, Manual_Pulser_move_input_mode(j))
		Next 
		
		For j = 0 To Max_Channel_8164 - 1
			FileGet(1, Manual_Pulser_move_input_inverse(j))
		Next 
		
		' This read overwrites the home_move_mode values loaded earlier from 8164.ini.
		For j = 0 To Max_Channel_8164 - 1 'PulserSetting3 Page File Record
			FileGet(1, home_move_mode(j))
		Next 
		
		' These reads must keep the 0 to 11 bound used when writing. A different count would shift
		' every later block.
		For j = 0 To 11 'PulserSetting4 Page File Record
			FileGet(1, Two_axis_linear_axis_select(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_profile(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_mode(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_position1(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_position2(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_speed_min(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_speed_max(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_time_acc(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_time_dec(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_s_vsacc(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_linear_move_s_vsdec(j))
		Next 
		
		For j = 0 To 11 'PulserSetting5 Page File Record
			FileGet(1, Two_axis_circular_axis_select(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_profile(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_mode(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_direction(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_end_pos1(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_end_pos2(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_center_pos1(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_center_pos2(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_speed_min(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_speed_max(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_time_acc(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_time_dec(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_s_vsacc(j))
		Next 
		
		For j = 0 To 11
			FileGet(1, Two_axis_circular_move_s_vsdec(j))
		Next 
		
		' Both files are closed before any hardware call, so a failure in the driver calls leaves
		' no file handle open.
		FileClose(1)
		
		' Each card exposes four channels, and channel numbers run continuously across cards. The
		' arrays must therefore hold at least 4 × MAX_CARDS_PCI_8164 entries.
		For axis = 0 To [Global].MAX_CARDS_PCI_8164 - 1
			' The global channel is j + 4 * axis. For example, card 1 with j = 2 gives channel 6,
			' and card 0 with j = 3 gives channel 3.
			For j = 0 To 3
				'Motion interface Setting
                PCI_8164.B_8164_set_el(j + 4 * axis, el_mode(j + 4 * axis))
                ' The home configuration combines five arrays for the same channel, including the
                ' home_move_mode taken from 8164MC.ini.
                PCI_8164.B_8164_set_home_config(j + 4 * axis, home_move_mode(j + 4 * axis), org_logic(j + 4 * axis), ez_logic(j + 4 * axis), ez_count(j + 4 * axis), ERC_output(j + 4 * axis))
				
                ' Latch logic is set only when j is 2 or 3, the last two channels of each card.
                ' Channels 0 and 1 of every card skip this call.
                If j > 1 Then PCI_8164.B_8164_set_ltc_logic(j + 4 * axis, ltc_logic(j + 4 * axis))
                PCI_8164.B_8164_set_erc(j + 4 * axis, erc_logic(j + 4 * axis), ERC_time(j + 4 * axis))
                ' The argument order here differs from the file order (enable before logic, and
                ' latch before mode), so match each array to its parameter position when editing.
                PCI_8164.B_8164_set_sd(j + 4 * axis, sd_enable(j + 4 * axis), sd_logic(j + 4 * axis), sd_latch(j + 4 * axis), sd_mode(j + 4 * axis))
                PCI_8164.B_8164_set_servo(j + 4 * axis, SVON_logic(j + 4 * axis))
                PCI_8164.B_8164_set_alm(j + 4 * axis, alm_logic(j + 4 * axis), alm_mode(j + 4 * axis))
                PCI_8164.B_8164_set_inp(j + 4 * axis, inp_enable(j + 4 * axis), inp_logic(j + 4 * axis))
                PCI_8164.B_8164_set_int_factor(j + 4 * axis, int_factor(j + 4 * axis))
                PCI_8164.B_8164_set_pls_outmode(j + 4 * axis, Pulse_output_mode(j + 4 * axis))
                PCI_8164.B_8164_set_feedback_src(j + 4 * axis, Pulse_input_source(j + 4 * axis))
                PCI_8164.B_8164_set_pls_iptmode(j + 4 * axis, Pulse_input_mode(j + 4 * axis), Pulse_input_logic(j + 4 * axis))
                ' This sends the move_ratio after the zero-to-one defaulting above, so the driver
                ' never receives a ratio of 0.
                PCI_8164.B_8164_set_move_ratio(j + 4 * axis, move_ratio(j + 4 * axis))
				
			Next j
		Next axis
		
	End Sub
End Class
