' Keeps the two-axis circular-move form's settings in step with the arrays it edits, saves them to
' two INI files in the Windows folder, and offers help and plot-clearing actions. Save_Config02
' writes per-card and per-axis sections for every card flagged present, first to 8102.ini and then
' to 8102MC.ini. The TextChanged and CheckedChanged handlers copy edits into arrays indexed by
' intChoiceCardNo1, intChoiceCardNo2 or intChoiceAxisNo1. Next_Card_Click changes those indices
' and calls DisplayData to refill the controls. While it does this, para_flag is 1, which makes
' the text handlers return before storing anything.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports MotionCreatorPro

Partial Friend Class TwoDMotion02
    Inherits System.Windows.Forms.Form

    '**********************************************
    '* Save config data to Ini file
    '**********************************************

    Public Sub Save_Config02()
        Dim Value, CardN As String
        Dim Result As Long
        Dim I, J As Integer
        Dim FIRMWARE_Ver, DRVIER_Ver, DLL_Ver As Integer
        Dim Hold_Cursor As System.Windows.Forms.Cursor

        ' The current cursor is kept so it can be put back at the end, after the wait cursor has
        ' shown during the many file writes.
        Hold_Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        '////// /////////////////////////////////
        '//////   Initializing registry file.
        '////// ///////////////////////////////// 
        DesFile = WinDir & "\8102.ini"

        ' The driver and DLL versions are read from the card in intChoiceCardNo. Each present
        ' card's section below gets the FIRMWARE_Ver read from that card.
        B_8102_get_version(intChoiceCardNo, FIRMWARE_Ver, DRVIER_Ver, DLL_Ver)
        ' DLL Version Control
        Result = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
        ' The System keys are written before the card loop because each B_8102_get_version call
        ' inside the loop overwrites DRVIER_Ver and DLL_Ver.
        Value = CStr(DRVIER_Ver)
        Result = WritePrivateProfileString("System", "DRVIER_Ver", Value, DesFile)
        Value = CStr(DLL_Ver)
        Result = WritePrivateProfileString("System", "DLL_Ver", Value, DesFile)
        ' Scan every card & write to registry
        For I = 0 To (MAX_CARDS_PCI_8102 - 1)
            ' Only cards whose CARDS_PCI_8102_Status entry is True get sections. The same test is
            ' used for the second file further down.
            If (CARDS_PCI_8102_Status(I) = True) Then
                CardN = "Card" & I
                B_8102_get_version(I, FIRMWARE_Ver, DRVIER_Ver, DLL_Ver)
                Value = CStr(FIRMWARE_Ver)
                Result = WritePrivateProfileString(CardN, "FIRMWARE_Ver", Value, DesFile)
                Value = CStr(PIN23(I))
                Result = WritePrivateProfileString(CardN, "PIN23", Value, DesFile)
                Value = CStr(PIN57(I))
                Result = WritePrivateProfileString(CardN, "PIN57", Value, DesFile)

                For J = (2 * I) To ((2 * I) + 1)
                    CardN = "Axis" & J
                    Value = CStr(alm_logic(J))
                    Result = WritePrivateProfileString(CardN, "ALM_logic", Value, DesFile)
                    Value = CStr(alm_mode(J))
                    Result = WritePrivateProfileString(CardN, "ALM_Mode", Value, DesFile)
                    Value = CStr(inp_enable(J))
                    Result = WritePrivateProfileString(CardN, "INP_Enable", Value, DesFile)
                    Value = CStr(inp_logic(J))
                    Result = WritePrivateProfileString(CardN, "INP_Logic", Value, DesFile)
                    Value = CStr(LIMIT_Logic(J))
                    Result = WritePrivateProfileString(CardN, "LIMIT_Logic", Value, DesFile)
                    Value = CStr(pcs_logic(J))
                    Result = WritePrivateProfileString(CardN, "PCS_Logic", Value, DesFile)
                    Value = CStr(ltc_logic(J))
                    Result = WritePrivateProfileString(CardN, "LTC_Logic", Value, DesFile)
                    Value = CStr(erc_logic(J))
                    Result = WritePrivateProfileString(CardN, "ERC_Logic", Value, DesFile)
                    Value = CStr(ERC_Pulse_Width(J))
                    Result = WritePrivateProfileString(CardN, "ERC_Pulse_Width", Value, DesFile)
                    Value = CStr(PLS_Iptmode(J))
                    Result = WritePrivateProfileString(CardN, "PLS_Iptmode", Value, DesFile)
                    Value = CStr(PLS_logic(J))
                    Result = WritePrivateProfileString(CardN, "PLS_logic", Value, DesFile)
                    Value = CStr(PLS_outmode(J))
                    Result = WritePrivateProfileString(CardN, "PLS_outmode", Value, DesFile)
                    Value = CStr(move_ratio(J))
                    Result = WritePrivateProfileString(CardN, "Move_Ratio", Value, DesFile)
                    Value = CStr(ltc_src(J))
                    Result = WritePrivateProfileString(CardN, "LTC_Src", Value, DesFile)
                    Value = CStr(Feedback_Src(J))
                    Result = WritePrivateProfileString(CardN, "Feedback_Src", Value, DesFile)
                    ' Home_mode is written here and again into 8102MC.ini further down, so both
                    ' files hold the same value for each axis.
                    Value = CStr(Home_mode(J))
                    Result = WritePrivateProfileString(CardN, "Home_mode", Value, DesFile)
                    Value = CStr(org_logic(J))
                    Result = WritePrivateProfileString(CardN, "ORG_Logic", Value, DesFile)
                    Value = CStr(ez_logic(J))
                    Result = WritePrivateProfileString(CardN, "EZ_Logic", Value, DesFile)
                    Value = CStr(ez_count(J))
                    Result = WritePrivateProfileString(CardN, "EZ_Count", Value, DesFile)
                    Value = CStr(ERC_Out(J))
                    Result = WritePrivateProfileString(CardN, "ERC_Out", Value, DesFile)
                    Value = CStr(PLUS_Limit(J))
                    Result = WritePrivateProfileString(CardN, "PLUS_Limit", Value, DesFile)
                    Value = CStr(NEG_Limit(J))
                    Result = WritePrivateProfileString(CardN, "NEG_Limit", Value, DesFile)
                    Value = CStr(FA_Speed(J))
                    Result = WritePrivateProfileString(CardN, "FA_Speed", Value, DesFile)
                    Value = CStr(sd_mode(J))
                    Result = WritePrivateProfileString(CardN, "SD_Mode", Value, DesFile)
                    Value = CStr(sd_logic(J))
                    Result = WritePrivateProfileString(CardN, "SD_Logic", Value, DesFile)
                    Value = CStr(sd_latch(J))
                    Result = WritePrivateProfileString(CardN, "SD_Latch", Value, DesFile)
                    Value = CStr(Limit_mode(J))
                    Result = WritePrivateProfileString(CardN, "Limit_mode", Value, DesFile)
                Next
            End If
        Next I
        '////// /////////////////////////////////
        '//////   Initializing registry file.
        '////// ///////////////////////////////// 
        DesFile = WinDir & "\8102MC.ini"

        ' Scan every card & write to registry
        For I = 0 To (MAX_CARDS_PCI_8102 - 1)
            If (CARDS_PCI_8102_Status(I) = True) Then

                ' The second file holds the circular-move parameters, which are indexed by card
                ' number, followed by motion-profile settings for each of the card's two axes.
                CardN = "Card" & I
                Value = CStr(Two_axis_circular_move_end_pos1(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_end_pos1", Value, DesFile)
                Value = CStr(Two_axis_circular_move_end_pos2(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_end_pos2", Value, DesFile)
                Value = CStr(Two_axis_circular_move_center_pos1(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_center_pos1", Value, DesFile)
                Value = CStr(Two_axis_circular_move_center_pos2(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_center_pos2", Value, DesFile)
                Value = CStr(Two_axis_circular_move_speed_min(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_speed_min", Value, DesFile)
                Value = CStr(Two_axis_circular_move_speed_max(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_speed_max", Value, DesFile)
                Value = CStr(Two_axis_circular_move_time_acc(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_time_acc", Value, DesFile)
                Value = CStr(Two_axis_circular_move_time_dec(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_time_dec", Value, DesFile)
                Value = CStr(Two_axis_circular_move_s_vsacc(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_s_vsacc", Value, DesFile)
                Value = CStr(Two_axis_circular_move_s_vsdec(I))
                Result = WritePrivateProfileString(CardN, "Two_axis_circular_move_s_vsdec", Value, DesFile)
                For J = (2 * I) To ((2 * I) + 1)
                    CardN = "Axis" & J
                    Value = CStr(int_factor(J))
                    Result = WritePrivateProfileString(CardN, "int_factor", Value, DesFile)
                    Value = CStr(Soft_Limit_enable(J))
                    Result = WritePrivateProfileString(CardN, "Soft_Limit_enable", Value, DesFile)
                    Value = CStr(Soft_Limit_mode(J))
                    Result = WritePrivateProfileString(CardN, "Soft_Limit_mode", Value, DesFile)
                    Value = CStr(sd_enable(J))
                    Result = WritePrivateProfileString(CardN, "sd_enable", Value, DesFile)
                    Value = CStr(Speed_range(J))
                    Result = WritePrivateProfileString(CardN, "Speed_range", Value, DesFile)
                    Value = CStr(Single_axis_move_profile(J))
                    Result = WritePrivateProfileString(CardN, "Single_axis_move_profile", Value, DesFile)
                    Value = CStr(Home_mode(J))
                    Result = WritePrivateProfileString(CardN, "Home_mode", Value, DesFile)

                Next
            End If
        Next I
        ' The cursor saved at the start is put back once both files are written.
        Me.Cursor = Hold_Cursor
    End Sub

    ''' <summary>
    ''' Stores a new X end position for the circular move. It runs on every text change, including
    ''' changes made in code by DisplayData.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        ' The plot is cleared once 2000 points have been collected. This check runs before the
        ' IsInitializing and para_flag tests, so even text set in code can clear the scope.
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        ' All edits are ignored unless DefInstance.IsInitializing is True. The same gate is used
        ' by every handler in this form.
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            ' Next_Card_Click sets para_flag to 1 while DisplayData rewrites the boxes. This
            ' return stops those writes from being stored back into the arrays.
            If para_flag = 1 Then Return

            ' Numeric text is stored as a Double. Other text is replaced with the stored value,
            ' which fires this handler again. For example, typing "12a" when 100 is stored puts
            ' back " 100", which passes IsNumeric and stores 100 again.
            If IsNumeric(Distance1.Text) Then
                Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)
            Else
                Distance1.Text = CStr(Two_axis_circular_move_end_pos1(intChoiceCardNo1))
            End If
            Exit Sub
' This is reached if a conversion raises an error. The stored value is then left unchanged.
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Distance1, but this Y end position is indexed by intChoiceCardNo2 rather
    ''' than intChoiceCardNo1.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            If IsNumeric(Distance2.Text) Then
                ' Next_Card_Click sets intChoiceCardNo2 equal to intChoiceCardNo1, so after a card
                ' change both end positions address the same card entry.
                Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)
            Else
                Distance2.Text = CStr(Two_axis_circular_move_end_pos2(intChoiceCardNo2))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the X coordinate of the arc centre for card intChoiceCardNo1, using the same
    ''' revert-on-bad-text rule as the end positions.
    ''' </summary>
    Private Sub Pos_Center_X_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_X.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            'Center
            If IsNumeric(Pos_Center_X.Text) Then
                Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)
            Else
                Pos_Center_X.Text = CStr(Two_axis_circular_move_center_pos1(intChoiceCardNo1))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the Y coordinate of the arc centre, indexed by intChoiceCardNo2 like Distance2.
    ''' </summary>
    Private Sub Pos_Center_Y_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Center_Y.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            'Center
            If IsNumeric(Pos_Center_Y.Text) Then
                Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)
            Else
                Pos_Center_Y.Text = CStr(Two_axis_circular_move_center_pos2(intChoiceCardNo2))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the deceleration time for the circular move on card intChoiceCardNo1.
    ''' </summary>
    Private Sub T_Tdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Tdec.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            If IsNumeric(T_Tdec.Text) Then
                Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Tdec.Text)
            Else
                T_Tdec.Text = CStr(Two_axis_circular_move_time_dec(intChoiceCardNo1))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the S-curve acceleration value. The box is only enabled when the S-curve profile is
    ''' selected.
    ''' </summary>
    Private Sub S_Sacc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sacc.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            If IsNumeric(S_Sacc.Text) Then
                Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Sacc.Text)
            Else
                S_Sacc.Text = CStr(Two_axis_circular_move_s_vsacc(intChoiceCardNo1))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' Stores the S-curve deceleration value, indexed by card like S_Sacc.
    ''' </summary>
    Private Sub S_Sdec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Sdec.TextChanged
        If (PPdataCount >= 2000) Then btnClearPlots_Click(btnClearPlots, New System.EventArgs())
        If DefInstance.IsInitializing Then
            On Error GoTo ErrHandler

            If para_flag = 1 Then Return

            If IsNumeric(S_Sdec.Text) Then
                Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Sdec.Text)
            Else
                S_Sdec.Text = CStr(Two_axis_circular_move_s_vsdec(intChoiceCardNo1))
            End If
            Exit Sub
ErrHandler:
            MsgBox("Float Number required ")
        End If
    End Sub

    ''' <summary>
    ''' The profile is stored per axis, at intChoiceAxisNo1, while the S-curve values are stored per
    ''' card.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If DefInstance.IsInitializing Then
            ' Option Strict Off allows the late-bound Checked call on the Object sender. Radio
            ' buttons also raise this event when they become unchecked, so this test limits the
            ' action to the button that was just selected.
            If eventSender.Checked Then
                Single_axis_move_profile(intChoiceAxisNo1) = 0
                ' The profile was just set to 0, so this always takes the first branch and
                ' disables both S-curve boxes.
                If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
                    S_Sacc.Enabled = False
                    S_Sdec.Enabled = False
                Else
                    S_Sacc.Enabled = True
                    S_Sdec.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting S-curve stores profile 1 for the X axis. The test that follows then always enables
    ''' the two S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If DefInstance.IsInitializing Then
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
        End If
    End Sub

    ''' <summary>
    ''' srtDIR is 0 for clockwise. The CCW handler sets it to 1. DisplayData does not set these
    ''' buttons, so they keep their last state when the card changes.
    ''' </summary>
    Private Sub DIR_CW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CW.CheckedChanged
        If DefInstance.IsInitializing Then
            If eventSender.Checked Then
                srtDIR = 0
            End If
        End If
    End Sub

    Private Sub DIR_CCW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CCW.CheckedChanged
        If DefInstance.IsInitializing Then
            If eventSender.Checked Then
                srtDIR = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the arrays for the current selection. Setting the radio buttons
    ''' raises their CheckedChanged handlers, which store the same profile value and set the S-curve
    ''' boxes' enabled state to match.
    ''' </summary>
    Private Sub DisplayData()
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
            Vel_T_Curve.Checked = True
            Vel_S_Curve.Checked = False
        Else
            Vel_T_Curve.Checked = False
            Vel_S_Curve.Checked = True
        End If
        ' Str puts a leading space before non-negative numbers, so 100 shows as " 100". IsNumeric
        ' still accepts that text if the TextChanged handler stores it.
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
        ' Str also pads the axis numbers. Card 0 with axes 0 and 1 shows as ">> Card 0 : Axis  0
        ' (X) , Axis  1 (Y)".
        Jog_Axis_Lable.Text = ">> Card " & CStr(intChoiceCardNo1) & " : Axis " & Str(intChoiceAxisNo1) & " (X) , Axis " & Str(intChoiceAxisNo2) & " (Y)"
    End Sub

#Region "Function Name -- XY_Scope block"

    ''' <summary>
    ''' Resets the point counter together with the scope. The text handlers call this directly once
    ''' the counter reaches 2000.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        PPdataCount = 0
        Scope.ClearPlots()
    End Sub

    ''' <summary>
    ''' bolInRWData is set and cleared with nothing in between, so it is False when the method
    ''' returns.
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
    ''' Moves the X/Y pair to the next selection chosen by NextChoiceCardNo. The code reads
    ''' intChoiceCardNo and intChoiceAxisNo after each call, so it relies on that call having
    ''' updated them.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        If DefInstance.IsInitializing Then
            ' This blocks the TextChanged handlers from storing values while DisplayData refills
            ' the boxes. It is cleared again once the refill is done.
            para_flag = 1
            intChoiceCardNo = intChoiceCardNo1
            intChoiceAxisNo = intChoiceAxisNo1
            NextChoiceCardNo(CARDS_PCI_8102_Status)
            ' If the first step lands on the current Y axis, a second step is taken so the new X
            ' axis differs from the old Y axis.
            If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
                NextChoiceCardNo(CARDS_PCI_8102_Status)
            End If
            intChoiceCardNo1 = intChoiceCardNo
            intChoiceAxisNo1 = intChoiceAxisNo

            intChoiceCardNo2 = intChoiceCardNo
            ' Y is always the axis after X on the same card. For example, if X becomes axis 2, Y
            ' becomes axis 3.
            intChoiceAxisNo2 = intChoiceAxisNo + 1

            DisplayData()
            para_flag = 0
        End If
    End Sub

    ''' <summary>
    ''' bolInRWData stays True for the whole save and the message box that follows, then goes back
    ''' to False.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Save_Config02()
        MsgBox("Save to " & WinDir & "\8102.ini & 8102MC.ini")
        bolInRWData = False
    End Sub

#End Region


    ''' <summary>
    ''' Sets the command value of both selected axes to 0, then clears the plot in the same way as
    ''' btnClearPlots.
    ''' </summary>
    Private Sub C_Clear_Command_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C_Clear_Command.Click
        B_8102_set_command(CShort(intChoiceAxisNo1), 0)
        B_8102_set_command(CShort(intChoiceAxisNo2), 0)
        PPdataCount = 0
        Scope.ClearPlots()
    End Sub

    ''' <summary>
    ''' A right-click opens the help text keyed by the control's name. Every MouseDown handler below
    ''' follows this pattern and, like the edit handlers, acts only while DefInstance.IsInitializing
    ''' is True.
    ''' </summary>
    Private Sub Vel_T_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Vel_T_Curve")
            End If
        End If
    End Sub

    Private Sub Vel_S_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Vel_S_Curve")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the clockwise direction button. The matching CCW handler below uses the key
    ''' "DIR_CCW".
    ''' </summary>
    Private Sub DIR_CW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CW.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("DIR_CW")
            End If
        End If
    End Sub

    Private Sub DIR_CCW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CCW.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("DIR_CCW")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the start-speed box. That value is displayed by DisplayData but no handler in
    ''' this form stores edits to it.
    ''' </summary>
    Private Sub T_SVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_SVel.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("T_SVel")
            End If
        End If
    End Sub

    Private Sub T_MVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_MVel.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("T_MVel")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the X centre box. The Y centre handler that follows uses the key
    ''' "Pos_Center_Y".
    ''' </summary>
    Private Sub Pos_Center_X_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_X.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Pos_Center_X")
            End If
        End If
    End Sub

    Private Sub Pos_Center_Y_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_Y.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Pos_Center_Y")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the acceleration time box, which DisplayData fills from
    ''' Two_axis_circular_move_time_acc.
    ''' </summary>
    Private Sub T_Tacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tacc.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("T_Tacc")
            End If
        End If
    End Sub

    Private Sub T_Tdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Tdec.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("T_Tdec")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the S-curve acceleration box. Right-clicking a disabled box raises no
    ''' MouseDown event, so this help only appears while S-curve is selected.
    ''' </summary>
    Private Sub S_Sacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sacc.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("S_Sacc")
            End If
        End If
    End Sub

    Private Sub S_Sdec_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Sdec.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("S_Sdec")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the X end position box. Distance2 below does the same for Y.
    ''' </summary>
    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Distance1")
            End If
        End If
    End Sub

    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Distance2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like XY_Enlargement_Click, this method has no Handles clause, so it runs only if it is
    ''' attached to an event by code elsewhere.
    ''' </summary>
    Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("XY_Enlargement")
            End If
        End If
    End Sub


End Class
