' Loads and saves this four-axis form's per-axis settings through two INI files in the Windows
' directory, and handles the form's edit, card-switch, close and right-click help events.
' Load_Config44 reads the System section. Then, for each card whose CARDS_PCI_8144_Status entry is
' True, it reads that card's four axes into the shared arrays, first from 8144.ini and then from
' 8144MC.ini. Once both files have been read for an axis, it passes that axis's 8144.ini settings
' to the card. Save_Config44 writes the same arrays back under the same sections with the same
' card filter. The edit handlers change the array entries for the axis chosen in each of the four
' panels, and the edit, card-switch and help handlers act only while DefInstance.IsInitializing is
' True.
Option Strict Off
Option Explicit On

Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads both INI files into the shared per-axis arrays and then applies the 8144.ini axis
    ''' settings to the hardware. Cards whose status entry is False are neither read nor configured,
    ''' so their array entries keep whatever they held before the call.
    ''' </summary>
    Public Sub Load_Config44()
        Dim strTmp As String
        Dim cardNo As Integer
        Dim axis_no As Integer
        Dim Tmp As String, RetVal As Long
        Dim SubKey As String
        Dim SubKey1 As String
        Dim KeyName As String
        Dim StrDefault As String

        Dim stOrgSave As System.Windows.Forms.Cursor
        stOrgSave = Me.Cursor
        ' The wait cursor is set back at the end of the method, also when a failed conversion ends
        ' it early.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor '指标滑鼠
        Try
        ' DesFile is a shared field that Save_Config44 also reassigns, so it names whichever file
        ' the last load or save touched. Here it points at 8144.ini for the System, card and
        ' hardware axis sections.
        DesFile = WinDir & "\8144.ini"

        '---------------------------------------------------------------------
        'System
        strTmp = New String(Chr(0), 255)
        SubKey = "System"
        KeyName = "MOTIONCREATOR_Ver"
        StrDefault = "0"
        RetVal = GetPrivateProfileString(SubKey, KeyName, StrDefault, strTmp, 256, DesFile)

        strTmp = New String(Chr(0), 255)
        SubKey = "System"
        KeyName = "DRVIER_Ver"
        StrDefault = "0"
        RetVal = GetPrivateProfileString(SubKey, KeyName, StrDefault, strTmp, 256, DesFile)

        strTmp = New String(Chr(0), 255)
        SubKey = "System"
        KeyName = "DLL_Ver"
        StrDefault = "0"
        RetVal = GetPrivateProfileString(SubKey, KeyName, StrDefault, strTmp, 256, DesFile)

        strTmp = New String(Chr(0), 255)
        SubKey = "System"
        KeyName = "DLL_Ver2"
        StrDefault = "0"
        RetVal = GetPrivateProfileString(SubKey, KeyName, StrDefault, strTmp, 256, DesFile)

        ' Card indexes run from 0 to MAX_CARDS_PCI_8144 - 1, and each present card owns four
        ' consecutive axis numbers. For example, card 1 maps to sections Axis4 through Axis7.
        For cardNo = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(cardNo) = True Then
                SubKey1 = "Card" & CStr(cardNo)
                strTmp = New String(Chr(0), 255)
                ' The variable roles are swapped here: StrDefault holds the key name and SubKey
                ' holds the default "0". SubKey is then reused as the axis section name just
                ' below.
                StrDefault = "FIRMWARE_Ver"
                SubKey = "0"
                RetVal = GetPrivateProfileString(SubKey1, StrDefault, SubKey, strTmp, 256, DesFile)
                For axis_no = 4 * cardNo To 4 * cardNo + 3
                    ' Section names use the global axis number, not the index within the card, so
                    ' the third axis of card 1 (axis_no 6) is read from section Axis6.
                    SubKey = "Axis" & CStr(axis_no)
                    '==================================================
                    strTmp = New String(Chr(0), 255)
                    StrDefault = "LIMIT_Logic"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    ' CInt throws on text that does not convert to a number, which ends the load
                    ' at this point. Entries already assigned keep their new values, while the
                    ' remaining axes, cards and all of 8144MC.ini stay unread, and no hardware
                    ' settings are applied for them.
                    LIMIT_Logic(axis_no) = CInt(strTmp)

                    '------------------------------------------------------------
                    strTmp = New String(Chr(0), 255)
                    StrDefault = "IO_sensitivity"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    io_sensitivity(axis_no) = CInt(strTmp)

                    '------------------------------------------------------------
                    strTmp = New String(Chr(0), 255)
                    StrDefault = "PLS_output_logic"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    PLS_output_logic(axis_no) = CInt(strTmp)

                    '------------------------------------------------------------
                    strTmp = New String(Chr(0), 255)
                    StrDefault = "ORG_Enable"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    ' org_enable, like the other values read from this file, reaches the card only
                    ' later, after the 8144MC.ini keys for the same axis have been read.
                    org_enable(axis_no) = CInt(strTmp)

                    '------------------------------------------------------------
                    strTmp = New String(Chr(0), 255)
                    StrDefault = "PLS_outmode"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    PLS_outmode(axis_no) = CInt(strTmp)

                Next axis_no
            End If
        Next cardNo

        ' The second file holds the interrupt factors and the single-axis move parameters. It is
        ' read with the same card filter and the same Axis section numbering as 8144.ini.
        DesFile = WinDir & "\8144MC.ini"


        For cardNo = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(cardNo) = True Then
                SubKey1 = "Card" & CStr(cardNo)
                strTmp = New String(Chr(0), 255)
                ' di_int_factor is per card, so it sits in the CardN section and is indexed by
                ' cardNo rather than by axis number.
                StrDefault = "di_int_factor"
                Tmp = "0"
                RetVal = GetPrivateProfileString(SubKey1, StrDefault, Tmp, strTmp, 256, DesFile)
                di_int_factor(cardNo) = CInt(strTmp)
                For axis_no = 4 * cardNo To 4 * cardNo + 3
                    SubKey = "Axis" & CStr(axis_no)
                    strTmp = New String(Chr(0), 255)
                    ' int_factor is per axis and is stored in the AxisN section alongside the move
                    ' parameters.
                    StrDefault = "int_factor"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    int_factor(axis_no) = CInt(strTmp)

                    strTmp = New String(Chr(0), 255)
                    ' The profile value follows the radio buttons: Vel_T_Curve_1_CheckedChanged
                    ' stores 0 and Vel_S_Curve_1_CheckedChanged stores 1.
                    StrDefault = "Single_axis_move_profile"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_profile(axis_no) = CInt(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_mode"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_mode(axis_no) = CInt(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_repeat_mode"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_repeat_mode(axis_no) = CInt(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_position_rel"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    ' The move parameters are Double and are converted with CDbl, which follows
                    ' the current culture. They therefore read back the CStr text written by
                    ' Save_Config44 as long as the decimal separator setting is unchanged between
                    ' save and load.
                    Single_axis_move_position_rel(axis_no) = CDbl(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_speed_min"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_speed_min(axis_no) = CDbl(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_speed_max"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_speed_max(axis_no) = CDbl(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_time_acc"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    Single_axis_move_time_acc(axis_no) = CDbl(strTmp)

                    strTmp = New String(Chr(0), 255)
                    StrDefault = "Single_axis_move_delay"
                    Tmp = "0"
                    RetVal = GetPrivateProfileString(SubKey, StrDefault, Tmp, strTmp, 256, DesFile)
                    ' The delay is loaded as stored. Move_Delay_1_TextChanged stores the entered
                    ' text times 1000, so a file value of 500 corresponds to 0.5 typed in that
                    ' box.
                    Single_axis_move_delay(axis_no) = CDbl(strTmp)

                    ' The hardware calls run only after every key of this axis in both files has
                    ' been read, so a bad value in any of them leaves this axis unconfigured. Only
                    ' the 8144.ini settings are passed here; the move parameters just stay in the
                    ' arrays.
                    B_8144_set_limit_logic(axis_no, LIMIT_Logic(axis_no))
                    B_8144_enable_org_stop(axis_no, org_enable(axis_no))
                    B_8144_set_mio_sensitivity(axis_no, io_sensitivity(axis_no))
                    B_8144_set_pls_outmode(axis_no, PLS_output_logic(axis_no))
                    ' PLS_output_logic feeds both output-mode calls: once alone, and once together
                    ' with PLS_outmode.
                    B_8144_set_pls_outmode2(axis_no, PLS_outmode(axis_no), PLS_output_logic(axis_no))

                Next axis_no

            End If
        Next cardNo
        Finally
        Me.Cursor = stOrgSave  '指标滑鼠
        End Try
    End Sub
    ''' <summary>
    ''' Writes the shared arrays back to the same two files and sections that Load_Config44 reads,
    ''' for the cards whose status entry is True. Sections belonging to absent cards are not
    ''' touched.
    ''' </summary>
    Public Sub Save_Config44()
        Dim Tmp As String
        Dim RetVal As Long

        Dim stOrgSave As System.Windows.Forms.Cursor
        stOrgSave = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor '指标滑鼠
        ' Reassigning the shared DesFile means that, after a save, it names 8144MC.ini, the last
        ' file written.
        DesFile = WinDir & "\8144.ini"

        Dim SubKey1 As String
        Dim SubKey2 As String
        Dim DLL_Ver As Integer
        Dim DLL_Ver2 As Integer
        Dim Driver_Ver As Integer
        Dim firmware_ver As Integer
        Dim axis_no As Integer
        Dim cardNo As Integer


        ' The System version values are read from the currently chosen card.
        Call B_8144_get_version(intChoiceCardNo, DLL_Ver, DLL_Ver2, firmware_ver, Driver_Ver)

        SubKey1 = "System"
        SubKey2 = "MOTIONCREATOR_Ver"
        ' MOTIONCREATOR_Ver is written as it stands, with no conversion, while the other System
        ' values come from the version call above.
        RetVal = WritePrivateProfileString(SubKey1, SubKey2, MOTIONCREATOR_Ver, DesFile)
        ' The key names must stay as Load_Config44 reads them.
        Tmp = CStr(Driver_Ver)
        SubKey1 = "System"
        SubKey2 = "DRVIER_Ver"
        RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
        Tmp = CStr(DLL_Ver)
        SubKey1 = "System"
        SubKey2 = "DLL_Ver"
        RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)

        Tmp = CStr(DLL_Ver2)
        SubKey1 = "System"
        SubKey2 = "DLL_Ver2"
        RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
        ' The same card filter as the load is used, so the set of sections written matches the set
        ' Load_Config44 reads back.
        For cardNo = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(cardNo) = True Then
                SubKey1 = "Card" & CStr(cardNo)
                ' Each present card is queried again so that its own firmware version goes into
                ' its CardN section. This overwrites the local DLL and driver values, which have
                ' already been written to System.
                Call B_8144_get_version(cardNo, DLL_Ver, DLL_Ver2, firmware_ver, Driver_Ver)
                Tmp = CStr(firmware_ver)
                SubKey2 = "FIRMWARE_Ver"
                RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                For axis_no = 4 * cardNo To 4 * cardNo + 3
                    ' SubKey1 is reused as the axis section name and is set back to "CardN" at the
                    ' top of the next card pass.
                    SubKey1 = "Axis" & CStr(axis_no)
                    '-----------------------------------------------------
                    Tmp = CStr(LIMIT_Logic(axis_no))
                    SubKey2 = "LIMIT_Logic"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '----------------------------------------------------------------
                    Tmp = CStr(io_sensitivity(axis_no))
                    SubKey2 = "IO_sensitivity"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '----------------------------------------------------------------
                    Tmp = CStr(PLS_output_logic(axis_no))
                    SubKey2 = "PLS_output_logic"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '----------------------------------------------------------------
                    Tmp = CStr(org_enable(axis_no))
                    SubKey2 = "ORG_Enable"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '----------------------------------------------------------------
                    Tmp = CStr(PLS_outmode(axis_no))
                    SubKey2 = "PLS_outmode"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                Next axis_no
            End If
        Next cardNo


        ' This is the second file, with the same card filter and axis numbering. Its sections must
        ' match the ones Load_Config44 reads from 8144MC.ini.
        DesFile = WinDir & "\8144MC.ini"

        For cardNo = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(cardNo) = True Then
                SubKey1 = "Card" & CStr(cardNo)
                ' di_int_factor is per card, so it goes under CardN and is indexed by cardNo.
                Tmp = CStr(di_int_factor(cardNo))
                SubKey2 = "di_int_factor"
                RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                For axis_no = 4 * cardNo To 4 * cardNo + 3
                    SubKey1 = "Axis" & CStr(axis_no)
                    '-----------------------------------------------------
                    Tmp = CStr(int_factor(axis_no))
                    SubKey2 = "int_factor"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    Tmp = CStr(Single_axis_move_profile(axis_no))
                    SubKey2 = "Single_axis_move_profile"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '-----------------------------------------------------
                    Tmp = CStr(Single_axis_move_mode(axis_no))
                    SubKey2 = "Single_axis_move_mode"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    '-----------------------------------------------------
                    Tmp = CStr(Single_axis_move_repeat_mode(axis_no))
                    SubKey2 = "Single_axis_move_repeat_mode"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    Tmp = CStr(Single_axis_move_position_rel(axis_no))
                    SubKey2 = " Single_axis_move_position_rel"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)

                    Tmp = CStr(Single_axis_move_speed_min(axis_no))
                    SubKey2 = "Single_axis_move_speed_min"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)

                    Tmp = CStr(Single_axis_move_speed_max(axis_no))
                    SubKey2 = "Single_axis_move_speed_max"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)
                    Tmp = CStr(Single_axis_move_time_acc(axis_no))
                    SubKey2 = "Single_axis_move_time_acc"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)

                    ' The delay is written as stored, already multiplied by 1000 by
                    ' Move_Delay_1_TextChanged.
                    Tmp = CStr(Single_axis_move_delay(axis_no))
                    SubKey2 = "Single_axis_move_delay"
                    RetVal = WritePrivateProfileString(SubKey1, SubKey2, Tmp, DesFile)

                Next axis_no
            End If

        Next cardNo
        Me.Cursor = stOrgSave  '指标滑鼠
    End Sub
    ''' <summary>
    ''' bolInRWData stays True for the whole save and until the modal message box is dismissed, and
    ''' is set back to False after that.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click

        bolInRWData = True
        Call Save_Config44()
        MsgBox("Save to " & WinDir & "\8144.ini & 8144MC.ini")
        bolInRWData = False
    End Sub
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        ' Clearing IsInitializing on the default instance makes every guarded handler below exit
        ' at once from here on, so events raised while the form closes neither change the arrays
        ' nor open help.
        bolfouraxisoperate44a = False
        fouraxisoperate44.DefInstance.IsInitializing = False
        Me.Close()
    End Sub
    Private Sub Distance4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance4.TextChanged
        ' The handler acts only while DefInstance.IsInitializing is True; once Close_Renamed_Click
        ' sets it False, the handler returns without effect.
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub

        ' The error handler is set before the para_flag check, so a failed CDbl, including one on
        ' an empty box, shows the message and leaves the array entry unchanged.
        On Error GoTo ErrHand

        ' Next_Card_1_Click sets para_flag to 1 while it refreshes the display, so text changes
        ' raised during that refresh are not written back into the arrays.
        If para_flag = 1 Then Exit Sub

        ' Panel 4's box edits the axis in intChoiceAxisNo4, a global axis number that indexes the
        ' shared array directly.
        Single_axis_move_position_rel(intChoiceAxisNo4) = CDbl(Distance4.Text)
        Exit Sub

ErrHand:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Distance2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHand

        If para_flag = 1 Then Exit Sub
        ' Every keystroke is converted, so while the text is not yet a number the message appears
        ' each time and panel 2's stored distance keeps its last good value.
        Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)
        Exit Sub
ErrHand:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Distance1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHand

        If para_flag = 1 Then Exit Sub

        ' Panel 1's box writes the relative distance of the axis in intChoiceAxisNo1, which is
        ' what Save_Config44 later saves under that axis's section.
        Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)
        Exit Sub
ErrHand:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Move_Delay_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_1.TextChanged
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHand

        If para_flag = 1 Then Exit Sub

        ' The entered value is scaled by 1000 before it is stored, so "0.25" gives 250. That
        ' stored value is what Save_Config44 writes and what Load_Config44 reads back.
        Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
        Exit Sub
ErrHand:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub

        ' sender is late bound under Option Strict Off. CheckedChanged also fires on the button
        ' that becomes unchecked, but only the newly checked button writes, so exactly one of the
        ' pair sets panel 1's profile.
        If sender.Checked Then Single_axis_move_profile(intChoiceAxisNo1) = 0
    End Sub
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then Single_axis_move_profile(intChoiceAxisNo1) = 1
    End Sub
    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Moves panel 1 to the next axis that no other panel shows. It works through the shared
    ''' intChoiceCardNo and intChoiceAxisNo, which NextChoiceCardNo is expected to advance, since
    ''' the results are copied back from them.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Next_Card_1.Click
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub

        Dim ll As Integer
        ' para_flag stays 1 until after DisplayData, so the text handlers ignore the changes made
        ' while the boxes are refilled.
        para_flag = 1
        ' Panel 1's choice is copied into the shared pair so that NextChoiceCardNo starts from it.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1

        NextChoiceCardNo(CARDS_PCI_8144_Status)

        ' Each pass handles at most one clash with panel 2, 3 or 4 and advances once more. If each
        ' call steps one axis, starting from axis 0 with panels 2 to 4 on axes 1, 2 and 3, the
        ' choice goes 1, 2, 3 and ends on 4 after the three passes.
        For ll = 0 To 2
            If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8144_Status)
            ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then
                NextChoiceCardNo(CARDS_PCI_8144_Status)
            End If
        Next

        ' The result is stored back as panel 1's choice before the display is refreshed from it.
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' A right click opens help with the control's own name as the key; other buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_1")
        End If
    End Sub
    Private Sub Maximum_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub
    ''' <summary>
    ''' The delay box follows the same help pattern. Only MouseDown is handled here, so typing in
    ''' the box is unaffected.
    ''' </summary>
    Private Sub Move_Delay_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_1")
        End If
    End Sub
    Private Sub T_Acceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_1")
        End If
    End Sub

    ''' <summary>
    ''' This handler and Repeat_Mode_ON_1_MouseDown run through their Handles clauses.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_1")
        End If
    End Sub
    Private Sub Repeat_Mode_ON_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_1")
        End If
    End Sub
    Private Sub Vel_T_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_1")
        End If
    End Sub
    Private Sub Vel_S_Curve_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_1")
        End If
    End Sub
    ''' <summary>
    ''' Panel 2's help handlers use the same pattern, with the _2 control names as keys.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_2")
        End If
    End Sub
    Private Sub Maximum_Velocity_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_2")
        End If
    End Sub
    Private Sub Move_Delay_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_2")
        End If
    End Sub
    Private Sub T_Acceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_2")
        End If
    End Sub

    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_2")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub

    Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub
    Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub
    ''' <summary>
    ''' Panel 3's help handlers repeat the pattern with the _3 names.
    ''' </summary>
    Private Sub Start_Velocity_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_3")
        End If
    End Sub
    Private Sub Maximum_Velocity_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_3")
        End If
    End Sub
    Private Sub Move_Delay_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_3")
        End If
    End Sub
    Private Sub T_Acceleration_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_3")
        End If
    End Sub

    Private Sub Repeat_Mode_OFF_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_3")
        End If
    End Sub
    Private Sub Repeat_Mode_ON_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_3")
        End If
    End Sub
    Private Sub Vel_T_Curve_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_3")
        End If
    End Sub
    Private Sub Vel_S_Curve_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_3.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_3")
        End If
    End Sub
    ''' <summary>
    ''' Panel 4's help handlers repeat the pattern with the _4 names.
    ''' </summary>
    Private Sub Start_Velocity_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity_4")
        End If
    End Sub
    Private Sub Maximum_Velocity_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity_4")
        End If
    End Sub
    Private Sub Move_Delay_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay_4")
        End If
    End Sub
    Private Sub T_Acceleration_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration_4")
        End If
    End Sub

    Private Sub Repeat_Mode_OFF_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_OFF_4")
        End If
    End Sub
    Private Sub Repeat_Mode_ON_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Repeat_Mode_ON_4")
        End If
    End Sub
    Private Sub Vel_T_Curve_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_T_Curve_4")
        End If
    End Sub
    ''' <summary>
    ''' Each key is a literal string in its handler rather than being taken from sender, so it does
    ''' not follow a rename of the control.
    ''' </summary>
    Private Sub Vel_S_Curve_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_4.MouseDown
        If fouraxisoperate44.DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Vel_S_Curve_4")
        End If
    End Sub


End Class
