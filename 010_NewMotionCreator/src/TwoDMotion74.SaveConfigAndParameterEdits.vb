' Saves the 8174 motion settings to two INI files and handles this form's parameter edits for a
' two-axis circular move. Save_Config74 writes the shared per-card and per-axis arrays under
' WinDir. It covers only cards whose CARDS_PCI_8174_Status entry is True, and two axes for each of
' those cards. The TextChanged handlers copy numeric edits into per-card circular-move arrays, and
' DisplayData pushes those arrays back into the controls. Next_Card_Click raises para_flag around
' DisplayData so the text handlers skip writing during that refresh. The edit, selection and
' right-click handlers act only while DefInstance.IsInitializing is True.
Partial Friend Class TwoDMotion74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a System section, then one Card section and two Axis sections per enabled card into
    ''' 8174.ini, then repeats the card and axis walk into 8174MC.ini with the circular-move and
    ''' move-profile values. Each value goes through Des, so numbers are converted to their string
    ''' form before WritePrivateProfileString receives them.
    ''' </summary>
    Public Sub Save_Config74()
        Dim recode As Long
        Dim i, j As Integer
        Dim Des As String
        Dim SecName As String
        Dim dll_version, driver_version, firmware_version As Integer
        ' The current cursor is kept so it can be put back after both files are written.
        Dim OldCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        DesFile = WinDir & "\8174.ini"
        ' The version query uses intChoiceCardNo for the driver and DLL versions; each enabled
        ' card's section below queries its own firmware version.
        PCI_8174.B_8174_get_version(intChoiceCardNo, firmware_version, driver_version, dll_version)
        ' The System keys are written once per save rather than once per card, and they take their
        ' driver and DLL numbers from the intChoiceCardNo query above.
        recode = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
        ' Assigning the Integer to the String Des converts it to text, so a driver version of 3 is
        ' written as "3".
        Des = driver_version
        recode = WritePrivateProfileString("System", "DRVIER_Ver", Des, DesFile)
        Des = dll_version
        recode = WritePrivateProfileString("System", "DLL_Ver", Des, DesFile)
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            ' Slots whose status is not True get no Card or Axis sections at all, so any old
            ' sections for those slots stay in the file unchanged.
            If CARDS_PCI_8174_Status(i) = True Then
                ' The card-level key must be written before the inner loop, because SecName is
                ' overwritten with the Axis name for each axis.
                SecName = "Card" & i
                PCI_8174.B_8174_get_version(i, firmware_version, driver_version, dll_version)
                Des = firmware_version
                recode = WritePrivateProfileString(SecName, "FIRMWARE_Ver", Des, DesFile)
                ' Each card owns a block of four axis numbers, and only the first two are saved.
                ' Card 0 writes Axis0 and Axis1, and card 2 writes Axis8 and Axis9.
                For j = (4 * i) To (4 * i + 1)
                    ' Axis section names use the global axis index j, not an index within the
                    ' card, so they are unique across cards.
                    SecName = "Axis" & j
                    Des = alm_logic(j)
                    recode = WritePrivateProfileString(SecName, "ALM_logic", Des, DesFile)
                    Des = alm_mode(j)
                    recode = WritePrivateProfileString(SecName, "ALM_Mode", Des, DesFile)

                    Des = inp_enable(j)
                    recode = WritePrivateProfileString(SecName, "INP_Enable", Des, DesFile)
                    Des = inp_logic(j)
                    recode = WritePrivateProfileString(SecName, "INP_Logic", Des, DesFile)

                    Des = LIMIT_Logic(j)
                    recode = WritePrivateProfileString(SecName, "LIMIT_Logic", Des, DesFile)

                    Des = pcs_logic(j)
                    recode = WritePrivateProfileString(SecName, "PCS_Logic", Des, DesFile)

                    Des = ltc_logic(j)
                    recode = WritePrivateProfileString(SecName, "LTC_Logic", Des, DesFile)

                    Des = erc_logic(j)
                    recode = WritePrivateProfileString(SecName, "ERC_Logic", Des, DesFile)
                    Des = ERC_Pulse_Width(j)
                    recode = WritePrivateProfileString(SecName, "ERC_Pulse_Width", Des, DesFile)
                    Des = erc_mode(j)
                    recode = WritePrivateProfileString(SecName, "ERC_Mode", Des, DesFile)

                    Des = PLS_Iptmode(j)
                    recode = WritePrivateProfileString(SecName, "PLS_Iptmode", Des, DesFile)
                    Des = PLS_logic(j)
                    recode = WritePrivateProfileString(SecName, "PLS_logic", Des, DesFile)
                    Des = PLS_outmode(j)
                    recode = WritePrivateProfileString(SecName, "PLS_outmode", Des, DesFile)

                    Des = move_ratio(j)
                    recode = WritePrivateProfileString(SecName, "Move_Ratio", Des, DesFile)

                    Des = ltc_src(j)
                    recode = WritePrivateProfileString(SecName, "LTC_Src", Des, DesFile)

                    Des = Feedback_Src(j)
                    recode = WritePrivateProfileString(SecName, "Feedback_Src", Des, DesFile)

                    ' Home_mode is also written to 8174MC.ini further down, so the same value
                    ' appears in both files.
                    Des = Home_mode(j)
                    recode = WritePrivateProfileString(SecName, "Home_mode", Des, DesFile)
                    Des = org_logic(j)
                    recode = WritePrivateProfileString(SecName, "ORG_Logic", Des, DesFile)

                    Des = ez_logic(j)
                    recode = WritePrivateProfileString(SecName, "EZ_Logic", Des, DesFile)
                    Des = ez_count(j)
                    recode = WritePrivateProfileString(SecName, "EZ_Count", Des, DesFile)
                    Des = ERC_Out(j)
                    recode = WritePrivateProfileString(SecName, "ERC_Out", Des, DesFile)

                    Des = PLUS_Limit(j)
                    recode = WritePrivateProfileString(SecName, "PLUS_Limit", Des, DesFile)
                    Des = NEG_Limit(j)
                    recode = WritePrivateProfileString(SecName, "NEG_Limit", Des, DesFile)

                    Des = FA_Speed(j)
                    recode = WritePrivateProfileString(SecName, "FA_Speed", Des, DesFile)

                    Des = sd_mode(j)
                    recode = WritePrivateProfileString(SecName, "SD_Mode", Des, DesFile)
                    Des = sd_logic(j)
                    recode = WritePrivateProfileString(SecName, "SD_Logic", Des, DesFile)
                    Des = sd_latch(j)
                    recode = WritePrivateProfileString(SecName, "SD_Latch", Des, DesFile)

                    Des = SVON_logic(j)
                    recode = WritePrivateProfileString(SecName, "SVON_logic", Des, DesFile)
                    Des = Limit_mode(j)
                    recode = WritePrivateProfileString(SecName, "Limit_mode", Des, DesFile)

                Next j
            End If
        Next i
        'ini file for Pro
        DesFile = WinDir & "\8174MC.ini"
        ' The same enabled-card test and two-axis range as the first pass are used here, so both
        ' files describe the same set of cards and axes.
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(i) = True Then
                ' The ten circular-move keys are stored per card, not per axis, and are written
                ' before SecName switches to the Axis names below.
                SecName = "Card" & i
                Des = Two_axis_circular_move_end_pos1(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_end_pos1", Des, DesFile)
                Des = Two_axis_circular_move_end_pos2(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_end_pos2", Des, DesFile)
                Des = Two_axis_circular_move_center_pos1(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_center_pos1", Des, DesFile)
                Des = Two_axis_circular_move_center_pos2(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_center_pos2", Des, DesFile)
                Des = Two_axis_circular_move_speed_min(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_speed_min", Des, DesFile)
                Des = Two_axis_circular_move_speed_max(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_speed_max", Des, DesFile)
                Des = Two_axis_circular_move_time_acc(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_time_acc", Des, DesFile)
                Des = Two_axis_circular_move_time_dec(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_time_dec", Des, DesFile)
                Des = Two_axis_circular_move_s_vsacc(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_s_vsacc", Des, DesFile)
                Des = Two_axis_circular_move_s_vsdec(i)
                recode = WritePrivateProfileString(SecName, "Two_axis_circular_move_s_vsdec", Des, DesFile)
                ' Axis numbering matches the first file, so Axis4 in 8174MC.ini refers to the same
                ' axis as Axis4 in 8174.ini.
                For j = (4 * i) To (4 * i + 1)
                    SecName = "Axis" & j

                    Des = int_factor(j)
                    recode = WritePrivateProfileString(SecName, "int_factor", Des, DesFile)

                    Des = Soft_Limit_enable(j)
                    recode = WritePrivateProfileString(SecName, "Soft_Limit_enable", Des, DesFile)
                    Des = Soft_Limit_mode(j)
                    recode = WritePrivateProfileString(SecName, "Soft_Limit_mode", Des, DesFile)

                    Des = sd_enable(j)
                    recode = WritePrivateProfileString(SecName, "sd_enable", Des, DesFile)

                    Des = Speed_range(j)
                    recode = WritePrivateProfileString(SecName, "Speed_range", Des, DesFile)

                    Des = Single_axis_move_profile(j)
                    recode = WritePrivateProfileString(SecName, "Single_axis_move_profile", Des, DesFile)

                    Des = Home_mode(j)
                    recode = WritePrivateProfileString(SecName, "Home_mode", Des, DesFile)

                Next j
            End If
        Next i
        ' The saved cursor is restored only after both files have been written.
        Me.Cursor = OldCursor

    End Sub

    ''' <summary>
    ''' Stores the X end position of the circular move for card intChoiceCardNo1, but only when the
    ''' text is numeric and para_flag is not 1. Non-numeric text is replaced by the stored value,
    ''' which raises this event again with numeric text. For example, typing "abc" when 12.5 is
    ''' stored resets the box to "12.5", and the second pass stores 12.5 again.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            ' para_flag is 1 while Next_Card_Click refreshes the controls, so the texts being
            ' loaded are not written back into the arrays.
            If para_flag = 1 Then
                Exit Sub
            End If

            ' IsNumeric accepts the leading space that Str puts in front of positive numbers in
            ' DisplayData, so " 5" is stored as 5.
            If IsNumeric(Distance1.Text) Then
                Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)
            Else
                Distance1.Text = Two_axis_circular_move_end_pos1(intChoiceCardNo1)
            End If

            Exit Sub

' Reached if the conversion or assignment raises an error; the stored value is left unchanged and
' only a message is shown.
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the Y end position, indexed by intChoiceCardNo2 rather than intChoiceCardNo1. After
    ''' Next_Card_Click both indexes hold the same card. Validation and reset work as in
    ''' Distance1_TextChanged.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(Distance2.Text) Then
                Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)
            Else
                Distance2.Text = Two_axis_circular_move_end_pos2(intChoiceCardNo2)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the X center of the arc for card intChoiceCardNo1, using the same numeric check,
    ''' reset and para_flag guard as the end-position handlers.
    ''' </summary>
    Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(Pos_Center_X.Text) Then
                Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)
            Else
                Pos_Center_X.Text = Two_axis_circular_move_center_pos1(intChoiceCardNo1)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the Y center of the arc, indexed by intChoiceCardNo2 to match Distance2 and how
    ''' DisplayData loads this box.
    ''' </summary>
    Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(Pos_Center_Y.Text) Then
                Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)
            Else
                Pos_Center_Y.Text = Two_axis_circular_move_center_pos2(intChoiceCardNo2)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the deceleration time for card intChoiceCardNo1, and restores the stored value when
    ''' the text is not numeric.
    ''' </summary>
    Private Sub T_Tdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tdec.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(T_Tdec.Text) Then
                Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Tdec.Text)
            Else
                T_Tdec.Text = Two_axis_circular_move_time_dec(intChoiceCardNo1)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the S-curve acceleration value for card intChoiceCardNo1. Its box is enabled only
    ''' while the S-curve profile is selected.
    ''' </summary>
    Private Sub S_Sacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sacc.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(S_Sacc.Text) Then
                Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Sacc.Text)
            Else
                S_Sacc.Text = Two_axis_circular_move_s_vsacc(intChoiceCardNo1)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the S-curve deceleration value for card intChoiceCardNo1, with the same guard and
    ''' reset as S_Sacc.
    ''' </summary>
    Private Sub S_Sdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sdec.TextChanged
        If DefInstance.IsInitializing Then

            On Error GoTo ErrHandler
            If para_flag = 1 Then
                Exit Sub
            End If

            If IsNumeric(S_Sdec.Text) Then
                Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Sdec.Text)
            Else
                S_Sdec.Text = Two_axis_circular_move_s_vsdec(intChoiceCardNo1)
            End If

            Exit Sub

ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Selecting the T-curve stores profile 0 for the X axis intChoiceAxisNo1. With 0 just stored,
    ''' the S-curve entry boxes are disabled. Nothing runs on uncheck, because the other radio
    ''' button's own handler records the new choice.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0
            'Default T-curve
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Sacc.Enabled = False
                S_Sdec.Enabled = False
            Else
                S_Sacc.Enabled = True
                S_Sdec.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the S-curve stores profile 1 for the X axis. The same test then enables S_Sacc and
    ''' S_Sdec, because the stored value is no longer 0.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 1
            'Default T-curve
            If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                S_Sacc.Enabled = False
                S_Sdec.Enabled = False
            Else
                S_Sacc.Enabled = True
                S_Sdec.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' srtDIR is a single shared value, not per card or axis. CW stores 0 and CCW stores 1.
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
    ''' Loads the controls from the shared arrays for the current X and Y selection. Setting Checked
    ''' raises the curve handlers, which write the same profile value back and set the S-curve
    ''' boxes' enabled state. Setting Text raises the TextChanged handlers, which Next_Card_Click
    ''' silences with para_flag.
    ''' </summary>
    Private Sub DisplayData()
        ' CBool maps 0 to False and any other value to True, so profile 0 checks T-curve and
        ' profile 1 checks S-curve.
        Vel_T_Curve.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
        Vel_S_Curve.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo1))
        ' Str adds a leading space for non-negative numbers, so 100 is shown as " 100".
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
        ' The label shows one card number together with both the X and Y axis numbers, relying on
        ' X and Y being on the same card as Next_Card_Click arranges.
        Jog_Axis_Lable.Text = ">> Card " & intChoiceCardNo1 & " : Axis " & Str(intChoiceAxisNo1) & " (X) , Axis " & Str(intChoiceAxisNo2) & " (Y)"

    End Sub

    ''' <summary>
    ''' Resets the shared plot sample counter together with clearing the Scope display, so the two
    ''' stay in step.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        PPdataCount = 0
        Scope.ClearPlots()
    End Sub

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
    ''' Moves the X/Y pair to the next selection, with X on the returned axis and Y on the following
    ''' axis of the same card. para_flag stays 1 for the whole refresh so the reloaded texts are not
    ''' treated as edits.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        para_flag = 1

        ' NextChoiceCardNo works through the shared intChoiceCardNo and intChoiceAxisNo, so the
        ' current X selection is copied into them first and the result is read back from them
        ' afterwards.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextChoiceCardNo(CARDS_PCI_8174_Status)
        ' If the first step lands exactly on the current Y axis, the selection is advanced once
        ' more so that X and Y end up on different axes.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then Call NextChoiceCardNo(CARDS_PCI_8174_Status)

        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        ' Y is always X's axis plus one on the same card. For example, X on axis 4 of card 1 puts
        ' Y on axis 5.
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo + 1

        Call DisplayData()

        para_flag = 0
    End Sub

    ''' <summary>
    ''' bolInRWData stays True through the save and the confirmation message, and is cleared only
    ''' after the message box closes.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click

        bolInRWData = True

        Call Save_Config74()

        ' The message names both files, which are always written by Save_Config74 under WinDir.
        MsgBox("Save to " & WinDir & "\8174.ini & 8174MC.ini")

        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Sets the command value of both selected axes to 0 and clears the plot and its sample
    ''' counter, so plotting starts over from the new zero.
    ''' </summary>
    Private Sub C_Clear_Command_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear_Command.Click
        Call PCI_8174.B_8174_set_command(intChoiceAxisNo1, 0)
        Call PCI_8174.B_8174_set_command(intChoiceAxisNo2, 0)
        PPdataCount = 0
        Scope.ClearPlots()

    End Sub

    ''' <summary>
    ''' A right-click shows the help text keyed by this control's name. Other mouse buttons do
    ''' nothing here.
    ''' </summary>
    Private Sub Vel_T_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve")
        End If
    End Sub

    Private Sub Vel_S_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve")
        End If
    End Sub

    Private Sub DIR_CW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("DIR_CW")
        End If
    End Sub

    Private Sub DIR_CCW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CCW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("DIR_CCW")
        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler from here on passes its own control name as the help key, so a new
    ''' control needs a matching entry for frmhelp_txt.
    ''' </summary>
    Private Sub T_SVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_SVel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_SVel")
        End If
    End Sub

    Private Sub T_MVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_MVel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_MVel")
        End If
    End Sub

    Private Sub Pos_Center_X_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_X.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Pos_Center_X")
        End If
    End Sub

    Private Sub Pos_Center_Y_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_Y.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Pos_Center_Y")
        End If
    End Sub

    Private Sub T_Tacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tacc.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Tacc")
        End If
    End Sub

    Private Sub T_Tdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tdec.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Tdec")
        End If
    End Sub

    Private Sub S_Sacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sacc.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Sacc")
        End If
    End Sub

    Private Sub S_Sdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sdec.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Sdec")
        End If
    End Sub

    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance1")
        End If
    End Sub

    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")
        End If
    End Sub

End Class
