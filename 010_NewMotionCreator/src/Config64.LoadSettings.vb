' Loads motion-card settings from two fixed-layout binary files in the Windows directory, then
' pushes them to the hardware through the B_8164_* calls. Load_Config64 handles each file the same
' way. If the file is missing, it creates it and writes the current in-memory arrays as defaults.
' Either way it then rewinds and reads every array back in the same order, so the arrays end up
' holding the file's contents. 8164.ini holds per-channel signal and I/O settings, and 8164MC.ini
' holds per-channel motion parameters plus twelve-entry two-axis linear and circular move tables.
' After both files are read, it walks each card and its four axes, applying the loaded values.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Friend Class Config64
    Inherits System.Windows.Forms.Form
    '===========================================================================
    'Load Config64 file
    '================================end========================================
    Public Sub Load_Config64()

        ' i serves as the channel index in the file loops and as the card index in the final
        ' hardware loop; the inner loop declares its own j.
        Dim i As Integer

        '±N¼g¤J8164.ini°Ñ¼Æ¸ü¤Jµ{¦¡
        DesFile = WinDir & "\8164.ini"
        ' Dir returns an empty string when nothing matches the path, so this branch runs only when
        ' 8164.ini does not exist yet, and the defaults written are whatever the arrays hold when
        ' this method is called.
        If Dir(DesFile) = "" Then

            ' File number 3 stays tied to 8164.ini until FileClose below; FileOpen raises an error
            ' if that number is already open.
            FileOpen(3, DesFile, OpenMode.Binary)
            ' Binary-mode positions are 1-based, so position 1 is the first byte of the file.
            Seek(3, 1)

            ' The file is just these blocks back to back, one array per block for channels 0 to
            ' Max_Channel_8164 - 1, each element sized by its declared type; there are no names or
            ' lengths, so this block order, the element types and Max_Channel_8164 together define
            ' the file format.
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, hEvent(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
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

            ' A zero move_ratio is stored as zero in a freshly created file; the default of 1 is
            ' applied only in memory after reading, further down.
            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, move_ratio(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, INT_enable(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(3, int_factor(i))
            Next


        Else
            ' The existing file is only opened here; nothing is written, and its stored values
            ' replace the in-memory arrays in the reads below.
            FileOpen(3, DesFile, OpenMode.Binary)

        End If


        ' After the create branch the file position sits at the end of the data just written, so
        ' rewinding to byte 1 is what lets the read loops start at the first block; on the other
        ' branch it simply confirms the start.
        Seek(3, 1)

        ' The read order must match the write order above block for block; skipping a block or
        ' changing an element type would shift every later value onto the wrong array.
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, hEvent(i))
        Next

        ' Int_count, Event_int_factor and Error_int_factor are read only to advance the file
        ' position past their blocks; each element is then zeroed, so these three arrays always
        ' start at 0 after loading, whatever the file holds.
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Int_count(i))
            Int_count(i) = 0
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Event_int_factor(i))
            Event_int_factor(i) = 0
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Error_int_factor(i))
            Error_int_factor(i) = 0
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, alm_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, alm_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, inp_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, inp_enable(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, SVON_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, el_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, org_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, ez_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, ez_count(i))
        Next

        ' home_move_mode is also stored in 8164MC.ini and read again from there below, so the
        ' value read here is replaced before it is used.
        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, home_move_mode(i))

        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, ERC_output(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, ltc_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, erc_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, ERC_time(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_enable(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, sd_latch(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_output_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_source(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, Pulse_input_logic(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, move_ratio(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, INT_enable(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(3, int_factor(i))
        Next

        ' File number 3 is released here.
        FileClose(3)

        ' Zero values get defaults in memory only: a move ratio of 0 becomes 1, and a speed range
        ' of 0 becomes 100000. Speed_range is loaded from 8164MC.ini next, so its default matters
        ' only when that file is being created; then 100000 is what gets written into it. If
        ' 8164MC.ini already exists, its stored Speed_range replaces this value, even when the
        ' stored value is 0.
        For i = 0 To Max_Channel_8164 - 1
            If move_ratio(i) = 0 Then
                move_ratio(i) = 1
            End If
            If Speed_range(i) = 0 Then
                Speed_range(i) = 100000
            End If
        Next

        '±N¼g¤J8164MC.ini°Ñ¼Æ¸ü¤Jµ{¦¡
        DesFile = WinDir & "\8164MC.ini"
        ' Same create-then-read pattern as 8164.ini, this time with file number 1 and a different
        ' block layout.
        If Dir(DesFile) = "" Then

            FileOpen(1, DesFile, OpenMode.Binary)
            Seek(1, 1)

            For i = 0 To Max_Channel_8164 - 1
                ' Speed_range opens this file's layout, so on first creation it carries the 100000
                ' default applied just above.
                FilePut(1, Speed_range(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Fix_speed_flag(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_profile(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_mode(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_repeat_mode(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_abs1(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_abs2(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_position_rel(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_speed_min(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_speed_max(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_time_acc(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_time_dec(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_s_vsacc(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_s_vsdec(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Single_axis_move_delay(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Manual_Pulser_move_input_mode(i))
            Next

            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, Manual_Pulser_move_input_inverse(i))
            Next

            ' home_move_mode is written here as well as in 8164.ini, so both files carry a copy.
            For i = 0 To Max_Channel_8164 - 1
                FilePut(1, home_move_mode(i))
            Next

            ' The two-axis linear tables have a fixed twelve entries (indices 0 to 11),
            ' independent of Max_Channel_8164, so each of these arrays needs at least 12 elements.
            For i = 0 To 11
                FilePut(1, Two_axis_linear_axis_select(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_profile(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_mode(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_position1(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_position2(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_speed_min(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_speed_max(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_time_acc(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_time_dec(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_s_vsacc(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_linear_move_s_vsdec(i))
            Next

            ' The circular tables follow all eleven linear blocks and also have twelve entries
            ' each; the same sequence must be mirrored exactly in the reads below.
            For i = 0 To 11
                FilePut(1, Two_axis_circular_axis_select(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_profile(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_mode(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_direction(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_end_pos1(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_end_pos2(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_center_pos1(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_center_pos2(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_speed_min(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_speed_max(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_time_acc(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_time_dec(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_s_vsacc(i))
            Next

            For i = 0 To 11
                FilePut(1, Two_axis_circular_move_s_vsdec(i))
            Next


        Else
            ' As with 8164.ini, an existing file is only opened, and its contents overwrite the
            ' in-memory arrays in the reads that follow.
            FileOpen(1, DesFile, OpenMode.Binary)

        End If

        ' Rewinding is needed after the create branch, for the same reason as with file number 3.
        Seek(1, 1)

        For i = 0 To Max_Channel_8164 - 1
            ' Per-channel blocks come first, in the same order as written, sized by
            ' Max_Channel_8164.
            FileGet(1, Speed_range(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Fix_speed_flag(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_profile(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_repeat_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_abs1(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_abs2(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_position_rel(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_speed_min(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_speed_max(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_time_acc(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_time_dec(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_s_vsacc(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_s_vsdec(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Single_axis_move_delay(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Manual_Pulser_move_input_mode(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, Manual_Pulser_move_input_inverse(i))
        Next

        ' This second read of home_move_mode replaces the value taken from 8164.ini, so the value
        ' B_8164_set_home_config receives below comes from 8164MC.ini.
        For i = 0 To Max_Channel_8164 - 1
            FileGet(1, home_move_mode(i))
        Next

        ' The twelve-entry linear tables are read next, in the written order.
        For i = 0 To 11
            FileGet(1, Two_axis_linear_axis_select(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_profile(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_mode(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_position1(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_position2(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_speed_min(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_speed_max(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_time_acc(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_time_dec(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_s_vsacc(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_linear_move_s_vsdec(i))
        Next

        ' The twelve-entry circular tables are read last; a mismatch against the write order here
        ' would only affect these trailing blocks.
        For i = 0 To 11
            FileGet(1, Two_axis_circular_axis_select(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_profile(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_mode(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_direction(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_end_pos1(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_end_pos2(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_center_pos1(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_center_pos2(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_speed_min(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_speed_max(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_time_acc(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_time_dec(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_s_vsacc(i))
        Next

        For i = 0 To 11
            FileGet(1, Two_axis_circular_move_s_vsdec(i))
        Next

        ' File number 1 is released here; both files are closed before any hardware call is made.
        FileClose(1)

        For i = 0 To MAX_CARDS_PCI_8164 - 1
        Next

        '±N°Ñ¼Æ¶Ç¤J8164W­«·s³]©w
        For i = 0 To MAX_CARDS_PCI_8164 - 1

            ' Card i owns four consecutive channels, 4*i to 4*i+3; for example, card 1 covers
            ' channels 4 to 7. The per-channel arrays must therefore hold at least 4 *
            ' MAX_CARDS_PCI_8164 elements. This sets INT_enable for the card's first channel in
            ' memory only; it is not written back to 8164.ini.
            INT_enable(4 * i) = 1
            ' B_8164_int_control takes the card index i, while every call inside the axis loop
            ' takes the channel number j + 4*i.
            B_8164_int_control(i, 1)

            For j As Integer = 0 To 3
                ' Every call in this loop passes the channel number j + 4*i together with that
                ' channel's loaded values from the arrays.
                B_8164_set_el(j + 4 * i, el_mode(j + 4 * i))
                ' home_move_mode at this point holds the value read from 8164MC.ini; the other
                ' home settings come from 8164.ini.
                B_8164_set_home_config(j + 4 * i, home_move_mode(j + 4 * i), org_logic(j + 4 * i), ez_logic(j + 4 * i),
                                       ez_count(j + 4 * i), ERC_output(j + 4 * i))

                ' Latch logic is applied only for j = 2 and 3, the third and fourth axes of each
                ' card. For example, card 0 sets it on channels 2 and 3, and card 1 on channels 6
                ' and 7; ltc_logic for the other channels is loaded but not applied here.
                If j > 1 Then
                    B_8164_set_ltc_logic(j + 4 * i, ltc_logic(j + 4 * i))
                End If

                B_8164_set_erc(j + 4 * i, erc_logic(j + 4 * i), ERC_time(j + 4 * i))

                B_8164_set_sd(j + 4 * i, sd_enable(j + 4 * i), sd_logic(j + 4 * i), sd_latch(j + 4 * i),
                              sd_mode(j + 4 * i))

                B_8164_set_servo(j + 4 * i, SVON_logic(j + 4 * i))

                B_8164_set_alm(j + 4 * i, alm_logic(j + 4 * i), alm_mode(j + 4 * i))

                B_8164_set_inp(j + 4 * i, inp_enable(j + 4 * i), inp_logic(j + 4 * i))

                ' int_factor is the value kept from the file, unlike Event_int_factor and
                ' Error_int_factor, which were zeroed after reading and are not passed to any call
                ' here.
                B_8164_set_int_factor(j + 4 * i, int_factor(j + 4 * i))

                B_8164_set_pls_outmode(j + 4 * i, Pulse_output_mode(j + 4 * i))

                B_8164_set_feedback_src(j + 4 * i, Pulse_input_source(j + 4 * i))

                ' Pulse input mode and logic are applied in a single call, so both arrays must
                ' hold matching values for the channel.
                B_8164_set_pls_iptmode(j + 4 * i, Pulse_input_mode(j + 4 * i), Pulse_input_logic(j + 4 * i))
                ' move_ratio is never 0 here, because zeros were replaced with 1 after 8164.ini
                ' was read.
                B_8164_set_move_ratio(j + 4 * i, move_ratio(j + 4 * i))
            Next j
        Next i


    End Sub

End Class
