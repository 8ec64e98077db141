' Saves the per-axis settings of each card whose CARDS_PCI_8174_Status entry is set into two INI
' files under WinDir, and keeps the single-axis move page of this form in step with the shared
' per-axis arrays. Save_Config74 only reads those arrays, which are indexed by global axis number,
' and writes them out. DisplayData copies the chosen axis's values into the mode selector, radio
' buttons and text boxes, then writes the move mode back from the selector. The TextChanged
' handlers carry edited numbers back into the same arrays. intChoiceCardNo and intChoiceAxisNo
' pick the card and axis being shown and edited, and para_flag set to 1 mutes the handlers.
Option Strict Off
Option Explicit On
Partial Friend Class Operate74
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes two INI files one key at a time through WritePrivateProfileString. 8174.ini gets the
    ''' version numbers and the hardware signal settings, and 8174MC.ini gets the move parameters.
    ''' Cards whose status flag is off get no Card or Axis sections, so sections left over from an
    ''' earlier save stay in the files unchanged.
    ''' </summary>
    Sub Save_Config74()
        Dim Section, KeyName, KeyValue As String 'Section name
        Dim driver_ver, firmware_ver, dll_ver As Integer
        Dim i, j As Integer
        Dim ret As Long
        ' The current cursor is kept so the wait cursor shown during the many file writes can be
        ' swapped back at the end.
        Dim oldCursor As System.Windows.Forms.Cursor = Cursor
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' DesFile is a shared field that names the target file for every write below; it is
        ' pointed at the second file before the second loop begins.
        DesFile = WinDir & "\8174.ini"
        ' The driver and DLL versions are read from the chosen card. Each present card's
        ' section below gets its own firmware_ver.
        Call B_8174_get_version(intChoiceCardNo, firmware_ver, driver_ver, dll_ver)
        ' The System section holds the program version plus the driver and DLL versions read from
        ' the chosen card only.
        Section = "System"
        KeyName = "MOTIONCREATOR_Ver"
        KeyValue = MOTIONCREATOR_Ver
        ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
        ' KeyValue is a String, so with Option Strict Off the Integer version is turned into its
        ' decimal text on assignment; every array value below is turned into text the same way.
        KeyValue = driver_ver
        KeyName = "DRVIER_Ver"
        ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
        KeyValue = dll_ver
        KeyName = "DLL_Ver"
        ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)

        ' Cards are numbered from 0 to MAX_CARDS_PCI_8174 - 1, and the status array decides which
        ' of them get a section.
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(i) Then
                Section = "Card" & i
                ' Each present card is asked for its own firmware version, which is stored under
                ' that card's section rather than under System.
                Call B_8174_get_version(i, firmware_ver, driver_ver, dll_ver)
                KeyValue = firmware_ver
                KeyName = "FIRMWARE_Ver"
                ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                ' Each card owns four consecutive global axis numbers, so for card i = 1 the loop
                ' writes sections Axis4 through Axis7. Every per-axis array must therefore hold at
                ' least 4 * MAX_CARDS_PCI_8174 entries.
                For j = 4 * i To 4 * i + 3
                    Section = "Axis" & j
                    ' Each key in an Axis section is named after the setting whose array value it
                    ' stores. Reading code must use the same key spelling to find it.
                    KeyValue = alm_logic(j)
                    KeyName = "ALM_logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = alm_mode(j)
                    KeyName = "ALM_Mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = inp_enable(j)
                    KeyName = "INP_Enable"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = inp_logic(j)
                    KeyName = "INP_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = LIMIT_Logic(j)
                    KeyName = "LIMIT_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = pcs_logic(j)
                    KeyName = "PCS_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ltc_logic(j)
                    KeyName = "LTC_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = erc_logic(j)
                    KeyName = "ERC_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ERC_Pulse_Width(j)
                    KeyName = "ERC_Pulse_Width"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = erc_mode(j)
                    KeyName = "ERC_Mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = PLS_Iptmode(j)
                    KeyName = "PLS_Iptmode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = PLS_logic(j)
                    KeyName = "PLS_logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = PLS_outmode(j)
                    KeyName = "PLS_outmode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = move_ratio(j)
                    KeyName = "Move_Ratio"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ltc_src(j)
                    KeyName = "LTC_Src"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Feedback_Src(j)
                    KeyName = "Feedback_Src"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Home_mode(j)
                    KeyName = "Home_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = org_logic(j)
                    KeyName = "ORG_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ez_logic(j)
                    KeyName = "EZ_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ez_count(j)
                    KeyName = "EZ_Count"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = ERC_Out(j)
                    KeyName = "ERC_Out"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = PLUS_Limit(j)
                    KeyName = "PLUS_Limit"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = NEG_Limit(j)
                    KeyName = "NEG_Limit"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    ' FA_Speed is stored here alongside the signal settings. DisplayData shows the
                    ' chosen axis's value of it in Set_FA_Speed.
                    KeyValue = FA_Speed(j)
                    KeyName = "FA_Speed"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = sd_mode(j)
                    KeyName = "SD_Mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = sd_logic(j)
                    KeyName = "SD_Logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = sd_latch(j)
                    KeyName = "SD_Latch"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)

                    ' The servo-on logic and limit mode are written last in the section.
                    ' DisplayData reflects SVON_logic in the grp_SVON_logic radio pair.
                    KeyValue = SVON_logic(j)
                    KeyName = "SVON_logic"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Limit_mode(j)
                    KeyName = "Limit_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                Next
            End If
        Next
        ' The second file holds the move parameters. Its loop walks the same present cards and
        ' axis ranges as the first loop, so the two files list the same Axis sections.
        DesFile = WinDir & "\8174MC.ini"
        'Save Config
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(i) Then
                Section = "Card" & i
                ' As above, the four axes 4 * i to 4 * i + 3 belong to card i. The Section text is
                ' set from the axis number inside this loop.
                For j = 4 * i To 4 * i + 3
                    Section = "Axis" & j
                    ' These first keys hold per-axis flags and ranges such as the soft limit,
                    ' slow-down and speed settings. The move page reads the same arrays.
                    KeyValue = int_factor(j)
                    KeyName = "int_factor"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Soft_Limit_enable(j)
                    KeyName = "Soft_Limit_enable"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Soft_Limit_mode(j)
                    KeyName = "Soft_Limit_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = sd_enable(j)
                    KeyName = "sd_enable"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)

                    KeyValue = Speed_range(j)
                    KeyName = "Speed_range"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Fix_speed_flag(j)
                    KeyName = "Fix_speed_flag"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    'Single axis move////////////////////////////////////////
                    KeyValue = Single_axis_move_profile(j)
                    KeyName = "Single_axis_move_profile"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    ' Single_axis_move_mode holds the code that DisplayData maps onto the five-way
                    ' selector: 0 absolute, 1 relative, 2 velocity, 3 pulser and 4 home.
                    KeyValue = Single_axis_move_mode(j)
                    KeyName = "Single_axis_move_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_repeat_mode(j)
                    KeyName = "Single_axis_move_repeat_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    ' The two absolute targets, the relative distance, speeds, times and S-curve
                    ' values are the numbers the text boxes on the move page edit.
                    KeyValue = Single_axis_move_position_abs1(j)
                    KeyName = "Single_axis_move_position_abs1"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_position_abs2(j)
                    KeyName = "Single_axis_move_position_abs2"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_position_rel(j)
                    KeyName = " Single_axis_move_position_rel"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_speed_min(j)
                    KeyName = "Single_axis_move_speed_min"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_speed_max(j)
                    KeyName = "Single_axis_move_speed_max"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_time_acc(j)
                    KeyName = "Single_axis_move_time_acc"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_time_dec(j)
                    KeyName = "Single_axis_move_time_dec"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_s_vsacc(j)
                    KeyName = "Single_axis_move_s_vsacc"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Single_axis_move_s_vsdec(j)
                    KeyName = "Single_axis_move_s_vsdec"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    ' The delay is stored in the unit the array holds. DisplayData shows it
                    ' divided by 1000.
                    KeyValue = Single_axis_move_delay(j)
                    KeyName = "Single_axis_move_delay"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    '////////////////////////////////////////////////////////////////////
                    KeyValue = Manual_Pulser_move_input_mode(j)
                    KeyName = "Manual_Pulser_move_input_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    KeyValue = Manual_Pulser_move_input_inverse(j)
                    KeyName = "Manual_Pulser_move_input_inverse"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                    ' Home_mode is written into this file as well as into the Axis section of
                    ' 8174.ini.
                    KeyValue = Home_mode(j)
                    KeyName = "Home_mode"
                    ret = WritePrivateProfileString(Section, KeyName, KeyValue, DesFile)
                Next
            End If
        Next
        ' The saved cursor is put back only when the loops finish without an error.
        Cursor = oldCursor
    End Sub
    ''' <summary>
    ''' Fills the move page from the arrays for intChoiceAxisNo and brings the move mode into line
    ''' with the selector. The mode is turned into a selector index, the selector is read back, and
    ''' the mode, button captions and speed-profile button are set from whichever single entry is
    ''' on.
    ''' </summary>
    Private Sub DisplayData()
        ' All four DBoolean controls get the same InternalTest call with the same number before
        ' their states are set.
        Call DBoolean1.InternalTest(144020276)
        Call DBoolean2.InternalTest(144020276)
        Call DBoolean3.InternalTest(144020276)
        Call DBoolean4.InternalTest(144020276)

        ' Selector index and mode code run in opposite directions. For example, mode 1 gives index
        ' 4 - 1 = 3, which lights entry 3, the relative entry. A mode outside 0 to 4 matches no
        ' Case, so the selector keeps whatever state it had.
        Select Case 4 - Single_axis_move_mode(intChoiceAxisNo)

            Case 0
                DBoolean1.SetState(0, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 1
                DBoolean1.SetState(1, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 2
                DBoolean1.SetState(2, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 3
                DBoolean1.SetState(3, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 4
                DBoolean1.SetState(4, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        End Select

        ' The five flags are the five selector entries, from index 0 (home) to index 4 (absolute).
        Dim home_key, pulser_key, velocity_key, relative_key, absolute_key As Boolean

        home_key = CBool(DBoolean1.GetState(0))
        pulser_key = CBool(DBoolean1.GetState(1))
        velocity_key = CBool(DBoolean1.GetState(2))
        relative_key = CBool(DBoolean1.GetState(3))
        absolute_key = CBool(DBoolean1.GetState(4))

        ' A branch runs only when exactly one entry is on, and it writes back the mode code that
        ' produced that index. Mode 4 selects index 0 here and comes back as 4. If no entry or
        ' several entries are on, the mode, captions and button stay as they were.
        If home_key And (Not pulser_key) And (Not velocity_key) And (Not relative_key) And (Not absolute_key) Then

            Play_Key2.Text = "Home Move"
            Play_Key1.Text = "Home Move"
            Single_axis_move_mode(intChoiceAxisNo) = 4
            CMD_Speed_Profile.Enabled = False
        ElseIf (Not home_key) And pulser_key And (Not velocity_key) And (Not relative_key) And (Not absolute_key) Then

            ' The pulser branch leaves the Play_Key captions at whatever they last read.
            Single_axis_move_mode(intChoiceAxisNo) = 3
            CMD_Speed_Profile.Enabled = False
        ElseIf (Not home_key) And (Not pulser_key) And velocity_key And (Not relative_key) And (Not absolute_key) Then

            Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            CMD_Speed_Profile.Enabled = False
        ElseIf (Not home_key) And (Not pulser_key) And (Not velocity_key) And relative_key And (Not absolute_key) Then

            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
            ' Only relative and absolute moves enable CMD_Speed_Profile. Home, pulser and velocity
            ' moves turn it off.
            CMD_Speed_Profile.Enabled = True
        ElseIf (Not home_key) And (Not pulser_key) And (Not velocity_key) And (Not relative_key) And absolute_key Then
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
            CMD_Speed_Profile.Enabled = True
        End If

        ' Both selectors are set back to control mode with the same colours after the mode is
        ' resolved, whatever branch was taken.
        DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        ' Each setting drives a radio pair. Any nonzero value checks the _1 button and zero checks
        ' the _0 button, so exactly one of each pair ends up checked.
        grp_Single_axis_move_repeat_mode_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0
        grp_Single_axis_move_repeat_mode_0.Checked = Not (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)
        grp_Single_axis_move_profile_1.Checked = Single_axis_move_profile(intChoiceAxisNo) <> 0
        grp_Single_axis_move_profile_0.Checked = Not (Single_axis_move_profile(intChoiceAxisNo) <> 0)
        grp_SVON_logic_1.Checked = SVON_logic(intChoiceAxisNo) <> 0
        grp_SVON_logic_0.Checked = Not (SVON_logic(intChoiceAxisNo) <> 0)

        ' Str puts a leading space before a non-negative number, so these boxes hold text like "
        ' 100". The TextChanged handlers accept that as numeric.
        Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
        Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))
        Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))
        Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
        Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
        T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
        T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))
        S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
        S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))
        ' The delay is shown divided by 1000, so a stored 1500 appears as 1.5. The move-delay box
        ' gets no handler in this class, so the array keeps its own unit.
        Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)
        Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))

        ' A profile value of 0 disables both S-curve boxes. Any other value enables them for
        ' editing.
        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        Else
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If

        ' Entries 0 and 1 of the second selector are cleared each time the page is refreshed.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)

        ' The labels use Str as well, so card 0 shows as "Card  0" with the extra space before the
        ' number.
        Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
    End Sub
    ''' <summary>
    ''' Copies the first absolute target from its text box into the array for the chosen axis. The
    ''' handlers below follow the same pattern, each for its own field.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        ' The handler goes on only while DefInstance.IsInitializing is True. Otherwise it returns
        ' at once and the array is not touched.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any runtime error after this point jumps to ErrHandler, which shows a message. The array
        ' keeps its previous value.
        On Error GoTo ErrHandler
        ' para_flag = 1 lets code fill the box without the new text being stored back.
        If para_flag = 1 Then Exit Sub
        ' Empty or non-numeric text fails IsNumeric, so the box is reset to the stored number.
        ' That reset raises TextChanged again, and that second pass finds numeric text and stores
        ' it back.
        If IsNumeric(Position1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            Position1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo))
        End If
        Exit Sub
' Reached only through On Error. The message is shown and the handler ends without changing the
' box.
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the second absolute target. Non-numeric text is replaced with the stored
    ''' Single_axis_move_position_abs2 value.
    ''' </summary>
    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)
        Else
            Position2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the relative distance, which DisplayData fills from
    ''' Single_axis_move_position_rel.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            Distance.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the start speed, kept in Single_axis_move_speed_min for the chosen axis.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)
        Else
            Start_Velocity.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the top speed, kept in Single_axis_move_speed_max. No check against the
    ''' start speed is made here.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)
        Else
            Maximum_Velocity.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the acceleration time, stored as typed in Single_axis_move_time_acc.
    ''' </summary>
    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)
        Else
            T_Acceleration.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the deceleration time, stored as typed in Single_axis_move_time_dec.
    ''' </summary>
    Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)
        Else
            T_Deceleration.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the S-curve acceleration value. DisplayData disables this box when the
    ''' profile value is 0, so normal edits only come in for a nonzero profile.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)
        Else
            S_Acceleration.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
    ''' <summary>
    ''' Same pattern for the S-curve deceleration value, which is enabled and disabled together with
    ''' S_Acceleration.
    ''' </summary>
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)
        Else
            S_Deceleration.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")

    End Sub
End Class
