' Saves motion-card settings to INI files and keeps the form's per-axis parameter arrays in step
' with the text boxes of two axis panels, numbered 1 and 2. Save_Config58 writes version keys and,
' for each present card, eight axis sections of I/O settings to 8158.ini, then motion-profile
' settings for the same axes to 8158MC.ini. The TextChanged handlers copy numeric input into the
' arrays slot chosen by intChoiceAxisNo1 or intChoiceAxisNo2. Each handler acts only while
' IsInitializing is True and para_flag is not 1. Code that refills the boxes through DisplayData
' sets para_flag to 1 first, so the refill is not written back. The Next buttons move a panel to
' another card or axis, skipping the axis the other panel already shows.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Partial Friend Class twoaxisoperate58
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes every setting held in the shared per-axis arrays to two INI files through
    ''' WritePrivateProfileString, which creates a section or key if it is missing and overwrites it
    ''' if present. Sections and keys the loop does not reach keep whatever the files already held.
    ''' </summary>
    Sub Save_Config58()
        Dim msg As String
        Dim driverVer, dllVer, firmwareVer As Integer
        Dim axis_temp As Integer
        Dim oldCursor As System.Windows.Forms.Cursor
        Dim keyName, section As String
        Dim Temp_val As Long
        Dim s As Integer
        ' The caller's cursor is kept so it can be put back once both files are written.
        oldCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is a shared field reused as the target path for every write below, and it is
        ' switched to the second file at the end of the first pass.
        DesFile = WinDir & "\8158.ini"
        ' The driver and DLL versions come from the currently chosen card. The firmware version
        ' is read per present card below and written under that card's section.
        Call B_8158_get_version(intChoiceCardNo, firmwareVer, driverVer, dllVer)

        section = "System"
        keyName = "MOTIONCREATOR_Ver"
        ' The application's own version string goes under [System] alongside the driver and DLL
        ' versions.
        Temp_val = WritePrivateProfileString(section, keyName, MOTIONCREATOR_Ver, DesFile)

        msg = CStr(driverVer)
        section = "System"
        ' The key is written with this exact spelling, so any code that reads it back must spell
        ' it the same way.
        keyName = "DRVIER_Ver"
        Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

        msg = CStr(dllVer)
        section = "System"
        keyName = "DLL_Ver"
        Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

        ' Only card slots whose CARDS_PCI_8158_Status entry is True are written. Sections for
        ' absent cards are neither written nor removed, so older values for them stay in the file.
        For s = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(s) Then
                'Save System
                section = "Card" & s
                keyName = "FIRMWARE_Ver"
                ' The call is repeated for card s to get that card's firmware. It also overwrites
                ' driverVer and dllVer, but those were already written under [System] from the
                ' chosen card.
                Call B_8158_get_version(s, firmwareVer, driverVer, dllVer)
                Temp_val = WritePrivateProfileString(section, keyName, CStr(firmwareVer), DesFile)

                ' Each card owns eight consecutive axis numbers, 8*s to 8*s+7. For example, card 1
                ' writes sections Axis8 through Axis15. Every per-axis array must therefore hold
                ' at least 8*MAX_CARDS_PCI_8158 entries.
                For axis_temp = 8 * s To 8 * s + 7

                    section = "Axis" & axis_temp

                    ' CStr turns each numeric array entry into the text stored as the key's value.
                    ' Every key below follows the same convert-then-write pattern under the
                    ' current Axis section.
                    msg = CStr(alm_logic(axis_temp))
                    keyName = "ALM_logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(alm_mode(axis_temp))
                    keyName = "ALM_Mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(inp_enable(axis_temp))
                    keyName = "INP_Enable"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(inp_logic(axis_temp))
                    keyName = "INP_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(LIMIT_Logic(axis_temp))
                    keyName = "LIMIT_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(pcs_logic(axis_temp))
                    keyName = "PCS_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(ltc_logic(axis_temp))
                    keyName = "LTC_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(erc_logic(axis_temp))
                    keyName = "ERC_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(ERC_Pulse_Width(axis_temp))
                    keyName = "ERC_Pulse_Width"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(erc_mode(axis_temp))
                    keyName = "ERC_Mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(PLS_Iptmode(axis_temp))
                    keyName = "PLS_Iptmode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(PLS_logic(axis_temp))
                    keyName = "PLS_logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(PLS_outmode(axis_temp))
                    keyName = "PLS_outmode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    ' Move_Ratio is saved here in 8158.ini, with the other hardware I/O settings
                    ' rather than with the motion profile.
                    msg = CStr(move_ratio(axis_temp))
                    keyName = "Move_Ratio"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(ltc_src(axis_temp))
                    keyName = "LTC_Src"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Feedback_Src(axis_temp))
                    keyName = "Feedback_Src"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    ' Home_mode is saved in this file and again under the same key in 8158MC.ini
                    ' further down.
                    msg = CStr(Home_mode(axis_temp))
                    keyName = "Home_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(org_logic(axis_temp))
                    keyName = "ORG_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(ez_logic(axis_temp))
                    keyName = "EZ_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(ez_count(axis_temp))
                    keyName = "EZ_Count"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)
                    msg = CStr(ERC_Out(axis_temp))

                    keyName = "ERC_Out"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(PLUS_Limit(axis_temp))
                    keyName = "PLUS_Limit"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(NEG_Limit(axis_temp))
                    keyName = "NEG_Limit"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(FA_Speed(axis_temp))
                    keyName = "FA_Speed"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(sd_mode(axis_temp))
                    keyName = "SD_Mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(sd_logic(axis_temp))
                    keyName = "SD_Logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(sd_latch(axis_temp))
                    keyName = "SD_Latch"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(SVON_logic(axis_temp))
                    keyName = "SVON_logic"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Limit_mode(axis_temp))
                    keyName = "Limit_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)
                Next axis_temp
            End If
        Next s
        ' The second pass writes to 8158MC.ini and uses the same card-presence test and the same
        ' 8-axes-per-card numbering.
        DesFile = WinDir & "\8158MC.ini"
        For s = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(s) Then
                section = "Card" & s

                For axis_temp = 8 * s To ((8 * s) + 7)
                    section = "Axis" & axis_temp

                    ' The keys from here on hold the motion values that the TextChanged handlers
                    ' below edit: profile, positions, speeds, accel and decel times, S-curve
                    ' values and delay.
                    msg = CStr(int_factor(axis_temp))
                    keyName = "int_factor"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)


                    msg = CStr(Soft_Limit_enable(axis_temp))
                    keyName = "Soft_Limit_enable"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Soft_Limit_mode(axis_temp))
                    keyName = "Soft_Limit_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(sd_enable(axis_temp))
                    keyName = "sd_enable"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Speed_range(axis_temp))
                    keyName = "Speed_range"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Fix_speed_flag(axis_temp))
                    keyName = "Fix_speed_flag"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    ' This holds 0 for the T-curve profile or 1 for the S-curve profile, as set by
                    ' the Vel_T_Curve and Vel_S_Curve handlers.
                    msg = CStr(Single_axis_move_profile(axis_temp))
                    keyName = "Single_axis_move_profile"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_mode(axis_temp))
                    keyName = "Single_axis_move_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_repeat_mode(axis_temp))
                    keyName = "Single_axis_move_repeat_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)


                    msg = CStr(Single_axis_move_position_abs1(axis_temp))
                    keyName = "Single_axis_move_position_abs1"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)


                    msg = CStr(Single_axis_move_position_abs2(axis_temp))
                    keyName = "Single_axis_move_position_abs2"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_position_rel(axis_temp))
                    keyName = " Single_axis_move_position_rel"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_speed_min(axis_temp))
                    keyName = "Single_axis_move_speed_min"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)


                    msg = CStr(Single_axis_move_speed_max(axis_temp))
                    keyName = "Single_axis_move_speed_max"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_time_acc(axis_temp))
                    keyName = "Single_axis_move_time_acc"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)


                    msg = CStr(Single_axis_move_time_dec(axis_temp))
                    keyName = "Single_axis_move_time_dec"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_s_vsacc(axis_temp))
                    keyName = "Single_axis_move_s_vsacc"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Single_axis_move_s_vsdec(axis_temp))
                    keyName = "Single_axis_move_s_vsdec"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    ' The delay is stored at 1000 times the value shown in the Move_Delay text
                    ' boxes. For example, a box showing 0.5 saves as 500.
                    msg = CStr(Single_axis_move_delay(axis_temp))
                    keyName = "Single_axis_move_delay"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                    msg = CStr(Home_mode(axis_temp))
                    keyName = "Home_mode"
                    Temp_val = WritePrivateProfileString(section, keyName, msg, DesFile)

                Next axis_temp
            End If
        Next s
        ' The cursor is put back only when every write has finished without an exception.
        Me.Cursor = oldCursor
    End Sub
    ''' <summary>
    ''' bolInRWData is True only while the save runs, marking that an INI read or write is in
    ''' progress. The message box appears after both files are written.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini" & " & " & "8158MC.ini")
        'update into ini files
        bolInRWData = False
    End Sub
    ''' <summary>
    ''' Clearing DefInstance.IsInitializing before Close makes the handlers that test it ignore any
    ''' events raised while the form is torn down. The boltwoaxisoperate58a flag is cleared as well.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        boltwoaxisoperate58a = False
        DefInstance.IsInitializing = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies panel 1's distance text into Single_axis_move_position_rel for the axis panel 1
    ''' shows. Non-numeric text is replaced by the stored value. For example, if the array holds 100
    ''' and the user types "10x", the box goes back to "100".
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
        If Not IsInitializing Then Exit Sub
        ' Any conversion error raised after this point jumps to the message box, and the array
        ' entry keeps its old value.
        On Error GoTo Error_Renamed
        ' para_flag is 1 while DisplayData fills the boxes, and this early exit stops that refill
        ' from being written back into the arrays.
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Distance1.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)

        Else
            ' Under Option Strict Off the Double converts to text implicitly. The assignment
            ' raises TextChanged again, and that call stores the now-numeric value, which is
            ' unchanged.
            Distance1.Text = Single_axis_move_position_rel(intChoiceAxisNo1)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same edit-and-restore pattern as Distance1, applied to the axis shown on panel 2 through
    ''' intChoiceAxisNo2.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Distance2.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)

        Else
            Distance2.Text = Single_axis_move_position_rel(intChoiceAxisNo2)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Clears the chart and sets a Y range symmetric about zero from the magnitude of DChartMax.
    ''' For example, -500 or 500 both give a range of -500 to 500. The flag is read from Operate58a
    ''' for intChoiceAxisNo, the axis held in the shared selection fields.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
        DChart1.ClearPlots()
        If Operate58a.Fix_speed_flag(intChoiceAxisNo) = 0 Then

            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
        Else

            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)

        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for Nothing. Otherwise it returns the array's Clone, which is a shallow
    ''' copy: element references are shared with the source, but the array itself is new.
    ''' </summary>
    Public Shared Function CopyArray(ByVal src As Array) As Array
        If src Is Nothing Then
            Return Nothing
        Else
            Return src.Clone
        End If
    End Function

    Private Sub btnClearPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPlots.Click
        DChart1.ClearPlots()
    End Sub

    ''' <summary>
    ''' Stores panel 1's S-curve acceleration value into Single_axis_move_s_vsacc. It uses the same
    ''' guards and the same restore of non-numeric text as the distance handlers.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration_1.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)

        Else
            S_Acceleration_1.Text = Single_axis_move_s_vsacc(intChoiceAxisNo1)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores panel 1's S-curve deceleration value into Single_axis_move_s_vsdec, with the same
    ''' guard and restore pattern.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Deceleration_1.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)

        Else
            S_Deceleration_1.Text = Single_axis_move_s_vsdec(intChoiceAxisNo1)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel 2 version of the S-curve acceleration handler, indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration_2.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)

        Else
            S_Acceleration_2.Text = Single_axis_move_s_vsacc(intChoiceAxisNo2)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel 2 version of the S-curve deceleration handler, indexed by intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Deceleration_2.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)

        Else
            S_Deceleration_2.Text = Single_axis_move_s_vsdec(intChoiceAxisNo2)

        End If
        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Scales the typed value up by 1000 before storing it, and the restore path divides by 1000.
    ''' The box and the array therefore differ by that factor. For example, typing 2 stores 2000.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Delay_1.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay_1.Text) Then
            Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000

        Else
            Move_Delay_1.Text = CStr(Single_axis_move_delay(intChoiceAxisNo1) / 1000)

        End If

        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel 2 version of the delay handler, with the same factor of 1000 between box and array.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Delay_2.TextChanged
        If Not IsInitializing Then Exit Sub
        On Error GoTo Error_Renamed
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay_2.Text) Then
            Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000

        Else
            Move_Delay_2.Text = CStr(Single_axis_move_delay(intChoiceAxisNo2) / 1000)

        End If

        Exit Sub
Error_Renamed:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the radio button being cleared and for the one being set, so
    ''' only the set one acts. Checked is read late-bound from sender under Option Strict Off.
    ''' Choosing the T-curve profile (0) disables panel 1's S-curve acceleration and deceleration
    ''' boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then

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
    ''' Panel 2 version: selecting the T-curve profile stores 0 for intChoiceAxisNo2 and disables
    ''' that panel's S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then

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
    ''' Selecting the S-curve profile stores 1 for panel 1's axis, which enables the S-curve
    ''' acceleration and deceleration boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then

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
    ''' Panel 2 version: selecting the S-curve profile stores 1 for intChoiceAxisNo2 and enables
    ''' that panel's S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then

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

    Private Sub Frame6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame6.Enter

    End Sub

    ''' <summary>
    ''' Turns on every panel 2 input, motion button and the card and axis navigation buttons, then
    ''' refreshes the display.
    ''' </summary>
    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

        ' DisplayData runs with para_flag set to 1 so the TextChanged handlers ignore the values
        ' it loads. para_flag is then set back to 0 so user edits are stored again.
        para_flag = 1
        DisplayData()
        para_flag = 0
    End Sub
    ''' <summary>
    ''' The shared selection fields are loaded with panel 1's card and axis, because
    ''' NextChoiceCardNo advances those fields using the card-presence table. If the result matches
    ''' panel 2's card and axis, it advances once more, so the two panels do not show the same axis.
    ''' The result is then copied back to panel 1.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_1.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        para_flag = 1

        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextChoiceCardNo(CARDS_PCI_8158_Status)
        ' Both parts of the condition are always evaluated because And does not short-circuit. The
        ' second call happens only when card and axis both match panel 2's.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then Call NextChoiceCardNo(CARDS_PCI_8158_Status)
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        DisplayData()


        para_flag = 0
    End Sub

    ''' <summary>
    ''' Same as Next_Card_1 but steps the axis with NextCoiceAxisNo, again skipping once past the
    ''' axis shown on panel 2.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_1.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        para_flag = 1

        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextCoiceAxisNo(CARDS_PCI_8158_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then Call NextCoiceAxisNo(CARDS_PCI_8158_Status)
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        DisplayData()


        para_flag = 0
    End Sub

    ''' <summary>
    ''' A right click shows help text for the control, looked up through frmhelp_txt by the
    ''' control's name. The MouseDown handlers below all follow this pattern.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_1")
        End If
    End Sub

    Private Sub Maximum_Velocity_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub

    Private Sub Move_Delay_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_1")
        End If
    End Sub

    Private Sub T_Acceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_1")
        End If
    End Sub

    Private Sub T_Deceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_1")
        End If
    End Sub

    Private Sub S_Acceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_1")
        End If
    End Sub

    Private Sub S_Deceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_1")
        End If
    End Sub


    Private Sub Distance1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance1")
        End If
    End Sub

End Class
