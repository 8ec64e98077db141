' Saves the two-axis form's per-axis motion settings to two INI files in the Windows directory and
' keeps shared per-axis arrays in step with the form's edit controls. Save_Config54 writes a
' System section and each present card's firmware version and I/O settings to 8154.ini, then the
' motion-profile settings to 8154MC.ini. The text and option handlers copy validated input into
' arrays indexed by intChoiceAxisNo1 or intChoiceAxisNo2, and Save_Config54 later reads those
' arrays. Each guarded handler acts only while DefInstance.IsInitializing is True, and para_flag =
' 1 stops the text handlers from writing back while DisplayData refreshes the controls.
Imports System.Math

Partial Friend Class twoaxisoperate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the per-axis arrays out with WritePrivateProfileString, one key per setting. Only
    ''' cards whose CARDS_PCI_8154_Status entry is True produce entries. Keys for absent cards are
    ''' neither written nor removed, so values saved earlier for them stay in the files.
    ''' </summary>
    Public Sub Save_Config54()
        Dim ret As Long
        Dim msg, szSectionName, szValueName, Section As String
        Dim firmwareVer As Integer
        Dim driverVer As Integer
        Dim dllVer As Integer
        Dim cardIndex, axisIndex As Integer
        Dim oldCursor As System.Windows.Forms.Cursor

        ' The wait cursor stays up for all of the writes below. The previous cursor is kept so
        ' that it can be put back at the end.
        oldCursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        '製作System欄位
        DesFile = WinDir & "\8154.ini"
        '讀取韌體版本
        PCI_8154.B_8154_get_version(intChoiceCardNo, firmwareVer, driverVer, dllVer)
        '將Motion Creator Pro Version 值寫入 INI 檔案
        szValueName = "MOTIONCREATOR_Ver"
        ' The System section holds the Motion Creator version from the shared value, and the
        ' driver and DLL versions returned by the version call above. That call is made for the
        ' card currently in intChoiceCardNo, not for any card in particular.
        szSectionName = "System"
        ret = WritePrivateProfileString(szSectionName, szValueName, MOTIONCREATOR_Ver, DesFile)

        '將韌體版本 值寫入 INI 檔案
        msg = CStr(driverVer)
        szSectionName = "System"
        ' The key is written with the exact text DRVIER_Ver, so any code that reads this entry has
        ' to look it up by that same string.
        szValueName = "DRVIER_Ver"
        ret = WritePrivateProfileString(szSectionName, szValueName, msg, DesFile)

        '將函數庫版本 值寫入 INI 檔案
        msg = CStr(dllVer)
        szSectionName = "System"
        szValueName = "DLL_Ver"
        ret = WritePrivateProfileString(szSectionName, szValueName, msg, DesFile)

        ' Card indexes run from 0 to MAX_CARDS_PCI_8154 - 1. A card whose status is False is
        ' skipped entirely, including its four axes.
        For cardIndex = 0 To MAX_CARDS_PCI_8154 - 1 '建立 Card欄位 (MAX_CARDS_PCI_8154)
            If (CARDS_PCI_8154_Status(cardIndex) = True) Then
                ' The card's section is named Card<n>, for example Card1 for cardIndex 1. It holds
                ' only the firmware entry; the axis settings go into their own sections.
                Section = "Card" & CStr(cardIndex)
                szValueName = "FIRMWARE_Ver"
                ' Each present card's FIRMWARE_Ver is the first output of B_8154_get_version for
                ' that card.
                PCI_8154.B_8154_get_version(cardIndex, firmwareVer, driverVer, dllVer)
                ' szSectionName is reused here to hold the value. The firmware number returned for
                ' this card is written under key FIRMWARE_Ver in the Card<n> section. The call
                ' also overwrites driverVer and dllVer, but they were already saved above.
                szSectionName = CStr(firmwareVer)
                ret = WritePrivateProfileString(Section, szValueName, szSectionName, DesFile)
                ' Each card owns four consecutive global axis numbers. For example, cardIndex 2
                ' covers axes 8 through 11. Every per-axis array therefore needs at least 4 *
                ' MAX_CARDS_PCI_8154 entries.
                For axisIndex = 4 * cardIndex To 4 * cardIndex + 3
                    ' In the calls below, szValueName is the section argument and szSectionName is
                    ' the key argument. Each axis therefore gets its own [Axis<n>] section, with
                    ' keys such as ALM_logic. Because n is the global axis number, section names
                    ' never collide between cards.
                    szValueName = "Axis" & CStr(axisIndex) '將 Axis 值寫入 INI 檔案

                    ' Every value goes through CStr before it is written, so the INI file holds
                    ' its text form. A loader must convert the text back to the array's type.
                    msg = CStr(alm_logic(axisIndex))
                    szSectionName = "ALM_logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(alm_mode(axisIndex))
                    szSectionName = "ALM_Mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(inp_enable(axisIndex))
                    szSectionName = "INP_Enable"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(inp_logic(axisIndex))
                    szSectionName = "INP_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(LIMIT_Logic(axisIndex))
                    szSectionName = "LIMIT_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(pcs_logic(axisIndex))
                    szSectionName = "PCS_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(ltc_logic(axisIndex))
                    szSectionName = "LTC_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(erc_logic(axisIndex))
                    szSectionName = "ERC_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    ' The pulse width is saved as the raw stored value, with no scaling, just like
                    ' the logic and mode flags around it.
                    msg = CStr(ERC_Pulse_Width(axisIndex))
                    szSectionName = "ERC_Pulse_Width"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(erc_mode(axisIndex))
                    szSectionName = "ERC_Mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(PLS_Iptmode(axisIndex))
                    szSectionName = "PLS_Iptmode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(PLS_logic(axisIndex))
                    szSectionName = "PLS_logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(PLS_outmode(axisIndex))
                    szSectionName = "PLS_outmode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    ' Move_Ratio is written with the same CStr conversion, so a fractional ratio
                    ' keeps whatever digits CStr produces.
                    msg = CStr(move_ratio(axisIndex))
                    szSectionName = "Move_Ratio"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(ltc_src(axisIndex))
                    szSectionName = "LTC_Src"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(Feedback_Src(axisIndex))
                    szSectionName = "Feedback_Src"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/02/08 Add Home mode Store
                    msg = CStr(Home_mode(axisIndex))
                    szSectionName = "Home_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/06/18 Add ORG Logic Store
                    msg = CStr(org_logic(axisIndex))
                    szSectionName = "ORG_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/06/18 Add EZ Logic Store
                    msg = CStr(ez_logic(axisIndex))
                    szSectionName = "EZ_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/06/18 Add EZ Count Store
                    msg = CStr(ez_count(axisIndex))
                    szSectionName = "EZ_Count"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/10/08 Add ERC Out Store
                    msg = CStr(ERC_Out(axisIndex))
                    szSectionName = "ERC_Out"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/10/08 Add PLUS Limit Store
                    msg = CStr(PLUS_Limit(axisIndex))
                    szSectionName = "PLUS_Limit"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2010/10/08 Add NEG Limit Store
                    msg = CStr(NEG_Limit(axisIndex))
                    szSectionName = "NEG_Limit"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    '2010/12/15 Add FastActive Speed Store
                    msg = CStr(FA_Speed(axisIndex))
                    szSectionName = "FA_Speed"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(sd_mode(axisIndex))
                    szSectionName = "SD_Mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(sd_logic(axisIndex))
                    szSectionName = "SD_Logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(sd_latch(axisIndex))
                    szSectionName = "SD_Latch"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    msg = CStr(SVON_logic(axisIndex))
                    szSectionName = "SVON_logic"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    '2011/01/04 Add Limit Type Store
                    msg = CStr(Limit_mode(axisIndex))
                    szSectionName = "Limit_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                Next
            End If
        Next
        '***********************************************************
        DesFile = WinDir & "\8154MC.ini"
        ' This second pass scans the same present cards and the same four axes per card, writing
        ' to 8154MC.ini instead. It writes no System or Card<n> firmware entries, only [Axis<n>]
        ' sections.
        For cardIndex = 0 To MAX_CARDS_PCI_8154 - 1 '建立 Card欄位 (MAX_CARDS_PCI_8154)
            If (CARDS_PCI_8154_Status(cardIndex) = True) Then
                Section = "Card" & CStr(cardIndex)
                For axisIndex = 4 * cardIndex To 4 * cardIndex + 3
                    szValueName = "Axis" & CStr(axisIndex) '將 Axis 值寫入 INI 檔案

                    ' From here on, the values are the motion-profile settings the form edits,
                    ' such as the profile type, positions, speeds, timings, S-curve parts and
                    ' delay, along with int_factor and the soft-limit flags.
                    msg = CStr(int_factor(axisIndex))
                    szSectionName = "int_factor"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Soft_Limit_enable(axisIndex))
                    szSectionName = "Soft_Limit_enable"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Soft_Limit_mode(axisIndex))
                    szSectionName = "Soft_Limit_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(sd_enable(axisIndex))
                    szSectionName = "sd_enable"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Speed_range(axisIndex))
                    szSectionName = "Speed_range"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Fix_speed_flag(axisIndex))
                    szSectionName = "Fix_speed_flag"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_profile(axisIndex))
                    szSectionName = "Single_axis_move_profile"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    ' The move mode and repeat mode are saved next to the profile. Together they
                    ' let a later load restore how the single-axis move was set up, not just its
                    ' distances.
                    msg = CStr(Single_axis_move_mode(axisIndex))
                    szSectionName = "Single_axis_move_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_repeat_mode(axisIndex))
                    szSectionName = "Single_axis_move_repeat_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_position_abs1(axisIndex))
                    szSectionName = "Single_axis_move_position_abs1"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_position_abs2(axisIndex))
                    szSectionName = "Single_axis_move_position_abs2"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    ' The relative distance comes straight from Single_axis_move_position_rel. The
                    ' Distance1 and Distance2 handlers fill that array from the text boxes with no
                    ' scaling.
                    msg = CStr(Single_axis_move_position_rel(axisIndex))
                    szSectionName = " Single_axis_move_position_rel"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_speed_min(axisIndex))
                    szSectionName = "Single_axis_move_speed_min"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_speed_max(axisIndex))
                    szSectionName = "Single_axis_move_speed_max"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_time_acc(axisIndex))
                    szSectionName = "Single_axis_move_time_acc"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_time_dec(axisIndex))
                    szSectionName = "Single_axis_move_time_dec"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    ' The S-curve acceleration and deceleration parts are saved whatever the
                    ' profile is, including when the T-curve option has disabled their text boxes.
                    msg = CStr(Single_axis_move_s_vsacc(axisIndex))
                    szSectionName = "Single_axis_move_s_vsacc"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    msg = CStr(Single_axis_move_s_vsdec(axisIndex))
                    szSectionName = "Single_axis_move_s_vsdec"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                    ' The delay is stored at 1000 times the number typed in the Move_Delay boxes,
                    ' and it is saved in that stored form. For example, typing 0.5 saves 500.
                    msg = CStr(Single_axis_move_delay(axisIndex))
                    szSectionName = "Single_axis_move_delay"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)

                    '2010/01/08 Add Home mode Store
                    msg = CStr(Home_mode(axisIndex))
                    ' Home_mode is written to both files, once in each file's [Axis<n>] section.
                    szSectionName = "Home_mode"
                    ret = WritePrivateProfileString(szValueName, szSectionName, msg, DesFile)
                Next
            End If
        Next
        ' The cursor is put back only after both files have been written in full.
        Me.Cursor = oldCursor
    End Sub

    ''' <summary>
    ''' bolInRWData stays True for the whole save and while the confirmation box is open. It is
    ''' cleared only after the user dismisses the box.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True

        Call Save_Config54()

        ' The message names both files, using the same WinDir prefix that Save_Config54 used for
        ' its writes.
        MsgBox("Save to " & WinDir & "\8154.ini & 8154MC.ini")
        bolInRWData = False
    End Sub
    ''' <summary>
    ''' Closes only this form and does not save anything.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        '2010/08/03 Modify 可以不關閉其他兩軸的視窗，解決4軸同屏按下DONT SAVE會顯示出錯的問題
        boltwoaxisoperate54a = False
        ' Once IsInitializing is False, every handler that checks it exits at once. Events raised
        ' while the form closes therefore change none of the shared arrays.
        DefInstance.IsInitializing = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Edits of the first panel's distance are copied into the relative-position entry of axis
    ''' intChoiceAxisNo1. Text that IsNumeric accepts is converted on assignment to the array's
    ''' element type. Text it rejects, including an empty box, is replaced at once by the stored
    ''' value, so typing "5x" turns the box back into its last valid number. That replacement raises
    ''' TextChanged again with numeric text, which then writes the same value back.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance1.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo1) = Distance1.Text
        Else
            Distance1.Text = Single_axis_move_position_rel(intChoiceAxisNo1)
        End If
        Exit Sub
' Reached only when the assignment or the restore throws. The stored value then stays as it was.
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same rules as Distance1_TextChanged, but for the second panel's axis, intChoiceAxisNo2.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance2.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo2) = Distance2.Text
        Else
            Distance2.Text = Single_axis_move_position_rel(intChoiceAxisNo2)
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Clears the chart and sets a Y range that is symmetric about zero. For example, DChartMax =
    ''' -300 gives a maximum of 300 and a minimum of -300. Both branches set the same range, so the
    ''' result does not depend on Fix_speed_flag for intChoiceAxisNo.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
        DChart1.ClearPlots()
        If Operate54a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            DChart1.YAxis.Maximum = System.Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * System.Math.Abs(DChartMax)
        Else
            DChart1.YAxis.Maximum = System.Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * System.Math.Abs(DChartMax)
        End If
    End Sub

    ''================================================================
    'The CopyArray function creates a copy of the
    'argument array and returns a reference to the
    'copied array.
    '================================================================

    Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
        ' A Nothing argument returns Nothing. Otherwise Array.Clone makes a new array of the same
        ' type and length, with its elements copied shallowly: for reference-type elements, both
        ' arrays point to the same objects.
        Dim dest As System.Array
        ' 並建立新陣列
        If (src Is Nothing) Then
            dest = Nothing
        Else
            dest = src.Clone()
        End If
        ' 傳回新陣列的參考
        Return dest
    End Function
    ''' <summary>
    ''' Removes the plots only. The Y range set by DChartMaxMin stays unchanged.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        Call DChart1.ClearPlots()
    End Sub
    ''' <summary>
    ''' Updates the S-curve acceleration part for axis intChoiceAxisNo1, using the same
    ''' accept-or-restore rules as Distance1_TextChanged. This box is enabled only while the S-curve
    ''' option is selected.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_1.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo1) = S_Acceleration_1.Text
        Else
            S_Acceleration_1.Text = Single_axis_move_s_vsacc(intChoiceAxisNo1)
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same rules as the acceleration box above, but for the S-curve deceleration part of axis
    ''' intChoiceAxisNo1.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_1.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo1) = S_Deceleration_1.Text
        Else
            S_Deceleration_1.Text = Single_axis_move_s_vsdec(intChoiceAxisNo1)
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same rules again, for the S-curve acceleration part of the second panel's axis,
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_2.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo2) = S_Acceleration_2.Text
        Else
            S_Acceleration_2.Text = Single_axis_move_s_vsacc(intChoiceAxisNo2)
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same rules again, for the S-curve deceleration part of axis intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_2.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo2) = S_Deceleration_2.Text
        Else
            S_Deceleration_2.Text = Single_axis_move_s_vsdec(intChoiceAxisNo2)
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' The box takes the delay in units 1000 times larger than the stored ones. For example, "0.25"
    ''' stores 250. If the text is rejected, the box shows the stored value divided by 1000, so 250
    ''' comes back as 0.25. Text that passes IsNumeric but cannot be multiplied ends up in the error
    ''' handler, and the stored value is left unchanged.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_1.Text) Then
            Single_axis_move_delay(intChoiceAxisNo1) = Move_Delay_1.Text * 1000
        Else
            Move_Delay_1.Text = Single_axis_move_delay(intChoiceAxisNo1) / 1000
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same scaling by 1000 as Move_Delay_1_TextChanged, applied to axis intChoiceAxisNo2.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo error_handle
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_2.Text) Then
            Single_axis_move_delay(intChoiceAxisNo2) = Move_Delay_2.Text * 1000
        Else
            Move_Delay_2.Text = Single_axis_move_delay(intChoiceAxisNo2) / 1000
        End If
        Exit Sub
error_handle:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' This handler also fires when the option is unchecked, but it acts only on checking. It sets
    ''' profile 0 for axis intChoiceAxisNo1, so the test below always takes its first branch and
    ''' disables both S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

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
    ''' Same as Vel_T_Curve_1_CheckedChanged, for the second panel's axis and its S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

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
    ''' Checking this option sets profile 1, which is the opposite of the T-curve handler. The test
    ''' below then always enables the S-curve acceleration and deceleration boxes for axis
    ''' intChoiceAxisNo1.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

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
    ''' Same as Vel_S_Curve_1_CheckedChanged, but it enables the second panel's S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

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
    Private Sub Frame6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Frame6.Enter

    End Sub
    ''' <summary>
    ''' Enables the second panel's frames and controls, then refreshes the displayed values.
    ''' para_flag is 1 during DisplayData, so the TextChanged events caused by the refresh exit
    ''' without writing into the arrays.
    ''' </summary>
    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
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
        para_flag = 1
        Call DisplayData()
        para_flag = 0
    End Sub
    ''' <summary>
    ''' Moves the first panel to the next card. Its selection is copied into the shared
    ''' intChoiceCardNo and intChoiceAxisNo, which NextChoiceCardNo advances. If the result matches
    ''' the second panel's card and axis, it advances once more so that the two panels never show
    ''' the same axis. The shared pair still holds the first panel's selection afterwards, and
    ''' Save_Config54 and DChartMaxMin read that pair.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        NextChoiceCardNo(CARDS_PCI_8154_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            NextChoiceCardNo(CARDS_PCI_8154_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        Call DisplayData()
        para_flag = 0
    End Sub
    ''' <summary>
    ''' Same as Next_Card_1_Click, but NextCoiceAxisNo steps the axis instead of the card. The same
    ''' second step skips the axis the second panel shows.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
        If DefInstance.IsInitializing = False Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        NextCoiceAxisNo(CARDS_PCI_8154_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            NextCoiceAxisNo(CARDS_PCI_8154_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        Call DisplayData()
        para_flag = 0
    End Sub
    ''' <summary>
    ''' A right-click passes the control's name to frmhelp_txt as its help key. The MouseDown
    ''' handlers below follow the same pattern, each with its own control name.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_1")
        End If
    End Sub
    Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub
    ''' <summary>
    ''' The help key names the delay box. The help text it shows cannot reflect that the box takes
    ''' the delay at 1/1000 of the stored value.
    ''' </summary>
    Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_1")
        End If
    End Sub
    Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_1")
        End If
    End Sub
    Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_1")
        End If
    End Sub
    Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_1")
        End If
    End Sub
    Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_1")
        End If
    End Sub
    ''' <summary>
    ''' The help key is the distance box's own name, "Distance1", with no underscore, unlike the
    ''' keys of the other boxes.
    ''' </summary>
    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = MouseButtons.Right Then
            Call frmhelp_txt("Distance1")
        End If
    End Sub

End Class
