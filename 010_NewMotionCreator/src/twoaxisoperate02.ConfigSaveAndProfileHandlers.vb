' Saves the two-axis form's per-axis settings to two INI files under WinDir, and handles the
' form's edit boxes, profile options, card and axis navigation, and help clicks. Save_Config02
' first writes version data. Then, for each card flagged in CARDS_PCI_8102_Status, it writes that
' card's two axes' hardware settings into 8102.ini and their motion settings into 8102MC.ini. The
' TextChanged and CheckedChanged handlers copy edits into shared per-axis arrays indexed by
' intChoiceAxisNo1 or intChoiceAxisNo2, and Save_Config02 later reads those arrays. Most handlers
' act only while DefInstance.IsInitializing is True, and the text handlers also skip while
' para_flag is 1, so refilling the boxes through DisplayData does not write back into the arrays.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class twoaxisoperate02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every saved setting through the Win32 WritePrivateProfileString call (section, key,
    ''' value, file). That call creates the file, section or key when absent and replaces an
    ''' existing value, so repeated saves overwrite rather than append. Values are turned into text
    ''' with CStr, so they follow the current culture's number format. Only cards whose status entry
    ''' is True are written, and any sections already in the file for absent cards stay as they
    ''' were.
    ''' </summary>
    Public Sub Save_Config02()
        Dim Dev As Integer
        Dim Axis As Integer
        Dim Data As String
        Dim pstrSection As String
        Dim pstrValue As String
        Dim lpFileName As String
        Dim CardName As String
        ' new add 2005/01/28 for FIRMWARE Ver
        Dim driverVer As Integer
        Dim firmwareVer As Integer
        '-----------
        Dim Length1 As Long
        Dim dllVer As Integer

        ' The wait cursor is shown for the whole save and the previous cursor is put back at the
        ' end.
        Dim OldCur As System.Windows.Forms.Cursor
        OldCur = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is a shared field, not a local. It is pointed at 8102.ini here and at 8102MC.ini
        ' later, so after the save it is left naming 8102MC.ini.
        DesFile = WinDir & "\8102.ini"

        ' new addDll & Firmware Version 2005/01/28
        B_8102_get_version(intChoiceCardNo, firmwareVer, driverVer, dllVer)
        '-------------------------------------------------
        pstrSection = "System"
        ' The three System values come from the version call made above for the selected card
        ' (intChoiceCardNo); each card's FIRMWARE_Ver is read from that card below. driverVer
        ' is written as DRVIER_Ver and dllVer as DLL_Ver. Changing a key spelling here adds a new
        ' key and leaves the old one in the file.
        pstrValue = "MOTIONCREATOR_Ver"
        ' MOTIONCREATOR_Ver is written as it is, with no conversion, so it must already be text or
        ' convert implicitly under Option Strict Off.
        Length1 = WritePrivateProfileString(pstrSection, pstrValue, MOTIONCREATOR_Ver, DesFile)

        Data = CStr(driverVer)
        pstrSection = "System"
        pstrValue = "DRVIER_Ver"
        Length1 = WritePrivateProfileString(pstrSection, pstrValue, Data, DesFile)

        Data = CStr(dllVer)      ' the dll  version
        pstrSection = "System"
        pstrValue = "DLL_Ver"
        Length1 = WritePrivateProfileString(pstrSection, pstrValue, Data, DesFile)


        ' Cards are indexed from 0 to MAX_CARDS_PCI_8102 - 1, and only those with a True status
        ' entry produce sections.
        For Dev = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(Dev) Then

                'new add Firmware Version 8135 2005/01/28
                CardName = "Card" & CStr(Dev)
                ' The version call is repeated per card so that each card's own firmware version
                ' goes into its "CardN" section, for example card 2 into section Card2.
                B_8102_get_version(Dev, firmwareVer, driverVer, dllVer)
                pstrSection = "FIRMWARE_Ver"
                pstrValue = CStr(firmwareVer)
                Length1 = WritePrivateProfileString(CardName, pstrSection, pstrValue, DesFile)
                '-----------------------------------------------------------
                For Axis = 2 * Dev To 2 * Dev + 1

                    ' store system parameters to initial file
                    lpFileName = "Axis" & CStr(Axis)
                    ' Each card owns two consecutive axis numbers, 2*Dev and 2*Dev+1. For example,
                    ' Dev = 3 writes sections Axis6 and Axis7. Here lpFileName holds the section
                    ' name and pstrSection holds the key name, whatever the variable names
                    ' suggest.
                    Data = CStr(alm_logic(Axis))
                    pstrSection = "ALM_logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(alm_mode(Axis))
                    pstrSection = "ALM_Mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(inp_enable(Axis))
                    pstrSection = "INP_Enable"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(inp_logic(Axis))
                    pstrSection = "INP_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(LIMIT_Logic(Axis))
                    pstrSection = "LIMIT_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(pcs_logic(Axis))
                    pstrSection = "PCS_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ltc_logic(Axis))
                    pstrSection = "LTC_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(erc_logic(Axis))
                    pstrSection = "ERC_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ERC_Pulse_Width(Axis))
                    pstrSection = "ERC_Pulse_Width"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)


                    ' Pulse input mode, pulse logic and pulse output mode, the move ratio, and the
                    ' latch and feedback sources follow in the same section, one key per array.
                    Data = CStr(PLS_Iptmode(Axis))
                    pstrSection = "PLS_Iptmode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(PLS_logic(Axis))
                    pstrSection = "PLS_logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(PLS_outmode(Axis))
                    pstrSection = "PLS_outmode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(move_ratio(Axis))
                    pstrSection = "Move_Ratio"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ltc_src(Axis))
                    pstrSection = "LTC_Src"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Feedback_Src(Axis))
                    pstrSection = "Feedback_Src"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                    ' Home, ORG and EZ settings, ERC output, the limits and FA_Speed go into the
                    ' same AxisN section of 8102.ini.
                    Data = CStr(Home_mode(Axis))
                    pstrSection = "Home_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(org_logic(Axis))
                    pstrSection = "ORG_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ez_logic(Axis))
                    pstrSection = "EZ_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ez_count(Axis))
                    pstrSection = "EZ_Count"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(ERC_Out(Axis))
                    pstrSection = "ERC_Out"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(PLUS_Limit(Axis))
                    pstrSection = "PLUS_Limit"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(NEG_Limit(Axis))
                    pstrSection = "NEG_Limit"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(FA_Speed(Axis))
                    pstrSection = "FA_Speed"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                    ' The slow-down settings, servo-on logic and limit mode are the last keys
                    ' written per axis to 8102.ini.
                    Data = CStr(sd_mode(Axis))
                    pstrSection = "SD_Mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(sd_logic(Axis))
                    pstrSection = "SD_Logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(sd_latch(Axis))
                    pstrSection = "SD_Latch"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(SVON_logic(Axis))
                    pstrSection = "SVON_logic"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Limit_mode(Axis))
                    pstrSection = "Limit_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                Next Axis   ' Axis loop
            End If
        Next Dev


        ' The second pass repeats the same card and axis loop against 8102MC.ini, so both files
        ' hold the same set of AxisN sections.
        DesFile = WinDir & "\8102MC.ini"

        For Dev = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(Dev) Then

                CardName = "Card" & CStr(Dev)

                For Axis = 2 * Dev To 2 * Dev + 1

                    ' store system parameters to initial file
                    lpFileName = "Axis" & CStr(Axis)


                    ' These are the form-level motion settings: the factor, the soft-limit
                    ' switches, slow-down enable, speed range and the fixed-speed flag.
                    Data = CStr(int_factor(Axis))
                    pstrSection = "int_factor"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Soft_Limit_enable(Axis))
                    pstrSection = "Soft_Limit_enable"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Soft_Limit_mode(Axis))
                    pstrSection = "Soft_Limit_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                    Data = CStr(sd_enable(Axis))
                    pstrSection = "sd_enable"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Speed_range(Axis))
                    pstrSection = "Speed_range"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Fix_speed_flag(Axis))
                    pstrSection = "Fix_speed_flag"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                    ' The single-axis move parameters follow. These are the same arrays that the
                    ' TextChanged and CheckedChanged handlers below update from the edit boxes.
                    Data = CStr(Single_axis_move_profile(Axis))
                    pstrSection = "Single_axis_move_profile"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_mode(Axis))
                    pstrSection = "Single_axis_move_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_repeat_mode(Axis))
                    pstrSection = "Single_axis_move_repeat_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_position_abs1(Axis))
                    pstrSection = "Single_axis_move_position_abs1"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_position_abs2(Axis))
                    pstrSection = "Single_axis_move_position_abs2"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_position_rel(Axis))
                    pstrSection = " Single_axis_move_position_rel"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_min(Axis))
                    pstrSection = "Single_axis_move_speed_min"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_max(Axis))
                    pstrSection = "Single_axis_move_speed_max"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_time_acc(Axis))
                    pstrSection = "Single_axis_move_time_acc"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_time_dec(Axis))
                    pstrSection = "Single_axis_move_time_dec"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsacc(Axis))
                    pstrSection = "Single_axis_move_s_vsacc"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsdec(Axis))
                    pstrSection = "Single_axis_move_s_vsdec"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)
                    Data = CStr(Single_axis_move_delay(Axis))
                    pstrSection = "Single_axis_move_delay"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                    ' Home_mode is written to both files, so both copies carry the same value
                    ' after a save.
                    Data = CStr(Home_mode(Axis))
                    pstrSection = "Home_mode"
                    Length1 = WritePrivateProfileString(lpFileName, pstrSection, Data, DesFile)

                Next Axis   'Axis loop
            End If
        Next Dev

        ' Puts back the cursor saved at the start.
        Me.Cursor = OldCur


    End Sub
    ''' <summary>
    ''' bolInRWData is True only while the save runs and the confirmation box is open, and it is
    ''' cleared after the user dismisses the message.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Call Save_Config02()
        MsgBox("Save to " & WinDir & "\8102.ini & 8102MC.ini")
        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Clears boltwoaxisoperate02a and the IsInitializing flag before closing. With IsInitializing
    ''' False, every handler here that checks it exits at once, so events raised while the form
    ''' shuts down change nothing.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        boltwoaxisoperate02a = False
        twoaxisoperate02.DefInstance.IsInitializing = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the panel-1 distance into the relative-position entry of intChoiceAxisNo1.
    ''' Non-numeric text is replaced by the stored value, which raises TextChanged again. That
    ''' second pass finds numeric text and stores the same value.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        ' The error handler is armed only after the initializing check. A run-time error in the
        ' conversion or the array access shows the message, and the array keeps its old value.
        On Error GoTo ErrHandler
        ' para_flag is 1 while DisplayData fills the boxes, so programmatic text changes are not
        ' written back.
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Distance1.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)
        Else
            Distance1.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same as Distance1 but for panel 2, writing to the entry of intChoiceAxisNo2.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(Distance2.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)
        Else
            Distance2.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo2))
        End If
        Exit Sub

ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Clears the chart and sets a Y range symmetric about zero from the magnitude of DChartMax.
    ''' For example, -300 gives Maximum 300 and Minimum -300. The same range results whichever value
    ''' Operate02a.Fix_speed_flag holds for the shared intChoiceAxisNo.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
        DChart1.ClearPlots()

        If Operate02a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            'UPGRADE_WARNING: 无法解析接口的默认属性。 
            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            'UPGRADE_WARNING: 无法解析接口的默认属性。 
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
        Else
            'UPGRADE_WARNING: 无法解析接口的默认属性。 
            DChart1.YAxis.Maximum = Math.Abs(DChartMax)
            'UPGRADE_WARNING: 无法解析接口的默认属性。 
            DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for Nothing; otherwise it returns src.Clone, a new array of the same length
    ''' whose elements are shallow copies, so reference-type elements are shared with the source.
    ''' </summary>
    Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
        Dim dest As System.Array
        If src Is Nothing Then
            dest = Nothing
        Else
            dest = src.Clone
        End If
        Return dest
    End Function

    ''' <summary>
    ''' Removes all plotted data but leaves the Y range set by DChartMaxMin unchanged.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPlots.Click
        DChart1.ClearPlots()

    End Sub

    ''' <summary>
    ''' Stores the panel-1 S-curve acceleration value. These boxes are enabled only when the axis
    ''' profile is S-curve (profile 1).
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration_1.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)
        Else
            S_Acceleration_1.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores the panel-1 S-curve deceleration value, with the same revert-on-bad-text behaviour as
    ''' the distance boxes.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Deceleration_1.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)
        Else
            S_Deceleration_1.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel-2 counterpart of S_Acceleration_1, writing to intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration_2.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)
        Else
            S_Acceleration_2.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo2))
        End If
        Exit Sub

ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel-2 counterpart of S_Deceleration_1, writing to intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Deceleration_2.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)
        Else
            S_Deceleration_2.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The stored delay is 1000 times the typed number, and the revert path divides by 1000. For
    ''' example, typing 0.5 stores 500, and a bad entry afterwards shows 500 / 1000 = 0.5 again.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_1.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay_1.Text) Then
            Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
        Else
            Move_Delay_1.Text = CStr(Single_axis_move_delay(intChoiceAxisNo1) / 1000)
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel-2 delay, using the same 1000 scaling against intChoiceAxisNo2.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_2.TextChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay_2.Text) Then
            Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
        Else
            Move_Delay_2.Text = CStr(Single_axis_move_delay(intChoiceAxisNo2) / 1000)
        End If
        Exit Sub
ErrHandler:
        Call MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Choosing the T-curve option sets the panel-1 axis profile to 0 and disables both S-curve
    ''' boxes. Only the newly checked button acts, because the unchecking event of the other option
    ''' has Checked False.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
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
    ''' Panel-2 version. Profile 0 disables S_Acceleration_2 and S_Deceleration_2.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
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
    ''' Choosing the S-curve option sets profile 1 and enables the S-curve boxes of panel 1.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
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
    ''' Panel-2 version. Profile 1 enables S_Acceleration_2 and S_Deceleration_2.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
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
    ''' Re-enables the panel-2 group, the frames, the edit boxes, the motion buttons and the card
    ''' and axis navigation buttons. It then redisplays the data with para_flag at 1, so the
    ''' refilled boxes do not write back into the per-axis arrays.
    ''' </summary>
    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        GroupBox2.Enabled = True '2008/08/20
        _Frame5_0.Enabled = True '2008/08/20
        _Frame5_1.Enabled = True '2008/08/20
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
    ''' Moves panel 1 to the next card. The shared intChoiceCardNo and intChoiceAxisNo are loaded
    ''' from panel 1 because NextChoiceCardNo advances those fields. When the result equals panel
    ''' 2's card and axis, one more step is taken before the result is copied back to panel 1.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_1.Click
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub

        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        NextChoiceCardNo(CARDS_PCI_8102_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            NextChoiceCardNo(CARDS_PCI_8102_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        ' DisplayData runs while para_flag is still 1, so the TextChanged handlers ignore the
        ' values it puts in the boxes.
        Call DisplayData()
        para_flag = 0

    End Sub
    ''' <summary>
    ''' Same sequence as Next_Card_1 but stepping the axis through NextCoiceAxisNo. One extra step
    ''' is taken if the new selection matches panel 2's card and axis.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_1.Click
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub

        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        NextCoiceAxisNo(CARDS_PCI_8102_Status)
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            NextCoiceAxisNo(CARDS_PCI_8102_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        Call DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' A right click passes the control's name as text to frmhelp_txt. The other MouseDown handlers
    ''' below follow the same pattern with their own names, so a renamed control still sends its old
    ''' string.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity_1")
        End If
    End Sub

    Private Sub Maximum_Velocity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity_1")
        End If
    End Sub

    ''' <summary>
    ''' Help for the delay box, requested with the same right-click rule.
    ''' </summary>
    Private Sub Move_Delay_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Move_Delay_1")
        End If
    End Sub

    Private Sub T_Acceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration_1")
        End If
    End Sub

    Private Sub T_Deceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration_1")
        End If
    End Sub

    Private Sub S_Acceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration_1")
        End If
    End Sub

    Private Sub S_Deceleration_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_1")
        End If
    End Sub

    ''' <summary>
    ''' Help for the panel-1 distance box. The left button does nothing here.
    ''' </summary>
    Private Sub Distance1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance1")
        End If
    End Sub

    ''' <summary>
    ''' Help for the next-card button. A left click still reaches Next_Card_1_Click through its
    ''' Click event.
    ''' </summary>
    Private Sub Next_Card_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        If Not twoaxisoperate02.DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card_1")
        End If
    End Sub

End Class
