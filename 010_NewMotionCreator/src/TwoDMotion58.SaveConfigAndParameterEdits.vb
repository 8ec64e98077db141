' Backs the two-axis circular move page of a motion form for PCI_8158 cards. Text boxes and radio
' buttons write into per-card and per-axis arrays, DisplayData copies those arrays back into the
' controls, and Save_Config58 writes them into two INI files under WinDir. Next_Card picks a new X
' and Y axis pair on the next card, then refreshes the controls with para_flag set to 1 so the
' TextChanged handlers ignore text set by code. Circular move values are indexed by card number,
' while profile and INI axis settings are indexed by axis number, with a card's two axes numbered
' 8*card and 8*card+1. Every event handler except the save, clear and XY click handlers returns at
' once unless DefInstance.IsInitializing is True.
Partial Friend Class TwoDMotion58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the current settings with WritePrivateProfileString, which replaces each key it names
    ''' and leaves other keys in the file alone. Only cards whose CARDS_PCI_8158_Status entry is
    ''' True get sections. Each call's return value lands in Ret and is not read again. DesFile ends
    ''' up pointing at 8158MC.ini when the method returns.
    ''' </summary>
    Sub Save_Config58()
        Dim Ret As Long
        Dim Ret_Str As String
        Dim SectionA As String
        Dim SectionB As String
        Dim FirmwareV As Integer ' Firmware Version
        Dim DriverV As Integer ' Driver Version
        Dim DllVer As Integer ' Dll Version
        Dim KeyNameA As String
        Dim intSaveCardNo As Integer, intSaveAxisNo As Integer
        Dim TempCursor As System.Windows.Forms.Cursor

        ' The previous cursor is kept so it can be put back once both files have been written.
        TempCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is read by every WritePrivateProfileString call below. It is switched to
        ' 8158MC.ini before the second pass, so the order of these two passes decides which keys
        ' go to which file.
        DesFile = WinDir & "\8158.ini"

        ' The driver and DLL versions come from a query on intChoiceCardNo. Each installed card
        ' below is queried for its own FirmwareV.
        Call PCI_8158.B_8158_get_version(intChoiceCardNo, FirmwareV, DriverV, DllVer)

        ' The System section is written once, before the card loop. The loop's own get_version
        ' calls overwrite DriverV and DllVer, so the versions stored here are the ones from the
        ' query on intChoiceCardNo.
        SectionA = "System"
        KeyNameA = "MOTIONCREATOR_Ver"
        Ret = WritePrivateProfileString(SectionA, KeyNameA, MOTIONCREATOR_Ver, DesFile)

        Ret_Str = CStr(DriverV)
        SectionA = "System"
        KeyNameA = "DRVIER_Ver"
        Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

        Ret_Str = CStr(DllVer)
        SectionA = "System"
        KeyNameA = "DLL_Ver"
        Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

        ' Cards are scanned from 0 to MAX_CARDS_PCI_8158 - 1. A card whose status entry is False
        ' gets no CardN or AxisN sections, and any sections it already has in the file are left
        ' untouched.
        For intSaveCardNo = 0 To MAX_CARDS_PCI_8158 - 1 Step 1
            If (CARDS_PCI_8158_Status(intSaveCardNo) = True) Then
                SectionA = "Card" & CStr(intSaveCardNo)
                ' Each present card is asked for its own firmware version, which goes into its
                ' CardN section as FIRMWARE_Ver.
                Call PCI_8158.B_8158_get_version(intSaveCardNo, FirmwareV, DriverV, DllVer)
                Ret_Str = CStr(FirmwareV)
                KeyNameA = "FIRMWARE_Ver"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)
                ' Only axes 8*card and 8*card+1 are saved. For card 2 that is axes 16 and 17,
                ' which give sections Axis16 and Axis17. CStr formats each value using the current
                ' culture.
                For intSaveAxisNo = (8 * intSaveCardNo) To ((8 * intSaveCardNo) + 1) Step 1
                    SectionB = "Axis" & CStr(intSaveAxisNo)
                    'General_Input
                    Ret_Str = CStr(alm_logic(intSaveAxisNo))
                    KeyNameA = "ALM_logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(alm_mode(intSaveAxisNo))
                    KeyNameA = "ALM_Mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(inp_enable(intSaveAxisNo))
                    KeyNameA = "INP_Enable"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(inp_logic(intSaveAxisNo))
                    KeyNameA = "INP_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(LIMIT_Logic(intSaveAxisNo))
                    KeyNameA = "LIMIT_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(pcs_logic(intSaveAxisNo))
                    KeyNameA = "PCS_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(ltc_logic(intSaveAxisNo))
                    KeyNameA = "LTC_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' Pulse_Input_Output
                    Ret_Str = CStr(erc_logic(intSaveAxisNo))
                    KeyNameA = "ERC_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(ERC_Pulse_Width(intSaveAxisNo))
                    KeyNameA = "ERC_Pulse_Width"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(erc_mode(intSaveAxisNo))
                    KeyNameA = "ERC_Mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(PLS_Iptmode(intSaveAxisNo))
                    KeyNameA = "PLS_Iptmode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(PLS_logic(intSaveAxisNo))
                    KeyNameA = "PLS_logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(PLS_outmode(intSaveAxisNo))
                    KeyNameA = "PLS_outmode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(move_ratio(intSaveAxisNo))
                    KeyNameA = "Move_Ratio"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' Position_Feedback_Input
                    Ret_Str = CStr(ltc_src(intSaveAxisNo))
                    KeyNameA = "LTC_Src"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(Feedback_Src(intSaveAxisNo))
                    KeyNameA = "Feedback_Src"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' Home_Return_Config.
                    Ret_Str = CStr(Home_mode(intSaveAxisNo))
                    KeyNameA = "Home_mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(org_logic(intSaveAxisNo))
                    KeyNameA = "ORG_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(ez_logic(intSaveAxisNo))
                    KeyNameA = "EZ_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(ez_count(intSaveAxisNo))
                    KeyNameA = "EZ_Count"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    'Soft_Limit
                    Ret_Str = CStr(ERC_Out(intSaveAxisNo))
                    KeyNameA = "ERC_Out"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(PLUS_Limit(intSaveAxisNo))
                    KeyNameA = "PLUS_Limit"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(NEG_Limit(intSaveAxisNo))
                    KeyNameA = "NEG_Limit"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' Fa_speed
                    Ret_Str = CStr(FA_Speed(intSaveAxisNo))
                    KeyNameA = "FA_Speed"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' sd_mode
                    Ret_Str = CStr(sd_mode(intSaveAxisNo))
                    KeyNameA = "SD_Mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(sd_logic(intSaveAxisNo))
                    KeyNameA = "SD_Logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                    Ret_Str = CStr(sd_latch(intSaveAxisNo))
                    KeyNameA = "SD_Latch"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' SVON_Logic
                    Ret_Str = CStr(SVON_logic(intSaveAxisNo))
                    KeyNameA = "SVON_logic"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    ' Limit mode
                    Ret_Str = CStr(Limit_mode(intSaveAxisNo))
                    KeyNameA = "Limit_mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                Next intSaveAxisNo
            End If
        Next intSaveCardNo

        ' The second pass uses the same card filter. The circular move parameters are indexed by
        ' card number and go into the CardN section. The profile, limit and speed settings go into
        ' per-axis sections.
        DesFile = WinDir & "\8158MC.ini"
        For intSaveCardNo = 0 To MAX_CARDS_PCI_8158 - 1 Step 1
            If (CARDS_PCI_8158_Status(intSaveCardNo) = True) Then
                SectionA = "Card" & CStr(intSaveCardNo)

                Ret_Str = CStr(Two_axis_circular_move_end_pos1(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_end_pos1"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_end_pos2(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_end_pos2"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_center_pos1(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_center_pos1"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_center_pos2(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_center_pos2"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_speed_min(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_speed_min"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_speed_max(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_speed_max"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_time_acc(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_time_acc"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_time_dec(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_time_dec"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_s_vsacc(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_s_vsacc"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                Ret_Str = CStr(Two_axis_circular_move_s_vsdec(intSaveCardNo))
                KeyNameA = "Two_axis_circular_move_s_vsdec"
                Ret = WritePrivateProfileString(SectionA, KeyNameA, Ret_Str, DesFile)

                ' Uses the same two-axis range as the first pass. Home_mode is written here as
                ' well as in 8158.ini, so both files get the same value from the same array.
                For intSaveAxisNo = (8 * intSaveCardNo) To ((8 * intSaveCardNo) + 1) Step 1
                    SectionB = "Axis" & CStr(intSaveAxisNo)
                    Ret_Str = CStr(int_factor(intSaveAxisNo))
                    KeyNameA = "int_factor"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(Soft_Limit_enable(intSaveAxisNo))
                    KeyNameA = "Soft_Limit_enable"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(Soft_Limit_mode(intSaveAxisNo))
                    KeyNameA = "Soft_Limit_mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(sd_enable(intSaveAxisNo))
                    KeyNameA = "sd_enable"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(Speed_range(intSaveAxisNo))
                    KeyNameA = "Speed_range"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(Single_axis_move_profile(intSaveAxisNo))
                    KeyNameA = "Single_axis_move_profile"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)

                    Ret_Str = CStr(Home_mode(intSaveAxisNo))
                    KeyNameA = "Home_mode"
                    Ret = WritePrivateProfileString(SectionB, KeyNameA, Ret_Str, DesFile)
                Next intSaveAxisNo
            End If
        Next intSaveCardNo
        ' Restoring the saved cursor ends the wait state that was set at the start.
        Me.Cursor = TempCursor
    End Sub

    ''' <summary>
    ''' Copies an edited end position into Two_axis_circular_move_end_pos1 for card
    ''' intChoiceCardNo1. It returns without writing while para_flag is 1, which is how Next_Card
    ''' keeps DisplayData's text updates from being stored back.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        ' IsNumeric accepts text such as "12.5", and the string is then converted when it is
        ' assigned to the array element. If that conversion raises an error, ErrHandler shows the
        ' message and the stored value keeps its old contents.
        If IsNumeric(Distance1.Text) Then
            Two_axis_circular_move_end_pos1(intChoiceCardNo1) = Distance1.Text
        Else
            ' Non-numeric text, including an empty box, is replaced by the stored value. That
            ' assignment raises TextChanged again. The numeric text then goes through the first
            ' branch and stores the same value back, so clearing the box brings the old number
            ' back at once.
            Distance1.Text = Two_axis_circular_move_end_pos1(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Follows the Distance1 pattern but is indexed by intChoiceCardNo2. Next_Card sets that to the
    ''' same card as intChoiceCardNo1, so both end positions land in the same card's entries.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance2.Text) Then
            Two_axis_circular_move_end_pos2(intChoiceCardNo2) = Distance2.Text
        Else
            Distance2.Text = Two_axis_circular_move_end_pos2(intChoiceCardNo2)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the X coordinate of the center for card intChoiceCardNo1, using the same checks and
    ''' restore-on-invalid behaviour as Distance1.
    ''' </summary>
    Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Pos_Center_X.Text) Then
            Two_axis_circular_move_center_pos1(intChoiceCardNo1) = Pos_Center_X.Text
        Else
            Pos_Center_X.Text = Two_axis_circular_move_center_pos1(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the Y coordinate of the center, indexed by intChoiceCardNo2 in the same way as
    ''' Distance2.
    ''' </summary>
    Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Pos_Center_Y.Text) Then
            Two_axis_circular_move_center_pos2(intChoiceCardNo2) = Pos_Center_Y.Text
        Else
            Pos_Center_Y.Text = Two_axis_circular_move_center_pos2(intChoiceCardNo2)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the deceleration time for card intChoiceCardNo1, and puts the stored value back when
    ''' the text is not numeric.
    ''' </summary>
    Private Sub T_Tdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tdec.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Tdec.Text) Then
            Two_axis_circular_move_time_dec(intChoiceCardNo1) = T_Tdec.Text
        Else
            T_Tdec.Text = Two_axis_circular_move_time_dec(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the S-curve acceleration value. This box is disabled while the T curve is selected,
    ''' but DisplayData still fills it, and with para_flag at 0 that write is kept.
    ''' </summary>
    Private Sub S_Sacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sacc.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Sacc.Text) Then
            Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = S_Sacc.Text
        Else
            S_Sacc.Text = Two_axis_circular_move_s_vsacc(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the S-curve deceleration value, using the same gating and restore behaviour as
    ''' S_Sacc.
    ''' </summary>
    Private Sub S_Sdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sdec.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Sdec.Text) Then
            Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = S_Sdec.Text
        Else
            S_Sdec.Text = Two_axis_circular_move_s_vsdec(intChoiceCardNo1)
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Both radio buttons raise CheckedChanged when the selection moves, so only the one becoming
    ''' checked acts. Selecting T stores profile 0 for axis intChoiceAxisNo1. The test that follows
    ''' then takes its first branch and disables the two S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0 'T curve
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then ' T curve disable S acc & dec time
                S_Sacc.Enabled = False
                S_Sdec.Enabled = False
            Else
                S_Sacc.Enabled = True
                S_Sdec.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting S stores profile 1, so the test takes its else branch and enables the S-curve
    ''' boxes again.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 1 'S curve
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then ' T curve disable S acc & dec time
                S_Sacc.Enabled = False
                S_Sdec.Enabled = False
            Else
                S_Sacc.Enabled = True
                S_Sdec.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' srtDIR holds the direction value set by this pair of radio buttons: 0 when DIR_CW becomes
    ''' checked and 1 for DIR_CCW. The handler of the button being unchecked leaves it alone.
    ''' </summary>
    Private Sub DIR_CW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CW.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            srtDIR = 0
        End If
    End Sub
    Private Sub DIR_CCW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CCW.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            srtDIR = 1
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the controls for the current selection. Setting the radio buttons raises their
    ''' CheckedChanged handlers, which store the same profile again and set the Enabled state of the
    ''' S-curve boxes. Setting each Text raises TextChanged, so a caller that does not want the
    ''' shown text stored back sets para_flag to 1 first, as Next_Card does.
    ''' </summary>
    Private Sub DisplayData()
        ' The two Checked values are computed from the same test, so exactly one of the radio
        ' buttons ends up checked. Any profile other than 0 shows as S.
        Vel_T_Curve.Checked = (Single_axis_move_profile(intChoiceAxisNo1) = 0)
        Vel_S_Curve.Checked = Not (Single_axis_move_profile(intChoiceAxisNo1) = 0)

        ' Str puts a leading space before non-negative numbers and always uses a period as the
        ' decimal separator, so 12.5 shows as " 12.5".
        Distance1.Text = Str(Two_axis_circular_move_end_pos1(intChoiceCardNo1))
        T_SVel.Text = Str(Two_axis_circular_move_speed_min(intChoiceCardNo1))
        T_MVel.Text = Str(Two_axis_circular_move_speed_max(intChoiceCardNo1))
        T_Tacc.Text = Str(Two_axis_circular_move_time_acc(intChoiceCardNo1))
        T_Tdec.Text = Str(Two_axis_circular_move_time_dec(intChoiceCardNo1))
        S_Sacc.Text = Str(Two_axis_circular_move_s_vsacc(intChoiceCardNo1))
        S_Sdec.Text = Str(Two_axis_circular_move_s_vsdec(intChoiceCardNo1))
        Distance2.Text = Str(Two_axis_circular_move_end_pos2(intChoiceCardNo2))
        Pos_Center_X.Text = Str(Two_axis_circular_move_center_pos1(intChoiceCardNo1))
        Pos_Center_Y.Text = Str(Two_axis_circular_move_center_pos2(intChoiceCardNo2))
        ' The card number is joined with & and gets no leading space, while the axis numbers go
        ' through Str. Card 0 with axes 0 and 1 shows ">> Card 0 : Axis  0 (X) , Axis  1 (Y)".
        Jog_Axis_Lable.Text = ">> Card " & intChoiceCardNo1 & " : Axis " & Str(intChoiceAxisNo1) & " (X) , Axis " & Str(intChoiceAxisNo2) & " (Y)"
    End Sub

    ''' <summary>
    ''' PPdataCount is reset together with clearing Scope, so the point count starts again from zero
    ''' along with the empty plot.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPlots.Click

        PPdataCount = 0

        Scope.ClearPlots()

    End Sub

    ''' <summary>
    ''' Sets bolInRWData to True and back to False with no step in between, so the flag is False
    ''' again when the handler returns.
    ''' </summary>
    Private Sub XY_Enlargement_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bolInRWData = True

        bolInRWData = False
    End Sub

    Private Sub XY_Reduce_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bolInRWData = True

        bolInRWData = False
    End Sub
    Private Sub XY_Move_Def_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bolInRWData = True

        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Moves the X and Y pair to the next selection and redraws the page for it.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Holds the TextChanged handlers off until the refresh below has finished.
        para_flag = 1

        ' NextChoiceCardNo works on intChoiceCardNo and intChoiceAxisNo and is given the card
        ' status array. The X pair's selection is therefore copied into them first, and the result
        ' is read back from them afterwards.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1

        Call NextChoiceCardNo(CARDS_PCI_8158_Status)

        ' If the advance lands on exactly the card and axis that the Y pair already holds, it
        ' advances once more.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            Call NextChoiceCardNo(CARDS_PCI_8158_Status) ' do it twice !!!
        End If

        ' The X axis becomes the new selection, and the Y axis is the next axis number on the same
        ' card. For axis n the pair becomes n and n+1.
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo + 1

        ' para_flag is still 1 during this call, so the text updates are not written back. It is
        ' cleared only afterwards.
        DisplayData()
        para_flag = 0
    End Sub
    ''' <summary>
    ''' bolInRWData stays True for the whole save and is cleared only after the message box has been
    ''' dismissed. The message names both file paths built from WinDir.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click

        bolInRWData = True

        Call Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")
        bolInRWData = False
    End Sub
    ''' <summary>
    ''' Sets the command value of both selected axes to 0 through the driver. It then resets
    ''' PPdataCount and clears Scope, in the same way as btnClearPlots.
    ''' </summary>
    Private Sub C_Clear_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_Clear_Command.Click
        Call PCI_8158.B_8158_set_command(intChoiceAxisNo1, 0)
        Call PCI_8158.B_8158_set_command(intChoiceAxisNo2, 0)

        PPdataCount = 0

        Scope.ClearPlots()

    End Sub

    ''' <summary>
    ''' A right-click opens help through frmhelp_txt, keyed by the control's own name. The same
    ''' IsInitializing gate applies, and the MouseDown handlers below repeat this pattern for the
    ''' other controls.
    ''' </summary>
    Private Sub Vel_T_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_T_Curve")
    End Sub

    Private Sub Vel_S_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_S_Curve")
    End Sub


    Private Sub DIR_CW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("DIR_CW")
    End Sub

    Private Sub DIR_CCW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CCW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("DIR_CCW")
    End Sub
    Private Sub T_SVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_SVel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_SVel")
    End Sub

    Private Sub T_MVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_MVel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_MVel")
    End Sub

    Private Sub Pos_Center_X_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_X.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Pos_Center_X")
    End Sub

    Private Sub Pos_Center_Y_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_Y.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Pos_Center_Y")
    End Sub

    Private Sub T_Tacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tacc.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Tacc")
    End Sub

    Private Sub T_Tdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tdec.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Tdec")
    End Sub
    Private Sub S_Sacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sacc.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Sacc")
    End Sub

    Private Sub S_Sdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sdec.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Sdec")
    End Sub

    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Distance1")
    End Sub

    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Distance2")
    End Sub

    ''' <summary>
    ''' Uses the same right-click help pattern with the key XY_Enlargement. It has no Handles
    ''' clause, so this declaration does not attach it to any event.
    ''' </summary>
    Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("XY_Enlargement")
    End Sub
End Class
