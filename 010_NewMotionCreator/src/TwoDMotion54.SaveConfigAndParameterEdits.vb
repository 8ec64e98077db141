' Saves the motion settings of each card flagged in CARDS_PCI_8154_Status to two INI files in the
' WinDir folder, and keeps the circular-move panel's text boxes and option buttons in sync with
' the form's per-card and per-axis arrays. Save_Config54 writes system versions, per-card firmware
' and per-axis signal settings to 8154.ini, then circular-move parameters and extra axis settings
' to 8154MC.ini. Edit handlers parse each box into the array slot of the selected card, and
' DisplayData copies those slots back into the boxes. Next_Card picks a new X/Y axis pair and
' refreshes the display with para_flag set to 1, so the edit handlers ignore those updates.
' Right-click handlers open help keyed by control name.
Option Strict Off
Option Explicit On

Partial Friend Class TwoDMotion54
    Inherits System.Windows.Forms.Form

''' <summary>
''' Writes every setting in two passes, one per INI file, each filtered by CARDS_PCI_8154_Status.
''' Each pass writes card-level keys under a "Card&lt;i&gt;" section and axis-level keys under
''' "Axis&lt;j&gt;" sections, where j is a board-wide axis number.
''' </summary>
Public Sub Save_Config54()
    Dim Content As String
    Dim i, j, Firmware_Ver, Driver_Ver, DLL_Ver As Integer
    Dim AxisStr, SelCardStr As String
    Dim r As Long
    ' The current cursor is kept so that the wait cursor set below can be replaced by it when both
    ' files are written.
    Dim OldCursor As System.Windows.Forms.Cursor

        'assign the wait cursor to the application
    OldCursor = Cursor
    Cursor = System.Windows.Forms.Cursors.WaitCursor

    ' DesFile is a form-level field, not a local. It is pointed at 8154.ini here and reassigned to
    ' 8154MC.ini for the second pass, so every write between the two assignments goes to the first
    ' file.
    DesFile = WinDir + "\8154.ini"
    ' The driver and DLL versions are read from card intChoiceCardNo. Each card section below
    ' gets the FIRMWARE_Ver read from its own card.
    Call B_8154_get_version(CShort(intChoiceCardNo), Firmware_Ver, Driver_Ver, DLL_Ver)

    ' WritePrivateProfileString creates the file, section or key as needed and replaces a key's
    ' existing value. The result in r is assigned on every call but never tested.
    r = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
    Content = CStr(Driver_Ver)
    ' Key names are written exactly as spelled here. Any code reading the file must use the same
    ' strings, including letter case.
    r = WritePrivateProfileString("System", "DRVIER_Ver", Content, DesFile)
    Content = CStr(DLL_Ver)
    r = WritePrivateProfileString("System", "DLL_Ver", Content, DesFile)

    ' Card slots whose status is False are skipped entirely, so their existing sections in the
    ' file keep whatever values they already had.
    For i = 0 To MAX_CARDS_PCI_8154 - 1

        If CARDS_PCI_8154_Status(i) = True Then

            SelCardStr = "Card" + CStr(i)
            ' The version query is repeated for each card so that FIRMWARE_Ver comes from that
            ' card. The driver and DLL values it also returns are not written again.
            Call B_8154_get_version(CShort(i), Firmware_Ver, Driver_Ver, DLL_Ver)
            Content = CStr(Firmware_Ver)
            r = WritePrivateProfileString(SelCardStr, "FIRMWARE_Ver", Content, DesFile)

            ' Each card contributes two axis sections numbered 4*i and 4*i+1. For example, card 2
            ' writes Axis8 and Axis9, while Axis10 and Axis11 are not written. The arrays below
            ' must therefore be sized for at least 4*(MAX_CARDS_PCI_8154-1)+2 entries.
            For j = 4 * i To 4 * i + 1

                AxisStr = "Axis" + CStr(j)
                ' Every value is stored as the text produced by CStr, so a reader must parse it
                ' back with the same number formatting.
                Content = CStr(alm_logic(j))
                r = WritePrivateProfileString(AxisStr, "ALM_logic", Content, DesFile)
                Content = CStr(alm_mode(j))
                r = WritePrivateProfileString(AxisStr, "ALM_Mode", Content, DesFile)
                Content = CStr(inp_enable(j))
                r = WritePrivateProfileString(AxisStr, "INP_Enable", Content, DesFile)
                Content = CStr(inp_logic(j))
                r = WritePrivateProfileString(AxisStr, "INP_Logic", Content, DesFile)
                Content = CStr(LIMIT_Logic(j))
                r = WritePrivateProfileString(AxisStr, "LIMIT_Logic", Content, DesFile)
                Content = CStr(pcs_logic(j))
                r = WritePrivateProfileString(AxisStr, "PCS_Logic", Content, DesFile)
                Content = CStr(ltc_logic(j))
                r = WritePrivateProfileString(AxisStr, "LTC_Logic", Content, DesFile)
                Content = CStr(erc_logic(j))
                r = WritePrivateProfileString(AxisStr, "ERC_Logic", Content, DesFile)
                Content = CStr(ERC_Pulse_Width(j))
                r = WritePrivateProfileString(AxisStr, "ERC_Pulse_Width", Content, DesFile)

                Content = CStr(erc_mode(j))
                r = WritePrivateProfileString(AxisStr, "ERC_Mode", Content, DesFile)

                Content = CStr(PLS_Iptmode(j))
                r = WritePrivateProfileString(AxisStr, "PLS_Iptmode", Content, DesFile)
                Content = CStr(PLS_logic(j))
                r = WritePrivateProfileString(AxisStr, "PLS_logic", Content, DesFile)
                Content = CStr(PLS_outmode(j))
                r = WritePrivateProfileString(AxisStr, "PLS_outmode", Content, DesFile)
                Content = CStr(move_ratio(j))
                r = WritePrivateProfileString(AxisStr, "Move_Ratio", Content, DesFile)
                Content = CStr(ltc_src(j))
                r = WritePrivateProfileString(AxisStr, "LTC_Src", Content, DesFile)
                Content = CStr(Feedback_Src(j))
                r = WritePrivateProfileString(AxisStr, "Feedback_Src", Content, DesFile)
                Content = CStr(Home_mode(j))
                r = WritePrivateProfileString(AxisStr, "Home_mode", Content, DesFile)
                Content = CStr(org_logic(j))
                r = WritePrivateProfileString(AxisStr, "ORG_Logic", Content, DesFile)
                Content = CStr(ez_logic(j))
                r = WritePrivateProfileString(AxisStr, "EZ_Logic", Content, DesFile)
                Content = CStr(ez_count(j))
                r = WritePrivateProfileString(AxisStr, "EZ_Count", Content, DesFile)
                Content = CStr(ERC_Out(j))
                r = WritePrivateProfileString(AxisStr, "ERC_Out", Content, DesFile)
                Content = CStr(PLUS_Limit(j))
                r = WritePrivateProfileString(AxisStr, "PLUS_Limit", Content, DesFile)
                Content = CStr(NEG_Limit(j))
                r = WritePrivateProfileString(AxisStr, "NEG_Limit", Content, DesFile)
                Content = CStr(FA_Speed(j))
                r = WritePrivateProfileString(AxisStr, "FA_Speed", Content, DesFile)

                Content = CStr(sd_mode(j))
                r = WritePrivateProfileString(AxisStr, "SD_Mode", Content, DesFile)
                Content = CStr(sd_logic(j))
                r = WritePrivateProfileString(AxisStr, "SD_Logic", Content, DesFile)
                Content = CStr(sd_latch(j))
                r = WritePrivateProfileString(AxisStr, "SD_Latch", Content, DesFile)
                Content = CStr(SVON_logic(j))
                r = WritePrivateProfileString(AxisStr, "SVON_logic", Content, DesFile)
                Content = CStr(Limit_mode(j))
                r = WritePrivateProfileString(AxisStr, "Limit_mode", Content, DesFile)

            Next

        End If

    Next

    ' The second pass starts here: every following write goes to 8154MC.ini.
    DesFile = WinDir + "\8154MC.ini"

    ' The circular-move values are indexed by card number i, not by axis, because the form holds
    ' one circular-move setup per card.
    For i = 0 To MAX_CARDS_PCI_8154 - 1
        If CARDS_PCI_8154_Status(i) = True Then

            SelCardStr = "Card" + CStr(i)
            Content = CStr(Two_axis_circular_move_end_pos1(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_end_pos1", Content, DesFile)
            Content = CStr(Two_axis_circular_move_end_pos2(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_end_pos2", Content, DesFile)
            Content = CStr(Two_axis_circular_move_center_pos1(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_center_pos1", Content, DesFile)
            Content = CStr(Two_axis_circular_move_center_pos2(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_center_pos2", Content, DesFile)
            Content = CStr(Two_axis_circular_move_speed_min(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_speed_min", Content, DesFile)
            Content = CStr(Two_axis_circular_move_speed_max(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_speed_max", Content, DesFile)
            Content = CStr(Two_axis_circular_move_time_acc(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_time_acc", Content, DesFile)
            Content = CStr(Two_axis_circular_move_time_dec(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_time_dec", Content, DesFile)
            Content = CStr(Two_axis_circular_move_s_vsacc(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_s_vsacc", Content, DesFile)
            Content = CStr(Two_axis_circular_move_s_vsdec(i))
            r = WritePrivateProfileString(SelCardStr, "Two_axis_circular_move_s_vsdec", Content, DesFile)

            ' Same axis pairing as the first pass: card i writes Axis(4*i) and Axis(4*i+1).
            ' Home_mode is written here again, so both files carry the same value for each axis.
            For j = 4 * i To 4 * i + 1
                AxisStr = "Axis" + CStr(j)
                Content = CStr(int_factor(j))
                r = WritePrivateProfileString(AxisStr, "int_factor", Content, DesFile)
                Content = CStr(Soft_Limit_enable(j))
                r = WritePrivateProfileString(AxisStr, "Soft_Limit_enable", Content, DesFile)
                Content = CStr(Soft_Limit_mode(j))
                r = WritePrivateProfileString(AxisStr, "Soft_Limit_mode", Content, DesFile)
                Content = CStr(sd_enable(j))
                r = WritePrivateProfileString(AxisStr, "sd_enable", Content, DesFile)
                Content = CStr(Speed_range(j))
                r = WritePrivateProfileString(AxisStr, "Speed_range", Content, DesFile)
                Content = CStr(Single_axis_move_profile(j))
                r = WritePrivateProfileString(AxisStr, "Single_axis_move_profile", Content, DesFile)
                Content = CStr(Home_mode(j))
                r = WritePrivateProfileString(AxisStr, "Home_mode", Content, DesFile)
            Next

        End If

    Next

    ' The original cursor is put back only after the second file's loop completes.
    Cursor = OldCursor
End Sub

    ''' <summary>
    ''' Stores the edited X end position in the slot of the card selected as X (intChoiceCardNo1).
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        ' The handler goes on only while DefInstance.IsInitializing is True; otherwise it returns
        ' at once.
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        ' para_flag is 1 while Next_Card refreshes the boxes through DisplayData. Those
        ' programmatic Text assignments must not be written back into the arrays.
        If para_flag = 1 Then Exit Sub

        ' Only text that IsNumeric accepts is stored, converted with CDbl.
        If IsNumeric(Distance1.Text) Then
            Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)
        Else
            ' Putting back the stored value fires TextChanged again with numeric text, so the
            ' second pass stores the same value again. For example, typing "abc" over 100 restores
            ' "100".
            Distance1.Text = CStr(Two_axis_circular_move_end_pos1(intChoiceCardNo1))
        End If
        Exit Sub
' Any runtime error in the handler lands here. The array slot keeps its previous value and the box
' keeps the rejected text.
ErrHandler:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Uses intChoiceCardNo2, the card of the Y axis. Next_Card sets it equal to intChoiceCardNo1,
    ''' so both distance boxes address the same card's slots.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Distance2.Text) Then
            Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)
        Else
            Distance2.Text = CStr(Two_axis_circular_move_end_pos2(intChoiceCardNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Center X is stored per card in Two_axis_circular_move_center_pos1, following the same
    ''' accept-or-revert rule as the distance boxes.
    ''' </summary>
    Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Pos_Center_X.Text) Then
            Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)
        Else
            Pos_Center_X.Text = CStr(Two_axis_circular_move_center_pos1(intChoiceCardNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Center Y is indexed by the Y card number intChoiceCardNo2, like Distance2.
    ''' </summary>
    Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Pos_Center_Y.Text) Then
            Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)
        Else
            Pos_Center_Y.Text = CStr(Two_axis_circular_move_center_pos2(intChoiceCardNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The deceleration time is stored per card for the X card index. Non-numeric text is reverted
    ''' to the stored value.
    ''' </summary>
    Private Sub T_Tdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tdec.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Tdec.Text) Then
            Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Tdec.Text)
        Else
            T_Tdec.Text = CStr(Two_axis_circular_move_time_dec(intChoiceCardNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The S-curve acceleration value is stored per card. The box is disabled while the selected
    ''' axis uses the T-curve profile.
    ''' </summary>
    Private Sub S_Sacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sacc.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Sacc.Text) Then
            Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Sacc.Text)
        Else
            S_Sacc.Text = CStr(Two_axis_circular_move_s_vsacc(intChoiceCardNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The S-curve deceleration value follows the same rules as S_Sacc.
    ''' </summary>
    Private Sub S_Sdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sdec.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler

        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Sdec.Text) Then
            Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Sdec.Text)
        Else
            S_Sdec.Text = CStr(Two_axis_circular_move_s_vsdec(intChoiceCardNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Choosing the T-curve stores profile 0 for the X axis only (intChoiceAxisNo1), and disables
    ''' the two S-curve boxes. The Y axis's profile entry is left unchanged.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 0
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
    ''' Choosing the S-curve stores profile 1 for the X axis and enables the S-curve boxes. This is
    ''' the value Save_Config54 writes as Single_axis_move_profile.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo1) = 1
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
    ''' srtDIR is 0 for clockwise. Only the button becoming checked writes, so the unchecking of the
    ''' paired button does not overwrite it.
    ''' </summary>
    Private Sub DIR_CW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CW.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            srtDIR = 0
        End If
    End Sub

    ''' <summary>
    ''' srtDIR is 1 for counter-clockwise; this mirrors DIR_CW.
    ''' </summary>
    Private Sub DIR_CCW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CCW.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            srtDIR = 1
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored values for the selected card and axis into the panel. Setting Text and
    ''' Checked fires the change handlers, so callers set para_flag to 1 first. Otherwise each box
    ''' would write its own value straight back.
    ''' </summary>
    Private Sub DisplayData()
        ' The two option buttons are set as opposites from the X axis's profile: nonzero checks
        ' the S-curve and zero checks the T-curve. The CheckedChanged handlers that may fire then
        ' store the same value and set the S-curve boxes' Enabled state.
        If Single_axis_move_profile(intChoiceAxisNo1) <> 0 Then Vel_T_Curve.Checked = False Else Vel_T_Curve.Checked = True
        If Single_axis_move_profile(intChoiceAxisNo1) <> 0 Then Vel_S_Curve.Checked = True Else Vel_S_Curve.Checked = False

        ' Str puts a leading space before non-negative numbers, for example " 100". IsNumeric
        ' still accepts that text.
        Distance1.Text = Str(Me.Two_axis_circular_move_end_pos1(intChoiceCardNo1))
        T_SVel.Text = Str(Me.Two_axis_circular_move_speed_min(intChoiceCardNo1))
        T_MVel.Text = Str(Me.Two_axis_circular_move_speed_max(intChoiceCardNo1))
        T_Tacc.Text = Str(Me.Two_axis_circular_move_time_acc(intChoiceCardNo1))
        T_Tdec.Text = Str(Me.Two_axis_circular_move_time_dec(intChoiceCardNo1))
        S_Sacc.Text = Str(Me.Two_axis_circular_move_s_vsacc(intChoiceCardNo1))
        S_Sdec.Text = Str(Me.Two_axis_circular_move_s_vsdec(intChoiceCardNo1))

        ' The Y-side boxes read with intChoiceCardNo2, while the rest read with intChoiceCardNo1.
        Distance2.Text = Str(Me.Two_axis_circular_move_end_pos2(intChoiceCardNo2))
        Pos_Center_X.Text = Str(Me.Two_axis_circular_move_center_pos1(intChoiceCardNo1))
        Pos_Center_Y.Text = Str(Me.Two_axis_circular_move_center_pos2(intChoiceCardNo2))
        ' The label shows the card and both axis numbers. Str puts a space before each axis
        ' number, for example ">> Card 1 : Axis  4 (X) , Axis  5 (Y)".
        Me.Jog_Axis_Lable.Text = ">> Card " + CStr(intChoiceCardNo1) + " : Axis " + Str(intChoiceAxisNo1) + " (X) , Axis " + Str(intChoiceAxisNo2) + " (Y)"

    End Sub

    ''' <summary>
    ''' Resetting PPdataCount makes the next plotted point start a fresh series after the scope is
    ''' emptied.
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
    ''' Advances the selection to the next axis pair. The edit handlers are kept silent during the
    ''' change by para_flag.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        If Not DefInstance.IsInitializing Then Exit Sub

        para_flag = 1
        ' The current X card and axis are copied into the fields that NextChoiceCardNo works from.
        ' The new choice is read back from them afterwards.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextChoiceCardNo(CARDS_PCI_8154_Status)

        ' If the new choice equals the pair's current Y axis, NextChoiceCardNo is called once more
        ' so the new X axis differs from the old Y axis.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            Call NextChoiceCardNo(CARDS_PCI_8154_Status)
        End If

        ' X gets the chosen axis and Y gets the next axis on the same card. For example, choosing
        ' axis 4 gives X = 4 and Y = 5, matching the 4*i and 4*i+1 pairs written by Save_Config54.
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        intChoiceCardNo2 = intChoiceCardNo
        intChoiceAxisNo2 = intChoiceAxisNo + 1

        Call DisplayData()
        ' para_flag is cleared only after DisplayData has finished, so user edits are stored again
        ' from here on.
        para_flag = 0

    End Sub

    ''' <summary>
    ''' bolInRWData stays True for the whole save, including while the confirmation box is open.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Save_Config54()
        ' The message lists both files written by Save_Config54. Only the first is prefixed with
        ' the WinDir path.
        MsgBox("Save to " + WinDir + "\8154.ini & 8154MC.ini")
        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Passes 0 to B_8154_set_command for both the X and Y axis, then clears the plot the same way
    ''' btnClearPlots does.
    ''' </summary>
    Private Sub C_Clear_Command_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear_Command.Click

        Call B_8154_set_command(CShort(intChoiceAxisNo1), 0)
        Call B_8154_set_command(CShort(intChoiceAxisNo2), 0)

        PPdataCount = 0
        Scope.ClearPlots()
    End Sub

    ''' <summary>
    ''' A right-click opens help text keyed by the control's own name. Other mouse buttons are
    ''' ignored.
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

    ''' <summary>
    ''' Same help lookup for the clockwise option, using the key "DIR_CW".
    ''' </summary>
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
    ''' Help for the start velocity box. T_SVel's value comes from Two_axis_circular_move_speed_min.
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

    ''' <summary>
    ''' Help for the circle-center X box, key "Pos_Center_X".
    ''' </summary>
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

    ''' <summary>
    ''' Help for the acceleration time box. Its stored value is Two_axis_circular_move_time_acc.
    ''' </summary>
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

    ''' <summary>
    ''' Help for the S-curve acceleration box. A disabled control does not raise mouse events, so no
    ''' help appears while the T-curve is chosen.
    ''' </summary>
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

    ''' <summary>
    ''' Help for the X end-position box, key "Distance1".
    ''' </summary>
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

    ''' <summary>
    ''' Uses the same help routine and the key "XY_Enlargement". No Handles clause ties this method
    ''' to a control event.
    ''' </summary>
    Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("XY_Enlargement")
        End If
    End Sub

End Class
