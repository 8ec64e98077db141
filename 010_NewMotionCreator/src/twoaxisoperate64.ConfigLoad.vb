Imports NewMotionCreator.[Global]
Imports NewMotionCreator.PCI_8164

Partial Friend Class twoaxisoperate64
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Loads per-axis settings from 8164.ini and move profiles from 8164MC.ini in the Windows
    ''' folder, creating either file when it is missing, then sends the settings to every card.
    ''' </summary>
    Sub Load_Config64()
        ' The path is built by plain concatenation onto WinDir. DesFile is reused for 8164MC.ini
        ' further down, so once this method finishes it holds the second path, not this one.
        DesFile = WinDir + "\8164.ini"
        ' When no file matches, a default file is created from whatever the arrays hold at this
        ' moment. The defaults are therefore the current in-memory values, not fixed constants.
        If Dir$(DesFile, FileAttribute.Normal) = "" Then
            ' Opening in Binary mode creates the missing file. File number 3 is hard-coded, so it
            ' must not already be open anywhere else when this runs, or FileOpen raises an error.
            FileOpen(3, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            Seek(3, 1) '定位到文件的开始
            Dim i As Integer

            ' Every per-axis block has 48 entries, so each array written here needs at least 48
            ' elements.
            For i = 0 To Max_Channel_8164 - 1
                ' FilePut without a record number writes at the current position and then moves
                ' past the value. Each block therefore sits directly after the previous one, with
                ' no header, separator or entry count, and the file holds only raw values.
                FilePut(3, hEvent(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                ' Int_count is written with its current value even though loading zeroes it,
                ' because its block still has to fill its slot in the layout for later blocks to
                ' line up.
                FilePut(3, Int_count(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Event_int_factor(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Error_int_factor(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, alm_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, alm_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, inp_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, inp_enable(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, SVON_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, el_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, org_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, ez_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, ez_count(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, home_move_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, ERC_output(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, ltc_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, erc_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, ERC_time(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, sd_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, sd_enable(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, sd_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, sd_latch(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Pulse_output_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Pulse_input_source(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Pulse_input_mode(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, Pulse_input_logic(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                ' move_ratio is stored exactly as memory holds it, so a zero is written as zero.
                ' The change from 0 to 1 happens only in memory after reading, and the file on
                ' disk keeps the zero.
                FilePut(3, move_ratio(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, INT_enable(i))
            Next
            For i = 0 To Max_Channel_8164 - 1
                ' int_factor is the last block of 8164.ini. A new field placed after it here and
                ' after the matching read below leaves the offsets of all existing fields
                ' unchanged.
                FilePut(3, int_factor(i))
            Next

        Else
            ' Nothing checks the size or layout of an existing file before it is read. A file
            ' written with a different entry count or element type is read from the same fixed
            ' positions.
            FileOpen(3, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        End If
        ' Both branches reach here with file 3 open. Rewinding to byte 1 lets a freshly written
        ' file be read straight back, so the read pass below must list the same arrays, in the
        ' same order and counts, as the write pass above.
        Seek(3, 1) '定位到文件的开始
        ' A new counter is needed here because the i declared inside the If block is out of scope
        ' after End If.
        Dim i0 As Integer
        ' FileGet reads by position only, and each value's byte width comes from the declared type
        ' of its array element. Reordering, inserting or retyping any block shifts every later
        ' field and misreads files already on disk.
        For i0 = 0 To Max_Channel_8164 - 1
            ' hEvent is restored from the file like any other block, but no card call at the end
            ' of this method receives it.
            FileGet(3, hEvent(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Int_count(i0))
            ' The stored value is still read to move past its bytes, but the in-memory count is
            ' set to zero after loading.
            Int_count(i0) = 0
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Event_int_factor(i0))
            ' Read to keep the file position aligned, then cleared.
            Event_int_factor(i0) = 0
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Error_int_factor(i0))
            ' Read to keep the file position aligned, then cleared.
            Error_int_factor(i0) = 0
        Next

        ' From alm_logic onward the values are kept as loaded, and most of them are passed to the
        ' card calls at the end of this method.
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, alm_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, alm_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, inp_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, inp_enable(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, SVON_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, el_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, org_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, ez_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, ez_count(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            ' This value only moves the file position forward. The read of 8164MC.ini overwrites
            ' home_move_mode for every loaded axis before any card call, so editing it in 8164.ini
            ' alone has no effect after loading.
            FileGet(3, home_move_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, ERC_output(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            ' ltc_logic is loaded for every axis, but the card loop sends it only for the third
            ' and fourth axis of each card.
            FileGet(3, ltc_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, erc_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, ERC_time(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_enable(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_latch(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_output_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_source(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_mode(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_logic(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(3, move_ratio(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            ' INT_enable is read to keep the layout aligned. The card loop passes int_factor but
            ' never INT_enable.
            FileGet(3, INT_enable(i0))
        Next
        For i0 = 0 To Max_Channel_8164 - 1
            ' After this read, the position sits exactly at the end of a file this method created.
            ' Any extra bytes at the end of a longer file are never read.
            FileGet(3, int_factor(i0))
        Next
        ' File 3 is closed before file number 1 is opened, so the two files are never open
        ' together.
        FileClose(3)
        ' This runs before 8164MC.ini is handled, so a newly created 8164MC.ini stores 100000 for
        ' each zero speed range. When that file already exists, its stored values replace these in
        ' the read below.
        For i0 = 0 To Max_Channel_8164 - 1
            ' A zero ratio becomes 1 before it reaches B_8164_set_move_ratio.
            If move_ratio(i0) = 0 Then move_ratio(i0) = 1
            If (Speed_range(i0) = 0) Then
                Speed_range(i0) = 100000
            End If
        Next

        DesFile = WinDir + "\8164MC.ini"
        ' The same create-then-read pattern as 8164.ini applies here. A missing file is seeded
        ' from the current arrays, including the home_move_mode values just read from 8164.ini and
        ' the adjusted Speed_range values.
        If Dir$(DesFile, FileAttribute.Normal) = "" Then
            ' File number 1 is hard-coded as well, so no other code may hold number 1 open while
            ' this runs.
            FileOpen(1, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            Seek(1, 1) '定位到文件的开始
            For i0 = 0 To Max_Channel_8164 - 1
                ' The blocks are laid out one after another. If Speed_range held 4-byte Integers
                ' and Max_Channel_8164 were 48, for example, the Fix_speed_flag block would begin
                ' at byte 193 (1 + 48 × 4).
                FilePut(1, Speed_range(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Fix_speed_flag(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                ' None of the Single_axis or Manual_Pulser blocks is sent to a card in this
                ' method. They are only held in the arrays.
                FilePut(1, Single_axis_move_profile(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_mode(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_repeat_mode(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_abs1(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_abs2(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_rel(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_speed_min(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_speed_max(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_time_acc(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_time_dec(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_s_vsacc(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_s_vsdec(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_delay(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Manual_Pulser_move_input_mode(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                FilePut(1, Manual_Pulser_move_input_inverse(i0))
            Next i0
            For i0 = 0 To Max_Channel_8164 - 1
                ' home_move_mode is written here as well as in 8164.ini, and both copies must stay
                ' at this position in their files.
                FilePut(1, home_move_mode(i0))
            Next i0
            ' The two-axis profile blocks hold 12 entries each, against 48 for the per-axis
            ' blocks. These counts must match the read loops below.
            For i0 = 0 To 11
                ' The fixed 0 to 11 range does not depend on Max_Channel_8164. These arrays
                ' therefore need at least 12 elements, and changing the axis count does not change
                ' the number of two-axis entries.
                FilePut(1, Two_axis_linear_axis_select(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_profile(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_mode(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_position1(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_position2(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_speed_min(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_speed_max(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_time_acc(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_time_dec(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_s_vsacc(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_linear_move_s_vsdec(i0))
            Next i0
            For i0 = 0 To 11
                ' The circular blocks come after all eleven linear blocks, so inserting a linear
                ' field would shift every circular value in files already on disk.
                FilePut(1, Two_axis_circular_axis_select(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_profile(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_mode(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_direction(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_end_pos1(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_end_pos2(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_center_pos1(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_center_pos2(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_speed_min(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_speed_max(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_time_acc(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_time_dec(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_s_vsacc(i0))
            Next i0
            For i0 = 0 To 11
                FilePut(1, Two_axis_circular_move_s_vsdec(i0))
            Next i0
        Else
            ' This method never writes to a file that already exists, so any values changed in
            ' memory are not saved by it.
            FileOpen(1, DesFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        End If
        ' As with file 3, rewinding here lets a just-created file be read back in the same pass.
        Seek(1, 1) '定位到文件的开始
        For i0 = 0 To Max_Channel_8164 - 1
            ' Speed_range values read here are not checked for zero. A zero stored in an existing
            ' file stays zero after loading, because the 100000 substitution ran before this file
            ' was opened.
            FileGet(1, Speed_range(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Fix_speed_flag(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_profile(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_mode(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_repeat_mode(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_abs1(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_abs2(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_rel(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_speed_min(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_speed_max(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_time_acc(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_time_dec(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_s_vsacc(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_s_vsdec(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_delay(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Manual_Pulser_move_input_mode(i0))
        Next i0
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, Manual_Pulser_move_input_inverse(i0))
        Next i0
        ' home_move_mode is also stored in 8164.ini. This second read replaces that value, and it
        ' is the one passed to B_8164_set_home_config.
        For i0 = 0 To Max_Channel_8164 - 1
            FileGet(1, home_move_mode(i0))
        Next i0
        For i0 = 0 To 11
            ' Both two-axis groups are read back with the same fixed 0 to 11 range they were
            ' written with.
            FileGet(1, Two_axis_linear_axis_select(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_profile(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_mode(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_position1(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_position2(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_speed_min(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_speed_max(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_time_acc(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_time_dec(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_s_vsacc(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_linear_move_s_vsdec(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_axis_select(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_profile(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_mode(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_direction(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_end_pos1(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_end_pos2(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_center_pos1(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_center_pos2(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_speed_min(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_speed_max(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_time_acc(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_time_dec(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_s_vsacc(i0))
        Next i0
        For i0 = 0 To 11
            FileGet(1, Two_axis_circular_move_s_vsdec(i0))
        Next i0
        ' Both files are closed at this point. The card calls below work only from the arrays and
        ' touch no file.
        FileClose(1)
        ' Card k owns axes 4k to 4k+3, and all four of each card are configured here.
        ' Card 2, for example, sets axes 8 to 11. With 48-entry arrays, index 4k+3 stays in range
        ' only while k is at most 11.
        For k As Integer = 0 To MAX_CARDS_PCI_8164 - 1
            ' i is the axis position within a card, from 0 to 3. i + 4 * k is the global axis
            ' index, used both for the array lookup and as the axis argument of every call.
            For i As Integer = 0 To 3
                ' If these B_8164_ calls return a status, it is not examined. Every call is made
                ' for every axis whatever an earlier call returned.
                B_8164_set_el(i + 4 * k, el_mode(i + 4 * k))
                ' home_move_mode here comes from 8164MC.ini, while the four values passed with it
                ' come from 8164.ini.
                B_8164_set_home_config(i + 4 * k, home_move_mode(i + 4 * k), _
                                        org_logic(i + 4 * k), ez_logic(i + 4 * k), _
                                        ez_count(i + 4 * k), ERC_output(i + 4 * k))
                ' Only i = 2 and i = 3 pass this test. On card 1, for example, latch logic is set
                ' for axes 6 and 7, and axes 4 and 5 receive no latch-logic call from this method.
                If i > 1 Then
                    B_8164_set_ltc_logic(i + 4 * k, ltc_logic(i + 4 * k))
                End If
                B_8164_set_erc(i + 4 * k, erc_logic(i + 4 * k), ERC_time(i + 4 * k))
                ' The arguments go in the order enable, logic, latch, mode. In both the write and
                ' read passes, the sd blocks are stored in the order logic, enable, mode, latch,
                ' so take care to match by name and not by position.
                B_8164_set_sd(i + 4 * k, sd_enable(i + 4 * k), sd_logic(i + 4 * k), sd_latch(i + 4 * k), sd_mode(i + 4 * k))
                B_8164_set_servo(i + 4 * k, SVON_logic(i + 4 * k))
                B_8164_set_alm(i + 4 * k, alm_logic(i + 4 * k), alm_mode(i + 4 * k))
                B_8164_set_inp(i + 4 * k, inp_enable(i + 4 * k), inp_logic(i + 4 * k))
                ' int_factor is sent as loaded. Event_int_factor and Error_int_factor, zeroed
                ' during loading, are not passed to any card call here.
                B_8164_set_int_factor(i + 4 * k, int_factor(i + 4 * k))
                B_8164_set_pls_outmode(i + 4 * k, Pulse_output_mode(i + 4 * k))
                B_8164_set_feedback_src(i + 4 * k, Pulse_input_source(i + 4 * k))
                B_8164_set_pls_iptmode(i + 4 * k, Pulse_input_mode(i + 4 * k), Pulse_input_logic(i + 4 * k))
                ' For every axis below Max_Channel_8164, move_ratio cannot be zero here, because
                ' of the substitution made after 8164.ini was closed.
                B_8164_set_move_ratio(i + 4 * k, move_ratio(i + 4 * k))
            Next i
        Next k
    End Sub

End Class
