' Saves the per-axis settings of every active card to two INI files in the Windows directory, and
' moves the selected axis's single-axis move settings between shared arrays and the form's
' controls. Save_Config02 writes version numbers and I/O and homing settings to 8102.ini, and
' move, pulser and home parameters to 8102MC.ini, in sections where card i owns axes 2i and 2i+1.
' DisplayData copies the values at intChoiceAxisNo into the controls and settles the move mode
' from the DBoolean1 selector. The TextChanged handlers parse edits back into the same arrays at
' that index, so Save_Config02 persists whatever those handlers and DisplayData have left in the
' arrays when it is called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate02
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes every value as text through WritePrivateProfileString, so each key is created or
    ''' overwritten in place; a card whose CARDS_PCI_8102_Status entry is not True gets no Card or
    ''' Axis sections written, and nothing here deletes sections saved earlier for it.
    ''' </summary>
    Public Sub Save_Config02()

        Dim temp_short_str As String
        Dim driverVersion As Integer
        Dim firmwareVersion, dll_Version_No As Integer
        Dim cBuf As Long

        Dim i, j As Integer
        Dim SectionName, KeyName As String

        ' The current cursor is kept so it can be put back once both files are written; the wait
        ' cursor stays up through every write in between.
        Dim Old_Cursor As System.Windows.Forms.Cursor = Cursor
        Cursor = Cursors.WaitCursor
        ' DesFile is a form-level path shared by every write below; it stays on 8102.ini until it
        ' is reassigned to 8102MC.ini after the first card loop.
        DesFile = WinDir & "\8102.ini"

        ' The driver and DLL versions come from the selected card; each active card below is
        ' queried for its own firmware value.
        B_8102_get_version(intChoiceCardNo, firmwareVersion, driverVersion, dll_Version_No)

        SectionName = "System"
        KeyName = "MOTIONCREATOR_Ver"
        cBuf = WritePrivateProfileString(SectionName, KeyName, MOTIONCREATOR_Ver, DesFile)


        SectionName = "System"
        KeyName = "DRVIER_Ver"
        ' Option Strict Off lets the integer be assigned straight to the string, so the key holds
        ' its default text form, such as "5" for 5.
        temp_short_str = driverVersion
        cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

        SectionName = "System"
        KeyName = "DLL_Ver"
        temp_short_str = dll_Version_No
        cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)


        ' Card i owns axes 2i and 2i+1, so with only card 1 active the loop writes section Card1
        ' and then Axis2 and Axis3; every per-axis array is indexed up to 2*MAX_CARDS_PCI_8102-1.
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) = True Then
                SectionName = "Card" & i
                KeyName = "FIRMWARE_Ver"
                ' This call also overwrites driverVersion and dll_Version_No with card i's values;
                ' only firmwareVersion is written here, and the System keys were already written,
                ' so that overwrite never reaches the file.
                B_8102_get_version(i, firmwareVersion, driverVersion, dll_Version_No)
                temp_short_str = firmwareVersion
                cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)
                ' The inner loop visits the two axes of card i, and each key under section Axis j
                ' takes index j of its array.
                For j = (2 * i) To (2 * i + 1)
                    'ALARM

                    SectionName = "Axis" & j

                    ' Each setting is its own WritePrivateProfileString call with the same section
                    ' and file, so keys can be added or reordered without affecting the others.
                    KeyName = "ALM_logic"

                    temp_short_str = alm_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "ALM_Mode"

                    temp_short_str = alm_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "INP_Enable"
                    temp_short_str = inp_enable(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "INP_Logic"
                    temp_short_str = inp_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "LIMIT_Logic"
                    temp_short_str = LIMIT_Logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "PCS_Logic"
                    temp_short_str = pcs_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "LTC_Logic"
                    temp_short_str = ltc_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "ERC_Logic"
                    temp_short_str = erc_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "ERC_Pulse_Width"
                    temp_short_str = ERC_Pulse_Width(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "PLS_Iptmode"
                    temp_short_str = PLS_Iptmode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "PLS_logic"
                    temp_short_str = PLS_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "PLS_outmode"
                    temp_short_str = PLS_outmode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Move_Ratio"
                    temp_short_str = move_ratio(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "LTC_Src"
                    temp_short_str = ltc_src(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Feedback_Src"
                    temp_short_str = Feedback_Src(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    ' Home_mode for the same axis is written to 8102MC.ini as well, so both files
                    ' carry the same value.
                    KeyName = "Home_mode"
                    temp_short_str = Home_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)
                    'HOME


                    KeyName = "ORG_Logic"
                    ' Homing keys follow in the same Axis j section; there is no separate Home
                    ' section.
                    temp_short_str = org_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "EZ_Logic"
                    temp_short_str = ez_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "EZ_Count"
                    temp_short_str = ez_count(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str,
                                                        DesFile)
                    KeyName = "ERC_Out"
                    temp_short_str = ERC_Out(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str,
                    DesFile)

                    KeyName = "PLUS_Limit"
                    temp_short_str = PLUS_Limit(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "NEG_Limit"
                    temp_short_str = NEG_Limit(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "FA_Speed"
                    temp_short_str = FA_Speed(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "SD_Mode"
                    temp_short_str = sd_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "SD_Logic"
                    temp_short_str = sd_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "SD_Latch"
                    temp_short_str = sd_latch(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "SVON_logic"
                    temp_short_str = SVON_logic(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Limit_mode"
                    temp_short_str = Limit_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)
                Next j
            End If
        Next i

        ' From here every write goes to 8102MC.ini, using the same card and axis loops and the
        ' same Axis j section names.
        DesFile = WinDir & "\8102MC.ini"


        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) = True Then
                ' This Card name is replaced by the Axis name before any write, so 8102MC.ini gets
                ' only Axis sections.
                SectionName = "Card" & i
                For j = 2 * i To 2 * i + 1
                    'Single Axis Move Parameters
                    SectionName = "Axis" & j
                    ' int_factor and the soft-limit, slow-down and speed keys are stored alongside
                    ' the move parameters, not in 8102.ini.
                    KeyName = "int_factor"

                    temp_short_str = int_factor(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Soft_Limit_enable"

                    temp_short_str = Soft_Limit_enable(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Soft_Limit_mode"

                    temp_short_str = Soft_Limit_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "sd_enable"

                    temp_short_str = sd_enable(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Speed_range"

                    temp_short_str = Speed_range(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Fix_speed_flag"

                    temp_short_str = Fix_speed_flag(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_profile"

                    temp_short_str = Single_axis_move_profile(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_mode"

                    temp_short_str = Single_axis_move_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_repeat_mode"

                    temp_short_str = Single_axis_move_repeat_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    ' The two absolute positions and the relative distance come from the
                    ' Position1, Position2 and Distance boxes through their TextChanged handlers.
                    KeyName = "Single_axis_move_position_abs1"
                    temp_short_str = Single_axis_move_position_abs1(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_position_abs2"

                    temp_short_str = Single_axis_move_position_abs2(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = " Single_axis_move_position_rel"
                    temp_short_str = Single_axis_move_position_rel(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_speed_min"
                    temp_short_str = Single_axis_move_speed_min(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_speed_max"
                    temp_short_str = Single_axis_move_speed_max(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_time_acc"
                    temp_short_str = Single_axis_move_time_acc(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_time_dec"
                    temp_short_str = Single_axis_move_time_dec(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_s_vsacc"
                    temp_short_str = Single_axis_move_s_vsacc(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Single_axis_move_s_vsdec"
                    temp_short_str = Single_axis_move_s_vsdec(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    ' The delay is written in its stored form, which is 1000 times the number
                    ' shown in Move_Delay.
                    KeyName = "Single_axis_move_delay"
                    temp_short_str = Single_axis_move_delay(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    'Manual Pulser Parameters
                    KeyName = "Manual_Pulser_move_input_mode"
                    ' Manual pulser settings share the Axis j section with the single-axis move
                    ' keys.
                    temp_short_str = Manual_Pulser_move_input_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    KeyName = "Manual_Pulser_move_input_inverse"
                    temp_short_str = Manual_Pulser_move_input_inverse(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)

                    'Home Configuration Parameters
                    KeyName = "Home_mode"
                    temp_short_str = Home_mode(j)
                    cBuf = WritePrivateProfileString(SectionName, KeyName, temp_short_str, DesFile)


                Next j
            End If
        Next i

        ' The cursor saved at the start is restored only after both files are written.
        Cursor = Old_Cursor
    End Sub

    ''' <summary>
    ''' Fills the operate panel from the arrays at intChoiceAxisNo after first pushing the stored
    ''' move mode into DBoolean1 and reading it back, so Single_axis_move_mode, the Play_Key
    ''' captions and CMD_Speed_Profile follow what the selector shows.
    ''' </summary>
    Private Sub DisplayData() 'PCI-8102 output
        Dim positionOn, jogOn, velocityOn, stepOn, homeOn As Boolean


        DBoolean1.InternalTest(144020276) 'optional test function
        DBoolean2.InternalTest(144020276) 'optional test function
        DBoolean3.InternalTest(144020276) 'optional test function
        DBoolean4.InternalTest(144020276) 'optional test function

        ' DBoolean1's state index is 4 minus the mode: mode 4 lights state 0 (home), 3 lights
        ' state 1 (jog), 2 lights state 2 (velocity), 1 lights state 3 (step) and 0 lights state 4
        ' (position); a mode outside 0 to 4 matches no Case and leaves the selector as it was.
        Select Case 4 - Single_axis_move_mode(intChoiceAxisNo)
            Case 0
                DBoolean1.SetState(0, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
                DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR
            Case 1
                DBoolean1.SetState(1, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
                DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR
            Case 2
                DBoolean1.SetState(2, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
                DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR
            Case 3
                DBoolean1.SetState(3, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
                DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR
            Case 4
                DBoolean1.SetState(4, True)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
                DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR

        End Select


        ' The five states are read back in the same index order, so each flag maps back to the
        ' mode that lit it.
        homeOn = DBoolean1.GetState(0)
        jogOn = DBoolean1.GetState(1)
        velocityOn = DBoolean1.GetState(2)
        stepOn = DBoolean1.GetState(3)
        positionOn = DBoolean1.GetState(4)


        ' Each branch needs exactly one flag on; if none or several are on, no branch runs and the
        ' stored mode, captions and CMD_Speed_Profile keep their previous values.
        If homeOn = True And positionOn = False And jogOn = False And stepOn = False And velocityOn = False Then
            Play_Key2.Text = "Home Move"
            Play_Key1.Text = "Home Move"
            Single_axis_move_mode(intChoiceAxisNo) = 4
            CMD_Speed_Profile.Enabled = False
        ElseIf positionOn = False And jogOn = True And stepOn = False And velocityOn = False And homeOn = False Then
            Single_axis_move_mode(intChoiceAxisNo) = 3
            CMD_Speed_Profile.Enabled = False
        ElseIf positionOn = False And jogOn = False And stepOn = False And velocityOn = True And homeOn = False Then

            Single_axis_move_mode(intChoiceAxisNo) = 2


            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            CMD_Speed_Profile.Enabled = False
        ElseIf positionOn = False And jogOn = False And stepOn = True And velocityOn = False And homeOn = False Then
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
            CMD_Speed_Profile.Enabled = True
        ElseIf positionOn = True And jogOn = False And stepOn = False And velocityOn = False And homeOn = False Then
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
            CMD_Speed_Profile.Enabled = True

        End If

        ' Both selectors end up in dbControl mode with the same back and top colour pair,
        ' whichever branch ran above.
        DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
        DBoolean1.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR
        DBoolean2.BackColor = ColorTranslator.FromOle(&HFF8080) 'BGR
        DBoolean2.TopColor = ColorTranslator.FromOle(&HFFC0C0) 'BGR

        ' Each radio pair takes its _1 button for any nonzero value and its _0 button for zero, so
        ' exactly one button of each pair is checked.
        grp_Single_axis_move_repeat_mode_1.Checked = (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)
        grp_Single_axis_move_repeat_mode_0.Checked = (Single_axis_move_repeat_mode(intChoiceAxisNo) = 0)
        grp_Single_axis_move_profile_1.Checked = (Single_axis_move_profile(intChoiceAxisNo) <> 0)
        grp_Single_axis_move_profile_0.Checked = (Single_axis_move_profile(intChoiceAxisNo) = 0)
        grp_SVON_logic_1.Checked = (SVON_logic(intChoiceAxisNo) <> 0)
        grp_SVON_logic_0.Checked = (SVON_logic(intChoiceAxisNo) = 0)

        ' Str puts a leading space before a non-negative number, so a stored 150 shows as " 150".
        Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
        Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))
        Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))

        Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
        Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
        T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
        T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))
        S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
        S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))
        ' The box shows the stored delay divided by 1000: a stored 2500 appears as " 2.5", and
        ' Move_Delay_TextChanged multiplies by 1000 on the way back.
        Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)

        ' FA_Speed is assigned without Str, so it gets the implicit conversion and no leading
        ' space.
        Set_FA_Speed.Text = FA_Speed(intChoiceAxisNo)


        ' The S-curve boxes are usable only when the profile value is nonzero, which matches the
        ' _1 profile button being checked.
        If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
            S_Acceleration.Enabled = False  'Inhibit the access to s curve parameters
            S_Deceleration.Enabled = False  'Inhibit the access to s curve parameters
        Else
            S_Acceleration.Enabled = True   'Enable the access to s curve parameters
            S_Deceleration.Enabled = True   'Enable the access to s curve parameters
        End If


        ' Both DBoolean2 states are cleared; under Option Strict Off the 0 converts to False.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)

        ' Str adds a space as well, so card 0 reads "Card no : Card  0" with two spaces before the
        ' digit.
        Operate_Card_Label.Text = "Card no" & " : " & "Card " & Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis no" & " : " & "Axis " & Str(intChoiceAxisNo)


    End Sub

    ''' <summary>
    ''' Copies a numeric Position1 entry into Single_axis_move_position_abs1 at the current axis, or
    ''' puts the stored value back into the box; the handlers below for Position2, Distance, the
    ''' velocities and the acceleration and S-curve times follow the same steps for their own
    ''' arrays.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1.TextChanged
        ' The handler goes on only while IsInitializing is True and returns at once otherwise.
        If Not Me.IsInitializing Then Exit Sub
        ' From here any runtime error shows the message and leaves the array entry as it was,
        ' because the assignment does not complete.
        On Error GoTo FloatError
        ' While para_flag is 1 the box text is not copied into the array.
        If para_flag = 1 Then Exit Sub
        ' IsNumeric filters the text before CDbl, so typing "abc" goes to the Else branch instead
        ' of the error handler.
        If IsNumeric(Position1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            ' Putting the stored number back raises TextChanged again if the text differs; that
            ' second pass finds a numeric string and stores the same value, so the entry ends
            ' unchanged.
            Position1.Text = Single_axis_move_position_abs1(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks as Position1, writing Single_axis_move_position_abs2.
    ''' </summary>
    Private Sub Position2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)
        Else
            Position2.Text = Single_axis_move_position_abs2(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing the relative distance Single_axis_move_position_rel.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            Distance.Text = Single_axis_move_position_rel(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing the start velocity Single_axis_move_speed_min.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)
        Else
            Start_Velocity.Text = Single_axis_move_speed_min(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing the maximum velocity Single_axis_move_speed_max.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)
        Else
            Maximum_Velocity.Text = Single_axis_move_speed_max(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing the acceleration time Single_axis_move_time_acc.
    ''' </summary>
    Private Sub T_Acceleration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)
        Else
            T_Acceleration.Text = Single_axis_move_time_acc(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing the deceleration time Single_axis_move_time_dec.
    ''' </summary>
    Private Sub T_Deceleration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)
        Else
            T_Deceleration.Text = Single_axis_move_time_dec(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing Single_axis_move_s_vsacc; DisplayData disables this box when the
    ''' profile value is 0.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)
        Else
            S_Acceleration.Text = Single_axis_move_s_vsacc(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Same checks, writing Single_axis_move_s_vsdec, under the same profile condition.
    ''' </summary>
    Private Sub S_Deceleration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)
        Else
            S_Deceleration.Text = Single_axis_move_s_vsdec(intChoiceAxisNo)
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' Same checks as the other boxes, but the stored delay is 1000 times the text, mirroring the
    ''' division in DisplayData.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay.TextChanged
        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo FloatError
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay.Text) Then
            ' Typing 2.5 stores 2500, and Save_Config02 writes 2500 to 8102MC.ini.
            Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000
        Else
            ' A non-numeric entry is replaced by the stored value divided by 1000, so the box
            ' returns to the same scale it was typed in.
            Move_Delay.Text = Single_axis_move_delay(intChoiceAxisNo) / 1000
        End If
        Exit Sub
FloatError:
        MsgBox("Float Number required ")
    End Sub
End Class
