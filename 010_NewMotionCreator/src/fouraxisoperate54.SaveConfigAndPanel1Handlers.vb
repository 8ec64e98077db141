' Saves per-axis motion settings to two INI files and handles the events of the two single-axis
' move panels on this form. Save_Config54 writes driver and library versions, then hardware-logic
' settings for every axis of each active card into 8154.ini, then move parameters for the same
' axes into 8154MC.ini. The TextChanged and CheckedChanged handlers write edited values into
' shared per-axis arrays, indexed by intChoiceAxisNo1 or intChoiceAxisNo2, and the save reads
' those arrays back. Every handler returns at once unless DefInstance.IsInitializing is True, and
' Close_Renamed_Click clears that flag. The text handlers also skip while para_flag is 1, which
' the Next_Card/Next_Axis handlers set while DisplayData refills the boxes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate54
    Inherits System.Windows.Forms.Form

    Sub Save_Config54()

        Dim TempData As String
        Dim VerFirmware As Integer
        Dim VerDriver As Integer
        Dim VerLib As Integer
        Dim I As Integer, J As Integer


        Dim UseCursor As Cursor

        ' The current cursor is kept so it can be restored once both files are written.
        UseCursor = Cursor
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' WinDir supplies the folder, so both INI files sit beside each other in that directory.
        DesFile = WinDir + "\8154.ini"

        ' VerDriver and VerLib are filled from the card chosen in intChoiceCardNo. Each active Card
        ' section later gets VerFirmware read from its own card.
        B_8154_get_version(intChoiceCardNo, VerFirmware, VerDriver, VerLib)

        Dim Section As String, KeyName As String, NumData As String
        Dim Tmp1 As Long

        Section = "System"
        KeyName = "MOTIONCREATOR_Ver"
        ' The System keys are written once per save, even if no card is active. Keys already in
        ' the file are overwritten in place; the API does not clear the rest of the file.
        Tmp1 = WritePrivateProfileString(Section, KeyName, MOTIONCREATOR_Ver, DesFile)
        TempData = CStr(VerDriver)
        Section = "System"
        KeyName = "DRVIER_Ver"
        Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
        TempData = CStr(VerLib)
        Section = "System"
        KeyName = "DLL_Ver"
        Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)

        ' Sections for inactive cards are not touched. Any values that an earlier save wrote for
        ' them stay in the file.
        For I = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(I) Then
                Section = "Card" & I
                KeyName = "FIRMWARE_Ver"
                ' Queried per card so each Card section records that card's own firmware. The
                ' driver and library values returned here are discarded because the System section
                ' has already been written.
                B_8154_get_version(I, VerFirmware, VerDriver, VerLib)
                ' NumData is a String. Option Strict Off lets the Integer convert implicitly here.
                NumData = VerFirmware
                Tmp1 = WritePrivateProfileString(Section, KeyName, NumData, DesFile)
                ' Example: card 1 covers axes 4, 5, 6 and 7, giving sections Axis4 to Axis7. Card
                ' 0 covers Axis0 to Axis3.
                For J = 4 * I To 4 * I + 3 'scan all axes in the card
                    Section = "Axis" & J
                    ' CStr formats numbers with the current culture. Any fractional value is
                    ' therefore written with that culture's decimal separator, and the reading
                    ' code must parse it the same way.
                    TempData = CStr(alm_logic(J))
                    KeyName = "ALM_logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(alm_mode(J))
                    KeyName = "ALM_Mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(inp_enable(J))
                    KeyName = "INP_Enable"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(inp_logic(J))
                    KeyName = "INP_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(LIMIT_Logic(J))
                    KeyName = "LIMIT_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(pcs_logic(J))
                    KeyName = "PCS_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ltc_logic(J))
                    KeyName = "LTC_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(erc_logic(J))
                    KeyName = "ERC_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ERC_Pulse_Width(J))
                    KeyName = "ERC_Pulse_Width"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(erc_mode(J))
                    KeyName = "ERC_Mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(PLS_Iptmode(J))
                    KeyName = "PLS_Iptmode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(PLS_logic(J))
                    KeyName = "PLS_logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(PLS_outmode(J))
                    KeyName = "PLS_outmode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(move_ratio(J))
                    KeyName = "Move_Ratio"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ltc_src(J))
                    KeyName = "LTC_Src"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Feedback_Src(J))
                    KeyName = "Feedback_Src"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    ' Home_mode is written here under the same key name that the 8154MC.ini
                    ' section also receives.
                    TempData = CStr(Home_mode(J))
                    KeyName = "Home_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(org_logic(J))
                    KeyName = "ORG_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ez_logic(J))
                    KeyName = "EZ_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ez_count(J))
                    KeyName = "EZ_Count"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(ERC_Out(J))
                    KeyName = "ERC_Out"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(PLUS_Limit(J))
                    KeyName = "PLUS_Limit"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(NEG_Limit(J))
                    KeyName = "NEG_Limit"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    ' The per-axis arrays are read as they currently stand. Edits made through the
                    ' handlers below are saved only when this method runs.
                    TempData = CStr(FA_Speed(J))
                    KeyName = "FA_Speed"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)

                    TempData = CStr(sd_mode(J))
                    KeyName = "SD_Mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(sd_logic(J))
                    KeyName = "SD_Logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(sd_latch(J))
                    KeyName = "SD_Latch"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)

                    TempData = CStr(SVON_logic(J))
                    KeyName = "SVON_logic"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Limit_mode(J))
                    KeyName = "Limit_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)


                Next J
            End If
        Next I

        ' The second file holds the move-panel parameters. It walks the same active cards and axis
        ' ranges as the first pass.
        DesFile = WinDir + "\8154MC.ini"
        For I = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(I) Then
                Section = "Card" & I

                For J = 4 * I To 4 * I + 3 'scan all axes in the card
                    Section = "Axis" & J
                    ' These arrays include the ones the TextChanged and CheckedChanged handlers
                    ' below update for the panel-1 and panel-2 axes.
                    TempData = CStr(int_factor(J))
                    KeyName = "int_factor"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Soft_Limit_enable(J))
                    KeyName = "Soft_Limit_enable"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Soft_Limit_mode(J))
                    KeyName = "Soft_Limit_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(sd_enable(J))
                    KeyName = "sd_enable"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Speed_range(J))
                    KeyName = "Speed_range"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Fix_speed_flag(J))
                    KeyName = "Fix_speed_flag"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    ' Single_axis_move_profile holds 0 or 1 as set by the T-curve and S-curve
                    ' option handlers below.
                    TempData = CStr(Single_axis_move_profile(J))
                    KeyName = "Single_axis_move_profile"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_mode(J))
                    KeyName = "Single_axis_move_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_repeat_mode(J))
                    KeyName = "Single_axis_move_repeat_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_position_abs1(J))
                    KeyName = "Single_axis_move_position_abs1"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_position_abs2(J))
                    KeyName = "Single_axis_move_position_abs2"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    ' The relative distance is the value typed into Distance1 or Distance2 for the
                    ' axis chosen in that panel.
                    TempData = CStr(Single_axis_move_position_rel(J))
                    KeyName = " Single_axis_move_position_rel"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_speed_min(J))
                    KeyName = "Single_axis_move_speed_min"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_speed_max(J))
                    KeyName = "Single_axis_move_speed_max"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_time_acc(J))
                    KeyName = "Single_axis_move_time_acc"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_time_dec(J))
                    KeyName = "Single_axis_move_time_dec"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_s_vsacc(J))
                    KeyName = "Single_axis_move_s_vsacc"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    TempData = CStr(Single_axis_move_s_vsdec(J))
                    KeyName = "Single_axis_move_s_vsdec"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)
                    ' The delay is stored at 1000 times the text-box value. Example: typing 0.25
                    ' stores 250, and 250 is what lands in the file.
                    TempData = CStr(Single_axis_move_delay(J))
                    KeyName = "Single_axis_move_delay"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)


                    ' Home_mode appears in both files, so both copies carry the same value after a
                    ' save.
                    TempData = CStr(Home_mode(J))
                    KeyName = "Home_mode"
                    Tmp1 = WritePrivateProfileString(Section, KeyName, TempData, DesFile)

                Next J
            End If
        Next I

        ' Restores the cursor saved at entry. The wait cursor is shown only for the duration of
        ' the writes.
        Cursor = UseCursor
    End Sub

    ''' <summary>
    ''' bolInRWData is True across the save and also while the confirmation box is open, because
    ''' MsgBox blocks before the flag is cleared.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click

        bolInRWData = True
        Save_Config54()
        ' The message names both files in WinDir, matching the two DesFile paths used by
        ' Save_Config54.
        MsgBox("Save to " & WinDir & "\8154" + ".ini & 8154MC.ini")
        bolInRWData = False

    End Sub

    ''' <summary>
    ''' Clears bolfouraxisoperate54a and DefInstance.IsInitializing before closing. Any handler on
    ''' this form that fires afterwards hits its IsInitializing guard and does nothing.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click

        bolfouraxisoperate54a = False
        fouraxisoperate54.DefInstance.IsInitializing = False
        Close()
    End Sub


    ''' <summary>
    ''' Parses the panel-1 distance into Single_axis_move_position_rel for intChoiceAxisNo1.
    ''' Non-numeric text is replaced by the stored value. That replacement raises TextChanged again,
    ''' this time with numeric text, and the value is stored back unchanged.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        ' An error raised while converting or assigning jumps to the message below, leaving the
        ' array entry as it was.
        On Error GoTo errtextr

        If para_flag = 1 Then Exit Sub
        ' Example: "12.5" stores 12.5. "abc" fails IsNumeric, so the box is reset to the axis's
        ' current distance.
        If VB.IsNumeric(Distance1.Text) Then Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text) Else Distance1.Text = Single_axis_move_position_rel(intChoiceAxisNo1)
        Exit Sub
errtextr:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same flow as Distance1_TextChanged, but it updates the axis chosen in panel 2
    ''' (intChoiceAxisNo2).
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        On Error GoTo errtext5

        ' para_flag = 1 means DisplayData is refilling the boxes, so the displayed value must not
        ' be written back into the array.
        If para_flag = 1 Then Exit Sub

        If VB.IsNumeric(Distance2.Text) Then Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text) Else Distance2.Text = Single_axis_move_position_rel(intChoiceAxisNo2)
        Exit Sub
errtext5:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Clears the chart and sets a Y range symmetric about zero from the magnitude of DChartMax.
    ''' Example: -300 gives Maximum 300 and Minimum -300. Both branches of the Fix_speed_flag test
    ''' set the same limits.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)

        DChart1.ClearPlots()

        If Operate54a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
        Else
            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing for Nothing; otherwise returns Array.Clone, a shallow copy. Element objects
    ''' are shared with the source; only the array itself is new.
    ''' </summary>
    Shared Function CopyArray(ByVal src As System.Array) As System.Array
        If (src Is Nothing) Then
            CopyArray = Nothing
        Else
            CopyArray = src.Clone()
        End If
    End Function
    ''' <summary>
    ''' Clears every plotted trace without changing the Y-axis limits set by DChartMaxMin.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click

        DChart1.ClearPlots()
    End Sub

    ''' <summary>
    ''' Converts the panel-1 delay text to the stored unit by multiplying by 1000. Invalid text is
    ''' replaced by the stored value divided by 1000. Example: stored 1500 shows "1.5"; typing 2
    ''' stores 2000.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub

        On Error GoTo errtext1

        If para_flag = 1 Then Exit Sub
        If VB.IsNumeric(Move_Delay_1.Text) Then Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000 Else Move_Delay_1.Text = Single_axis_move_delay(intChoiceAxisNo1) / 1000
        Exit Sub
errtext1:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same conversion as Move_Delay_1_TextChanged, applied to the axis selected in panel 2.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub

        On Error GoTo errtext11

        If para_flag = 1 Then Exit Sub
        If VB.IsNumeric(Move_Delay_2.Text) Then Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000 Else Move_Delay_2.Text = Single_axis_move_delay(intChoiceAxisNo2) / 1000
        Exit Sub
errtext11:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Acts only for the button that became checked, since the unchecked partner also raises
    ''' CheckedChanged. Profile 0 disables the S-curve acceleration and deceleration boxes of panel
    ''' 1.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0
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
    ''' Panel-2 counterpart: profile 0 for intChoiceAxisNo2, with the S-curve boxes of panel 2
    ''' disabled.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventSender.Checked Then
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
    ''' Profile 1 is stored for the panel-1 axis and re-enables the S-curve acceleration and
    ''' deceleration boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventSender.Checked Then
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
    ''' Profile 1 for the panel-2 axis, enabling that panel's S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventSender.Checked Then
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

    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Loads panel 1's card and axis into the shared intChoiceCardNo and intChoiceAxisNo, asks
    ''' NextChoiceCardNo to advance them, and reads the result back from those fields. para_flag
    ''' stays 1 until DisplayData has refilled the boxes, so the text handlers do not write
    ''' displayed values back into the arrays.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
        Dim ReDo As Integer

        If Not (DefInstance.IsInitializing) Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1

        NextChoiceCardNo(CARDS_PCI_8154_Status)

        ' Up to three extra advances, one per pass, whenever the candidate equals the card and
        ' axis held by panel 2, 3 or 4. Example: if the first advance lands on panel 3's axis, one
        ' more advance runs on the next pass. Each pass re-checks all three panels.
        For ReDo = 0 To 2
            If ((intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo)) Then
                NextChoiceCardNo(CARDS_PCI_8154_Status)
            ElseIf ((intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo)) Then
                NextChoiceCardNo(CARDS_PCI_8154_Status)
            ElseIf ((intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo)) Then
                NextChoiceCardNo(CARDS_PCI_8154_Status)
            End If
        Next

        ' Only the final, non-colliding choice is stored as panel 1's selection, before the
        ' refresh.
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Same selection logic as Next_Card_1_Click, but it steps through axes with NextCoiceAxisNo
    ''' instead of cards.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
        Dim ReDo As Integer

        If Not (DefInstance.IsInitializing) Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        NextCoiceAxisNo(CARDS_PCI_8154_Status)
        ' The three passes cover the three other panels. The ElseIf chain advances at most once
        ' per pass.
        For ReDo = 0 To 2
            If ((intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo)) Then
                NextCoiceAxisNo(CARDS_PCI_8154_Status)
            ElseIf ((intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo)) Then
                NextCoiceAxisNo(CARDS_PCI_8154_Status)
            ElseIf ((intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo)) Then
                NextCoiceAxisNo(CARDS_PCI_8154_Status)
            End If
        Next

        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Right-click help: frmhelp_txt receives the control's name as the lookup key. Left clicks
    ''' fall through and do nothing here.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_1")
        End If
    End Sub


    Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub


    Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_1")
        End If
    End Sub


    Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_1")
        End If
    End Sub


    Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration_1")
        End If
    End Sub


    Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration_1")
        End If
    End Sub


    Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Deceleration_1")
        End If
    End Sub


    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance1")
        End If
    End Sub


    ''' <summary>
    ''' The help key is the button's name, so right-clicking shows help instead of triggering the
    ''' card change that Click performs.
    ''' </summary>
    Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card_1")
        End If
    End Sub


    Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis_1")
        End If
    End Sub


    ''' <summary>
    ''' Each repeat-mode option has its own help key, so ON and OFF can show different text.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub


    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_1")
        End If
    End Sub


    Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_1")
        End If
    End Sub

    Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_1")
        End If
    End Sub

    ''' <summary>
    ''' The panel-2 handlers repeat the panel-1 pattern, with keys ending in "_2".
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_2")
        End If
    End Sub


    Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_2")
        End If
    End Sub


    Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_2")
        End If
    End Sub


    Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_2")
        End If
    End Sub


    Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Deceleration_2")
        End If
    End Sub


    ''' <summary>
    ''' Like the others, this one is ignored once Close_Renamed_Click has cleared IsInitializing.
    ''' </summary>
    Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not (DefInstance.IsInitializing) Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("S_Acceleration_2")
        End If
    End Sub
End Class
