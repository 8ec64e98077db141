' Saves the per-card and per-axis motion settings held in shared arrays to two INI files. It also
' shows the chosen axis's single-axis move settings on this form and copies edits from the form's
' text boxes back into those arrays. Save_Config54 visits every card flagged present and writes
' that card's four axes. DisplayData loads the array entries at intChoiceAxisNo into the DBoolean
' controls, radio buttons and text boxes. Each TextChanged handler parses its box into the same
' array slot at intChoiceAxisNo, so the boxes show the current axis only after DisplayData has run
' for it.
Option Strict Off
Option Explicit On
Partial Friend Class Operate54
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes two INI files in the Windows directory. 8154.ini gets the version keys under System,
    ''' a FIRMWARE_Ver key for each present card and the signal settings for each axis. 8154MC.ini
    ''' gets the motion and move settings for each axis. WritePrivateProfileString creates missing
    ''' sections and keys and replaces existing values. Sections belonging to cards not flagged
    ''' present are left as they were.
    ''' </summary>
    Sub Save_Config54()
        ' The cursor in use on entry is kept so it can be put back after both files are written.
        Dim SavedCursor As System.Windows.Forms.Cursor = Cursor
        Dim k As Integer
        Dim Firmware_Version As Integer
        Dim Driver_Version As Integer
        Dim DLL_Version As Integer
        Dim ret As Long
        Dim CardSection, KeyValue, AxisSection As String
        Dim i As Integer

        ' The wait cursor stays up for the whole run, which makes one API call per key.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is a shared field. It is set to the first file here and reassigned to the second
        ' file later, so after this method it names 8154MC.ini.
        DesFile = WinDir + "\8154.ini"

        ' The driver and DLL versions come from the chosen card; each present card's section
        ' below gets that card's own firmware number.
        PCI_8154.B_8154_get_version(intChoiceCardNo, Firmware_Version, Driver_Version, DLL_Version)

        ' ret receives each call's result and is not examined afterwards. The numeric versions
        ' below go through CStr first because the API takes strings.
        ret = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)

        KeyValue = CStr(Driver_Version)
        ret = WritePrivateProfileString("System", "DRVIER_Ver", KeyValue, DesFile)

        KeyValue = CStr(DLL_Version)
        ret = WritePrivateProfileString("System", "DLL_Ver", KeyValue, DesFile)

        ' Only cards whose CARDS_PCI_8154_Status entry is true get a section. MAX_CARDS_PCI_8154
        ' bounds the card index.
        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) Then

                CardSection = "Card" + CStr(i)

                ' This call reuses all three version variables. Driver_Version and DLL_Version are
                ' overwritten here, but they were already saved above, so only the firmware number
                ' is used from this call.
                PCI_8154.B_8154_get_version(i, Firmware_Version, Driver_Version, DLL_Version)
                KeyValue = CStr(Firmware_Version)
                ret = WritePrivateProfileString(CardSection, "FIRMWARE_Ver", KeyValue, DesFile)

                ' Each card owns four consecutive axis numbers: card i covers 4*i through 4*i+3,
                ' so card 2 writes sections Axis8 to Axis11. The per-axis arrays therefore need at
                ' least 4*MAX_CARDS_PCI_8154 entries.
                For k = 4 * i To 4 * i + 3

                    AxisSection = "Axis" + CStr(k)

                    ' Each key takes its value from the array slot of the same axis. The section
                    ' and key names form the file's layout, so renaming one here leaves values
                    ' saved under the old name in place in existing files.
                    KeyValue = CStr(alm_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "ALM_logic", KeyValue, DesFile)

                    KeyValue = CStr(alm_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "ALM_Mode", KeyValue, DesFile)

                    KeyValue = CStr(inp_enable(k))
                    ret = WritePrivateProfileString(AxisSection, "INP_Enable", KeyValue, DesFile)

                    KeyValue = CStr(inp_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "INP_Logic", KeyValue, DesFile)

                    KeyValue = CStr(LIMIT_Logic(k))
                    ret = WritePrivateProfileString(AxisSection, "LIMIT_Logic", KeyValue, DesFile)

                    KeyValue = CStr(pcs_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "PCS_Logic", KeyValue, DesFile)

                    KeyValue = CStr(ltc_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "LTC_Logic", KeyValue, DesFile)

                    KeyValue = CStr(erc_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "ERC_Logic", KeyValue, DesFile)

                    KeyValue = CStr(ERC_Pulse_Width(k))
                    ret = WritePrivateProfileString(AxisSection, "ERC_Pulse_Width", KeyValue, DesFile)

                    KeyValue = CStr(erc_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "ERC_Mode", KeyValue, DesFile)

                    KeyValue = CStr(PLS_Iptmode(k))
                    ret = WritePrivateProfileString(AxisSection, "PLS_Iptmode", KeyValue, DesFile)

                    KeyValue = CStr(PLS_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "PLS_logic", KeyValue, DesFile)

                    KeyValue = CStr(PLS_outmode(k))
                    ret = WritePrivateProfileString(AxisSection, "PLS_outmode", KeyValue, DesFile)

                    KeyValue = CStr(move_ratio(k))
                    ret = WritePrivateProfileString(AxisSection, "Move_Ratio", KeyValue, DesFile)

                    KeyValue = CStr(ltc_src(k))
                    ret = WritePrivateProfileString(AxisSection, "LTC_Src", KeyValue, DesFile)

                    KeyValue = CStr(Feedback_Src(k))
                    ret = WritePrivateProfileString(AxisSection, "Feedback_Src", KeyValue, DesFile)

                    ' Home_mode is also written to the second file, under the same Axis section
                    ' name there.
                    KeyValue = CStr(Home_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Home_mode", KeyValue, DesFile)

                    KeyValue = CStr(org_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "ORG_Logic", KeyValue, DesFile)

                    KeyValue = CStr(ez_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "EZ_Logic", KeyValue, DesFile)

                    KeyValue = CStr(ez_count(k))
                    ret = WritePrivateProfileString(AxisSection, "EZ_Count", KeyValue, DesFile)

                    KeyValue = CStr(ERC_Out(k))
                    ret = WritePrivateProfileString(AxisSection, "ERC_Out", KeyValue, DesFile)

                    KeyValue = CStr(PLUS_Limit(k))
                    ret = WritePrivateProfileString(AxisSection, "PLUS_Limit", KeyValue, DesFile)

                    KeyValue = CStr(NEG_Limit(k))
                    ret = WritePrivateProfileString(AxisSection, "NEG_Limit", KeyValue, DesFile)

                    KeyValue = CStr(FA_Speed(k))
                    ret = WritePrivateProfileString(AxisSection, "FA_Speed", KeyValue, DesFile)

                    KeyValue = CStr(sd_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "SD_Mode", KeyValue, DesFile)

                    KeyValue = CStr(sd_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "SD_Logic", KeyValue, DesFile)

                    KeyValue = CStr(sd_latch(k))
                    ret = WritePrivateProfileString(AxisSection, "SD_Latch", KeyValue, DesFile)

                    KeyValue = CStr(SVON_logic(k))
                    ret = WritePrivateProfileString(AxisSection, "SVON_logic", KeyValue, DesFile)

                    KeyValue = CStr(Limit_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Limit_mode", KeyValue, DesFile)

                Next k

            End If
        Next i


        ' The second file uses the same card filter and the same four-axes-per-card numbering, but
        ' a different set of keys.
        DesFile = WinDir + "\8154MC.ini"

        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) Then
                CardSection = "Card" + CStr(i)


                For k = 4 * i To 4 * i + 3

                    AxisSection = "Axis" + CStr(k)

                    KeyValue = CStr(int_factor(k))
                    ret = WritePrivateProfileString(AxisSection, "int_factor", KeyValue, DesFile)

                    KeyValue = CStr(Soft_Limit_enable(k))
                    ret = WritePrivateProfileString(AxisSection, "Soft_Limit_enable", KeyValue, DesFile)

                    KeyValue = CStr(Soft_Limit_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Soft_Limit_mode", KeyValue, DesFile)

                    KeyValue = CStr(sd_enable(k))
                    ret = WritePrivateProfileString(AxisSection, "sd_enable", KeyValue, DesFile)

                    KeyValue = CStr(Speed_range(k))
                    ret = WritePrivateProfileString(AxisSection, "Speed_range", KeyValue, DesFile)

                    KeyValue = CStr(Fix_speed_flag(k))
                    ret = WritePrivateProfileString(AxisSection, "Fix_speed_flag", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_profile(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_profile", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_mode", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_repeat_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_repeat_mode", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_position_abs1(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_position_abs1", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_position_abs2(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_position_abs2", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_position_rel(k))
                    ret = WritePrivateProfileString(AxisSection, " Single_axis_move_position_rel", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_speed_min(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_speed_min", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_speed_max(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_speed_max", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_time_acc(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_time_acc", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_time_dec(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_time_dec", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_s_vsacc(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_s_vsacc", KeyValue, DesFile)

                    KeyValue = CStr(Single_axis_move_s_vsdec(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_s_vsdec", KeyValue, DesFile)

                    ' The delay is saved in the units it is stored in. The Move_Delay box shows
                    ' that value divided by 1000.
                    KeyValue = CStr(Single_axis_move_delay(k))
                    ret = WritePrivateProfileString(AxisSection, "Single_axis_move_delay", KeyValue, DesFile)

                    KeyValue = CStr(Manual_Pulser_move_input_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Manual_Pulser_move_input_mode", KeyValue, DesFile)

                    KeyValue = CStr(Manual_Pulser_move_input_inverse(k))
                    ret = WritePrivateProfileString(AxisSection, "Manual_Pulser_move_input_inverse", KeyValue, DesFile)

                    KeyValue = CStr(Home_mode(k))
                    ret = WritePrivateProfileString(AxisSection, "Home_mode", KeyValue, DesFile)

                Next k


            End If

        Next i

        ' Puts back the cursor saved on entry.
        Cursor = SavedCursor

    End Sub
    ''' <summary>
    ''' Loads the chosen axis's settings into the form. DBoolean1 serves as a five-position mode
    ''' selector: its states 0 to 4 correspond to Single_axis_move_mode 4 down to 0. The mode is
    ''' then read back from those states so the Play_Key captions and CMD_Speed_Profile match it.
    ''' </summary>
    Private Sub DisplayData()


        ' All four DBoolean controls receive the same InternalTest call before any state is set on
        ' them.
        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)

        ' Mode m selects state 4-m, so mode 4 gives state 0 (home) and mode 0 gives state 4
        ' (absolute). A stored mode outside 0 to 4 matches no case, and DBoolean1 keeps whatever
        ' states it already had.
        Select Case 4 - Single_axis_move_mode(intChoiceAxisNo)
            Case 0
                DBoolean1.SetState(0, True)
                ' Every case applies the same DBoolean2 settings; only the state index passed to
                ' DBoolean1 differs. The same settings are applied once more after the If chain
                ' below.
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
            Case 1
                DBoolean1.SetState(1, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
            Case 2
                DBoolean1.SetState(2, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)

            Case 3
                DBoolean1.SetState(3, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)

            Case 4
                DBoolean1.SetState(4, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)

        End Select

        Dim homeOn, pulserOn, velocityOn, relativeOn, absoluteOn As Boolean

        ' The states are read back in the order the Select used, so state index s stands for mode
        ' 4-s.
        homeOn = DBoolean1.GetState(0)
        pulserOn = DBoolean1.GetState(1)
        velocityOn = DBoolean1.GetState(2)
        relativeOn = DBoolean1.GetState(3)
        absoluteOn = DBoolean1.GetState(4)

        ' Each branch requires exactly one state to be on. If none or several are on, no branch
        ' runs, and the mode, captions and CMD_Speed_Profile keep their previous values. Example:
        ' a stored mode of 1 selects state 3, so relativeOn alone is true. The fourth branch then
        ' stores 1 again, sets the forward and backward captions and enables CMD_Speed_Profile.
        If homeOn = True And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = False Then
            Play_Key2.Text = "Home Move"
            Play_Key1.Text = "Home Move"
            Single_axis_move_mode(intChoiceAxisNo) = 4
            CMD_Speed_Profile.Enabled = False

        ElseIf homeOn = False And pulserOn = True And velocityOn = False And relativeOn = False And absoluteOn = False Then
            ' The pulser branch does not touch Play_Key1 or Play_Key2, so they keep the captions
            ' they had before.
            Single_axis_move_mode(intChoiceAxisNo) = 3
            CMD_Speed_Profile.Enabled = False

        ElseIf homeOn = False And pulserOn = False And velocityOn = True And relativeOn = False And absoluteOn = False Then
            Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            CMD_Speed_Profile.Enabled = False

        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = True And absoluteOn = False Then
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
            ' Only the relative and absolute branches enable CMD_Speed_Profile. The home, pulser
            ' and velocity branches disable it.
            CMD_Speed_Profile.Enabled = True
        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = True Then
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
            CMD_Speed_Profile.Enabled = True

        End If
        DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl

        DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
        DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)

        DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
        DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)

        ' Each pair of radio buttons is set from one stored value. Any nonzero value checks the _1
        ' button and zero checks the _0 button.
        grp_Single_axis_move_repeat_mode_1.Checked = (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)
        grp_Single_axis_move_repeat_mode_0.Checked = Not (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)

        grp_Single_axis_move_profile_1.Checked = (Single_axis_move_profile(intChoiceAxisNo) <> 0)
        grp_Single_axis_move_profile_0.Checked = Not (Single_axis_move_profile(intChoiceAxisNo) <> 0)

        grp_SVON_logic_1.Checked = (SVON_logic(intChoiceAxisNo) <> 0)
        grp_SVON_logic_0.Checked = Not (SVON_logic(intChoiceAxisNo) <> 0)

        ' Str puts a leading space before non-negative numbers. Assigning Text raises the box's
        ' TextChanged handler, which, subject to its guards, parses the text back into the same
        ' slot.
        Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
        Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))

        Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))

        Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
        Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))

        T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
        T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))

        S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
        S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))

        ' The delay is stored multiplied by 1000 and shown divided by 1000, so a stored 1500
        ' appears as 1.5.
        Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)

        ' Option Strict Off lets the FA_Speed value be assigned to Text through an implicit
        ' conversion.
        Set_FA_Speed.Text = (FA_Speed(intChoiceAxisNo))

        ' A profile value of 0 disables the S_Acceleration and S_Deceleration boxes; any other
        ' value enables them.
        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        Else
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If

        ' States 0 and 1 of DBoolean2 are cleared on every display, whatever the stored mode is.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)


        ' Str adds a leading space to the number, so the label shows two spaces before a
        ' non-negative card or axis number.
        Operate_Card_Label.Text = "Card no : Card " + Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis no : Axis " + Str(intChoiceAxisNo)

    End Sub


    ''' <summary>
    ''' Copies a numeric entry into Single_axis_move_position_abs1 for the chosen axis. Non-numeric
    ''' text, including an empty box, is replaced by the stored value. That assignment raises this
    ''' handler again with numeric text, which stores the same value back.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error past this point ends at the same message and leaves the slot
        ' unchanged. That includes a conversion CDbl cannot complete or an axis index outside the
        ' array.
        On Error GoTo err_ndow

        ' While para_flag is 1, the box's text can change without touching the stored value.
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Position1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            ' Option Strict Off converts the Double back to text implicitly here.
            Position1.Text = Single_axis_move_position_abs1(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern as Position1, writing Single_axis_move_position_abs2. An invalid entry is
    ''' reverted to that array's value for the chosen axis.
    ''' </summary>
    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Position2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)
        Else
            Position2.Text = Single_axis_move_position_abs2(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing the relative distance into Single_axis_move_position_rel for the
    ''' chosen axis.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Distance.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            Distance.Text = Single_axis_move_position_rel(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_speed_min. Nothing here compares it with the maximum
    ''' velocity.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Start_Velocity.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)
        Else
            Start_Velocity.Text = Single_axis_move_speed_min(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_speed_max. Nothing here compares it with the start
    ''' velocity.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Maximum_Velocity.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)
        Else
            Maximum_Velocity.Text = Single_axis_move_speed_max(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_time_acc. Any numeric value is accepted, including
    ''' zero or a negative number.
    ''' </summary>
    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Acceleration.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)
        Else
            T_Acceleration.Text = Single_axis_move_time_acc(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_time_dec. Any numeric value is accepted, including
    ''' zero or a negative number.
    ''' </summary>
    Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Deceleration.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)
        Else
            T_Deceleration.Text = Single_axis_move_time_dec(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_s_vsacc. The box still accepts edits through this
    ''' handler even while DisplayData has it disabled.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)
        Else
            S_Acceleration.Text = Single_axis_move_s_vsacc(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern, writing Single_axis_move_s_vsdec. The same note about the disabled state
    ''' applies.
    ''' </summary>
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Deceleration.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)
        Else
            S_Deceleration.Text = Single_axis_move_s_vsdec(intChoiceAxisNo)
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Unlike the other boxes, this one is scaled, using the same factor DisplayData uses. The
    ''' entry is multiplied by 1000 before it is stored, so typing 0.25 stores 250. A rejected entry
    ''' is restored as the stored value divided by 1000.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_ndow

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay.Text) Then
            Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000
        Else
            ' The restored text is numeric, so the handler raised again by this assignment
            ' multiplies it by 1000 and stores the original value back.
            Move_Delay.Text = Single_axis_move_delay(intChoiceAxisNo) / 1000
        End If

        Exit Sub

err_ndow:
        MsgBox("Float Number required ")

    End Sub



End Class
