' Writes the motion-card settings to two binary files and handles the events of a form that drives
' two axes side by side. Save_Config64 writes every per-channel array and every two-axis linear
' and circular array in a fixed order, so a reader must use the same order and element types. The
' text-box handlers parse user input into the per-axis arrays, using intChoiceAxisNo1 for the
' first panel and intChoiceAxisNo2 for the second. para_flag is set to 1 around DisplayData so
' that filling the controls from the arrays does not write the same values back. The handlers act
' only while DefInstance.IsInitializing is True, and closing the form clears it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class twoaxisoperate64
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each array one field at a time: all channels of one field, then all channels of the
    ''' next. A reader must match this field-major order, the channel count Max_Channel_8164 and
    ''' each element's type, or every later value shifts.
    ''' </summary>
    Sub Save_Config64()
        ' The first file holds the hardware and interrupt settings; the second file, written
        ' below, holds the motion parameters.
        DesFile = WinDir & "\8164.ini"
        ' File number 3 is fixed, so the open fails if that number is already in use. Binary mode
        ' does not truncate an existing file; writing starts again at the front.
        FileOpen(3, DesFile, OpenMode.Binary)
        ' Binary positions are 1-based, so 1 puts the first FilePut at the first byte of the file.
        Seek(3, 1)
        Dim i As Integer
        For i = 0 To Max_Channel_8164 - 1
            ' FilePut writes each element in its raw binary form, with no separators or names, so
            ' the file's length depends only on the element types and the channel count.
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
        ' Closes number 3 before DesFile is pointed at the second file.
        FileClose(3)

        ' The second file uses file number 1 and, like the first, starts writing at byte 1.
        DesFile = WinDir & "\8164MC.ini"
        'regular axes parameters
        FileOpen(1, DesFile, OpenMode.Binary)
        Seek(1, 1)
        For i = 0 To Max_Channel_8164 - 1

            ' The per-channel motion fields come first, again in field-major order over
            ' Max_Channel_8164 channels.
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

            ' home_move_mode is written here as well as into 8164.ini, so it sits in both files.
            FilePut(1, home_move_mode(i))
        Next i

        'linear axes parameters
        For i = 0 To 11

            ' The two-axis blocks have a fixed 12 entries each, 0 to 11, whatever the channel
            ' count. All linear fields come first, then all circular fields.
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

        'circular axes parameters
        For i = 0 To 11

            ' The circular block starts straight after the last linear field, with no marker
            ' between them. The readers rely only on position.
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

        ' Closing flushes what FilePut buffered; until this point the second file may be
        ' incomplete on disk.
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Saves both files and reports the result. bolInRWData marks that a file operation is in
    ''' progress while the write runs.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Try
            Save_Config64()
            ' The message names both files, in the Windows directory held in WinDir.
            MsgBox("Save to " & WinDir & "\8164.ini & 8164MC.ini")
        Catch ex As Exception
            ' Any exception from opening or writing is shown as its message rather than ending the
            ' program.
            MsgBox(ex.Message)
        Finally
            ' Finally clears the in-progress flag whether the save succeeded or threw.
            bolInRWData = False
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form's active flag and IsInitializing before closing, so the guarded handlers
    ''' below ignore any events raised while the controls are torn down.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        boltwoaxisoperate64a = False
        Me.DefInstance.IsInitializing = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores panel 1's relative move distance. Typing 12.5 sets
    ''' Single_axis_move_position_rel(intChoiceAxisNo1) to 12.5.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        ' The handler acts only while IsInitializing is True; otherwise the edit is ignored.
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        ' para_flag is 1 while DisplayData is filling the text boxes, so the change came from
        ' code, not the user, and the array already holds the value.
        If para_flag = 1 Then Exit Sub
        ' CDbl follows the current culture's number format. An empty box or non-numeric text
        ' raises an error, which jumps to the handler below.
        Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)
        Exit Sub
' On a parse error the array keeps its previous value and only a message is shown. A half-typed
' value such as "-" triggers this too.
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same as Distance1 but for panel 2, indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clears the chart and makes the Y axis symmetric about zero using the magnitude of the
    ''' argument: -300 gives a range of -300 to 300.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
        DChart1.ClearPlots()
        ' Both branches set the same range. The flag is read from Operate64a for the shared
        ' intChoiceAxisNo, not for either panel's axis.
        If Operate64a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            DChart1.YAxis.Maximum = System.Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -System.Math.Abs(DChartMax)
        Else
            DChart1.YAxis.Maximum = System.Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -System.Math.Abs(DChartMax)
        End If
    End Sub

    ''' <summary>
    ''' Returns a shallow copy from Array.Clone: a new array of the same type and length whose
    ''' elements refer to the same objects. Nothing in gives Nothing out.
    ''' </summary>
    Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
        If src Is Nothing Then Return Nothing

        Return CType(src.Clone, System.Array)
    End Function

    ''' <summary>
    ''' Clears only the plotted data; the axis ranges stay as they are.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        DChart1.ClearPlots()
    End Sub

    ''' <summary>
    ''' Stores panel 1's S-curve acceleration value after the same guard, para_flag and parse-error
    ''' handling as the distance boxes.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Panel 1's S-curve deceleration, handled the same way.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Panel 2's S-curve acceleration, indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Panel 2's S-curve deceleration, indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' The typed delay is scaled by 1000 before it is stored: typing 0.5 stores 500. Whatever
    ''' displays it must divide by 1000 to round-trip.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same scaling as Move_Delay_1, for panel 2's axis.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Selecting the T-curve sets panel 1's profile to 0 and greys out its S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub

        ' Option Strict Off allows the late-bound Checked read. A radio switch raises this event
        ' on both buttons, and only the newly checked one acts, so the profile is set once.
        If (eventSender.Checked) Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0

            ' The test reads the value just assigned, so this path disables the S-curve inputs.
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Deceleration_1.Enabled = False
                S_Acceleration_1.Enabled = False
            Else
                S_Deceleration_1.Enabled = True
                S_Acceleration_1.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Panel 2's version of the T-curve selection, acting on intChoiceAxisNo2 and panel 2's S-curve
    ''' boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If (eventSender.Checked) Then

            Single_axis_move_profile(intChoiceAxisNo2) = 0
            If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
                S_Acceleration_2.Enabled = False
                S_Deceleration_2.Enabled = False
            Else
                S_Acceleration_2.Enabled = True
                S_Deceleration_2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the S-curve sets panel 1's profile to 1, and the test below then enables its
    ''' S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If (eventSender.Checked) Then
            Single_axis_move_profile(intChoiceAxisNo1) = 1

            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Deceleration_1.Enabled = False
                S_Acceleration_1.Enabled = False
            Else
                S_Deceleration_1.Enabled = True
                S_Acceleration_1.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Panel 2's version of the S-curve selection.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If (eventSender.Checked) Then
            Single_axis_move_profile(intChoiceAxisNo2) = 1

            If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
                S_Acceleration_2.Enabled = False
                S_Deceleration_2.Enabled = False
            Else
                S_Acceleration_2.Enabled = True
                S_Deceleration_2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-zero mode links the panels: both are pinned to the last card, and panel 2's own
    ''' controls are disabled. This handler has no IsInitializing guard, so it also runs while the
    ''' form is not initialising.
    ''' </summary>
    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
        If (cbo_Operation_Mode.SelectedIndex <> 0) Then
            ' Each card is given four axes, so axis numbers are card*4 plus an offset. With
            ' MAX_CARDS_PCI_8164 = 2, panel 1 gets card 1, axis 4, and panel 2 gets card 1, axis
            ' 5.
            intChoiceCardNo1 = MAX_CARDS_PCI_8164 - 1
            intChoiceAxisNo1 = (MAX_CARDS_PCI_8164 - 1) * 4

            intChoiceCardNo2 = MAX_CARDS_PCI_8164 - 1
            intChoiceAxisNo2 = (MAX_CARDS_PCI_8164 - 1) * 4 + 1
            ' In linked mode panel 2 cannot be edited or moved on its own, and panel 1 cannot step
            ' axes, which would break the axis/axis+1 pairing.
            GroupBox2.Enabled = False
            _Frame5_0.Enabled = False
            _Frame5_1.Enabled = False
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
            Move_Delay_2.Enabled = False
            Start_Velocity_2.Enabled = False
            Maximum_Velocity_2.Enabled = False
            T_Acceleration_2.Enabled = False
            T_Deceleration_2.Enabled = False
            cbo_Operation_Mode_2.Enabled = False
            cmd_GO_DOWN_2.Enabled = False
            cmd_STOP_2.Enabled = False
            cmd_GO_UP_2.Enabled = False
            Next_Axis_1.Enabled = False
            Next_Card_2.Enabled = False
            Next_Axis_2.Enabled = False
        Else
            ' Mode 0 re-enables every control but keeps the current axis selection.
            GroupBox2.Enabled = True
            _Frame5_0.Enabled = True
            _Frame5_1.Enabled = True
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
            Move_Delay_2.Enabled = True
            Start_Velocity_2.Enabled = True
            Maximum_Velocity_2.Enabled = True
            T_Acceleration_2.Enabled = True
            T_Deceleration_2.Enabled = True
            cbo_Operation_Mode_2.Enabled = True
            cmd_GO_DOWN_2.Enabled = True
            cmd_STOP_2.Enabled = True
            cmd_GO_UP_2.Enabled = True
            Next_Axis_1.Enabled = True
            Next_Card_2.Enabled = True
            Next_Axis_2.Enabled = True
        End If
        ' para_flag stays 1 for the whole refresh, so the TextChanged and parse handlers skip
        ' storing values while DisplayData fills the boxes.
        para_flag = 1
        Me.DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Moves panel 1 to the next card via the shared intChoiceCardNo and intChoiceAxisNo, which
    ''' NextChoiceCardNo reads and updates using CARDS_PCI_8164_Status.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
        If Me.DefInstance.IsInitializing = False Then Exit Sub

        para_flag = 1
        ' The shared selection is loaded from panel 1 first, because the stepping routine works on
        ' the shared variables, not on the panel's own.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1

        Call NextChoiceCardNo(CARDS_PCI_8164_Status)

        ' If the step lands on the axis panel 2 already has, it steps once more, so the two panels
        ' never point at the same card and axis.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            Call NextChoiceCardNo(CARDS_PCI_8164_Status)
        End If

        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        ' In linked mode panel 2 follows panel 1 at the next axis number: if panel 1 lands on axis
        ' 8, panel 2 gets axis 9.
        If (cbo_Operation_Mode.SelectedIndex <> 0) Then
            intChoiceCardNo2 = intChoiceCardNo
            intChoiceAxisNo2 = intChoiceAxisNo + 1
        End If

        ' The refresh runs with para_flag still 1, and the flag is cleared only after the controls
        ' show the new axis.
        Call Me.DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Steps panel 1 to the next axis with NextCoiceAxisNo, with the same load, collision-skip and
    ''' store-back sequence as Next_Card_1. It does not touch panel 2.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
        If Me.DefInstance.IsInitializing = False Then Exit Sub

        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            Call NextCoiceAxisNo(CARDS_PCI_8164_Status)
        End If

        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        Call Me.DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' In linked mode, copies panel 1's operation-mode selection to panel 2 and then redisplays,
    ''' keeping both panels on the same mode.
    ''' </summary>
    Private Sub ChoiceAxisNo1_DataChanged()
        If cbo_Operation_Mode.SelectedIndex <> 0 Then
            cbo_Operation_Mode_2.SelectedIndex = cbo_Operation_Mode_1.SelectedIndex
            DisplayData()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the routine above: panel 2's selection is copied to panel 1.
    ''' </summary>
    Private Sub ChoiceAxisNo2_DataChanged()
        If cbo_Operation_Mode.SelectedIndex <> 0 Then
            cbo_Operation_Mode_1.SelectedIndex = cbo_Operation_Mode_2.SelectedIndex
            Call DisplayData()
        End If
    End Sub

    ''' <summary>
    ''' A right-click opens help for this control, looked up by the name string passed to
    ''' frmhelp_txt. The other MouseDown handlers below follow the same pattern with their own
    ''' names.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_1")
        End If
    End Sub

    Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub

    Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_1")
        End If
    End Sub

    Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_1")
        End If
    End Sub

    Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration_1")
        End If
    End Sub

    Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration_1")
        End If
    End Sub

    Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration_1")
        End If
    End Sub

    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance1")
        End If
    End Sub

    Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card_1")
        End If
    End Sub

    Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        If Me.DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis_1")
        End If
    End Sub

End Class
