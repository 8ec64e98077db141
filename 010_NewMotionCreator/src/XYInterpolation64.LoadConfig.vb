' Loads per-axis settings from two binary files in the WinDir folder into the form's shared
' arrays: pulse I/O values from 8164.ini and motion parameters from 8164MC.ini. It then passes the
' pulse I/O values to each axis through the B_8164_set_* calls. When a file is missing, it is
' first created and filled with whatever the arrays currently hold, so the read that follows
' always has a file to read. Neither file has a header or field tags. Each is the arrays written
' one after another, element 0 to the last, in a fixed order, and the read pass must walk exactly
' that order. Zero move_ratio and Speed_range entries get defaults between the two files, and the
' per-axis calls run only after both files are closed.
Partial Friend Class XYInterpolation64
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Callers see the results only through the refilled arrays and the per-axis settings applied
    ''' at the end. File numbers 3 and 1 are used with the VB FileOpen API, and FileOpen raises an
    ''' error if either number is already open when this runs.
    ''' </summary>
    Public Sub Load_Config64()

        Dim i As Integer

        ' DesFile is reused: it names 8164.ini here and is reassigned to 8164MC.ini further down.
        DesFile = WinDir & "\8164.ini"

        ' Dir returns an empty string when no file matches, so this branch runs only when 8164.ini
        ' does not exist yet. It then seeds the file from the current array contents.
        If Dir(DesFile) = "" Then

            ' OpenMode.Binary creates the missing file. FilePut writes each value in the raw width
            ' of its element type, so the file layout depends on how each array is declared.
            ' Changing one array's type shifts every field stored after it.
            FileOpen(3, DesFile, OpenMode.Binary)
            ' Binary file positions start at 1, so this places the first write at the very start
            ' of the new file.
            Seek(3, 1)
            ' The order of these write loops is the file format. Each loop must match the read
            ' loop for the same array below, one for one, or every later field is read into the
            ' wrong array.
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, hEvent(i))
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
            ' An existing file is opened without being rewritten, so its stored values are what
            ' the read pass below picks up.
            FileOpen(3, DesFile, OpenMode.Binary)
        End If
        '-----------------Pulse I/O Parameter--------------------
        Seek(3, 1)
        ' In the new-file case, the write pass left the position at the end of the file, and the
        ' rewind just above is what lets this read start from the first stored value.
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, hEvent(i))
        Next i
        For i = 0 To Max_Channel_8164 - 1
            ' The stored count is read and then discarded. The read is still needed to advance the
            ' position so later fields stay aligned, and each load starts the counters at 0.
            ' Event_int_factor and Error_int_factor below are handled the same way.
            FileGet(3, Int_count(i)) : Int_count(i) = 0
        Next i
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Event_int_factor(i)) : Event_int_factor(i) = 0
        Next i
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Error_int_factor(i)) : Error_int_factor(i) = 0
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
            ' A stored 0 is accepted here and replaced only after the file is closed.
            FileGet(3, move_ratio(i))
        Next i
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, INT_enable(i))
        Next i
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, int_factor(i))
        Next i
        ' The pulse I/O file is closed before the defaults below, so those defaults never reach
        ' 8164.ini.
        FileClose(3)
        ' For example, a move_ratio of 0 becomes 1 and a Speed_range of 0 becomes 100000.
        ' Speed_range is not stored in 8164.ini. This default matters when 8164MC.ini is created
        ' below: the new file then stores 100000 for that axis. When 8164MC.ini exists, the read
        ' below overwrites the default with the stored value, even a stored 0.
        For i = 0 To Max_Channel_8164 - 1
            If move_ratio(i) = 0 Then move_ratio(i) = 1
            If Speed_range(i) = 0 Then Speed_range(i) = 100000
        Next i

        '-----------------Motion Parameter--------------------------
        DesFile = WinDir & "\8164MC.ini"

        ' The motion file follows the same pattern: create and seed it from the arrays when
        ' missing, then read everything back.
        If Dir(DesFile) = "" Then

            ' File number 1 is used here, while number 3 was used above. Both numbers must be free
            ' when this method runs.
            FileOpen(1, DesFile, OpenMode.Binary)
            ' Binary positions are 1-based, so this starts the seeding writes at the beginning of
            ' the new file.
            Seek(1, 1)
            ' These write loops define the layout of 8164MC.ini and must stay in the same order as
            ' the read loops after the End If.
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
                ' home_move_mode is also stored in 8164.ini. This second copy is the one that
                ' wins, because it is read later.
                FilePut(1, home_move_mode(i))
            Next i
            ' The two-axis arrays hold one entry per group of four channels. The / operator is
            ' floating-point division, and the result becomes the Integer loop bound. For example,
            ' if Max_Channel_8164 were 8, the bound is 8 / 4 - 1 = 1, so entries 0 and 1 are
            ' written.
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_axis_select(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_profile(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_mode(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_position1(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_position2(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_speed_min(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_speed_max(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_time_acc(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_time_dec(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_s_vsacc(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_linear_move_s_vsdec(i))
            Next i
            ' Circular-move settings follow the linear ones in the file, with the same per-group
            ' count.
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_axis_select(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_profile(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_mode(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_direction(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_end_pos1(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_end_pos2(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_center_pos1(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_center_pos2(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_speed_min(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_speed_max(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_time_acc(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_time_dec(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_s_vsacc(i))
            Next i
            For i = 0 To Max_Channel_8164 / 4 - 1
                FilePut(1, Two_axis_circular_move_s_vsdec(i))
            Next i
        Else
            ' An existing motion file is opened as-is, and its values replace whatever the arrays
            ' held.
            FileOpen(1, DesFile, OpenMode.Binary)
        End If
        ' The rewind is required after the seeding writes, and harmless for an existing file,
        ' where the position is already at the start.
        Seek(1, 1)
        ' Speed_range read from the file overwrites the 100000 default applied above, so a stored
        ' 0 comes back as 0.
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
            ' This overwrites the home_move_mode values read from 8164.ini. The home configuration
            ' applied below therefore uses this file's values, and the earlier copy only keeps
            ' that file's positions aligned.
            FileGet(1, home_move_mode(i))
        Next i
        ' These reads use the same per-group bound as the writes. A different bound here would
        ' misplace every following field.
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_axis_select(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_profile(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_mode(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_position1(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_position2(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_speed_min(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_speed_max(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_time_acc(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_time_dec(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_s_vsacc(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_linear_move_s_vsdec(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_axis_select(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_profile(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_mode(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_direction(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_end_pos1(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_end_pos2(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_center_pos1(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_center_pos2(i))
        Next i

        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_speed_min(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_speed_max(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_time_acc(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_time_dec(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_s_vsacc(i))
        Next i
        For i = 0 To Max_Channel_8164 / 4 - 1
            FileGet(1, Two_axis_circular_move_s_vsdec(i))
        Next i
        ' Apart from home_move_mode, the motion parameters are only loaded into the arrays. None
        ' of the calls below take them.
        FileClose(1)
        Dim j As Integer

        ' Each card j owns channels 4*j to 4*j+3. For example, card 1, local axis 2 maps to
        ' channel 6. Every channel index must stay below the array sizes, so MAX_CARDS_PCI_8164 *
        ' 4 must not exceed the number of entries in the per-axis arrays.
        For j = 0 To MAX_CARDS_PCI_8164 - 1
            ' All four local axes of each card's group are configured in this loop.
            For i = 0 To 3 'PCI8X32_Init_Channel_Setting
                ' Each call passes the global channel number together with that channel's values
                ' from the arrays loaded above.
                B_8164_set_el(i + 4 * j, el_mode(i + 4 * j))
                ' home_move_mode here holds the value read from 8164MC.ini, not the one from
                ' 8164.ini.
                B_8164_set_home_config(i + 4 * j, home_move_mode(i + 4 * j), org_logic(i + 4 * j), ez_logic(i + 4 * j), ez_count(i + 4 * j), ERC_output(i + 4 * j))
                ' Only local axes 2 and 3 of each card get ltc_logic applied. For axes 0 and 1 the
                ' value is loaded and stored, but not passed on.
                If i > 1 Then
                    B_8164_set_ltc_logic(i + 4 * j, ltc_logic(i + 4 * j))
                End If
                B_8164_set_erc(i + 4 * j, erc_logic(i + 4 * j), ERC_time(i + 4 * j))
                B_8164_set_sd(i + 4 * j, sd_enable(i + 4 * j), sd_logic(i + 4 * j), sd_latch(i + 4 * j), sd_mode(i + 4 * j))
                B_8164_set_servo(i + 4 * j, SVON_logic(i + 4 * j))
                B_8164_set_alm(i + 4 * j, alm_logic(i + 4 * j), alm_mode(i + 4 * j))
                B_8164_set_inp(i + 4 * j, inp_enable(i + 4 * j), inp_logic(i + 4 * j))
                ' int_factor is passed as stored. Event_int_factor and Error_int_factor, which
                ' were zeroed during the read, are not passed here.
                B_8164_set_int_factor(i + 4 * j, int_factor(i + 4 * j))
                B_8164_set_pls_outmode(i + 4 * j, Pulse_output_mode(i + 4 * j))
                B_8164_set_feedback_src(i + 4 * j, Pulse_input_source(i + 4 * j))
                B_8164_set_pls_iptmode(i + 4 * j, Pulse_input_mode(i + 4 * j), Pulse_input_logic(i + 4 * j))
                ' After the default step, move_ratio is never 0 here: a stored 0 was replaced with
                ' 1.
                B_8164_set_move_ratio(i + 4 * j, move_ratio(i + 4 * j))
            Next i
        Next j
    End Sub

End Class
