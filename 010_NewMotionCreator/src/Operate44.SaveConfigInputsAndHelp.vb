' Keeps each axis's single-axis move settings in step across shared arrays, this form and two INI
' files in the Windows folder, for cards counted by MAX_CARDS_PCI_8144. Save_Config44 writes the
' system entries, then for each card marked present it writes the card's values and those of its
' four axes. DisplayData copies the arrays for the axis in intChoiceAxisNo into the form's
' toggles, radio buttons and text boxes. The TextChanged and CheckedChanged handlers write the
' user's edits back into the same arrays at that index, so intChoiceAxisNo must be set before
' DisplayData runs or an edit arrives. A right-click on an input passes its control name to
' frmhelp_txt, which puts the matching code text into the help form's text box.
Option Strict Off
Option Explicit On
Partial Friend Class Operate44
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WritePrivateProfileString creates a missing file, section or key and overwrites a key that
    ''' exists, so the files hold the last values saved. Entries of cards that are not present now
    ''' are skipped and keep whatever they held before.
    ''' </summary>
    Public Sub Save_Config44()
        Dim I2, I3 As Integer
        Dim iResult As Long
        Dim Config_section As String
        Dim Config_value As String
        Dim Cursor_temp As System.Windows.Forms.Cursor

        Dim Driver_Ver As Integer, DLL_Ver As Integer, DLL_Ver2 As Integer
        Dim FIRMWARE_Ver As Integer

        ' Keeps the current cursor so it can be put back once the many file writes under the wait
        ' cursor are done.
        Cursor_temp = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is shared, not local. It points at 8144.ini in the WinDir folder first and is
        ' later pointed at 8144MC.ini, so after this method it holds the second path.
        DesFile = WinDir & "\8144.ini"
        ' Each call's return value goes into iResult and is not tested, so a failed write does not
        ' stop the method.
        iResult = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
        Config_value = CStr(Driver_Ver)
        iResult = WritePrivateProfileString("System", "DRVIER_Ver", Config_value, DesFile)
        Config_value = CStr(DLL_Ver)
        iResult = WritePrivateProfileString("System", "DLL_Ver", Config_value, DesFile)
        Config_value = CStr(DLL_Ver2)
        iResult = WritePrivateProfileString("System", "DLL_Ver2", Config_value, DesFile)

        ' Only cards whose CARDS_PCI_8144_Status entry is True get a section. The loop covers
        ' indexes 0 to MAX_CARDS_PCI_8144 - 1.
        For I2 = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(I2) Then
                ' Section names are built from the index, so card 1 writes to the section Card1.
                Config_section = "Card" & CStr(I2)
                Config_value = CStr(FIRMWARE_Ver)
                iResult = WritePrivateProfileString(Config_section, "FIRMWARE_Ver", Config_value, DesFile)

                ' Each card owns four consecutive axis indexes, 4*I2 to 4*I2+3, so card 2 writes
                ' the sections Axis8 to Axis11. The per-axis arrays therefore need at least
                ' 4*MAX_CARDS_PCI_8144 entries.
                For I3 = 4 * I2 To 4 * I2 + 3
                    Config_section = "Axis" & CStr(I3)

                    ' Five hardware-setup values of the axis go into 8144.ini. Each is turned into
                    ' text with CStr, which formats by the current culture.
                    Config_value = CStr(LIMIT_Logic(I3))
                    iResult = WritePrivateProfileString(Config_section, "LIMIT_Logic", Config_value, DesFile)
                    Config_value = CStr(io_sensitivity(I3))
                    iResult = WritePrivateProfileString(Config_section, "IO_sensitivity", Config_value, DesFile)
                    Config_value = CStr(PLS_output_logic(I3))
                    iResult = WritePrivateProfileString(Config_section, "PLS_output_logic", Config_value, DesFile)
                    Config_value = CStr(org_enable(I3))
                    iResult = WritePrivateProfileString(Config_section, "ORG_Enable", Config_value, DesFile)
                    Config_value = CStr(PLS_outmode(I3))
                    iResult = WritePrivateProfileString(Config_section, "PLS_outmode", Config_value, DesFile)
                Next
            End If
        Next
        ' The second file repeats the same card and axis walk, so both files cover the same set of
        ' cards.
        DesFile = WinDir & "\8144MC.ini"
        For I2 = 0 To MAX_CARDS_PCI_8144 - 1
            If CARDS_PCI_8144_Status(I2) Then
                Config_section = "Card" & CStr(I2)
                ' di_int_factor is indexed by card. The arrays written in the inner loop are
                ' indexed by axis.
                Config_value = CStr(di_int_factor(I2))
                iResult = WritePrivateProfileString(Config_section, "di_int_factor", Config_value, DesFile)
                For I3 = 4 * I2 To 4 * I2 + 3
                    Config_section = "Axis" & CStr(I3)
                    ' The interrupt factor and the move settings edited on this form are stored
                    ' per axis.
                    Config_value = CStr(int_factor(I3))
                    iResult = WritePrivateProfileString(Config_section, "int_factor", Config_value, DesFile)

                    Config_value = CStr(Single_axis_move_profile(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_profile", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_mode(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_mode", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_repeat_mode(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_repeat_mode", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_position_rel(I3))
                    iResult = WritePrivateProfileString(Config_section, " Single_axis_move_position_rel", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_speed_min(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_speed_min", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_speed_max(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_speed_max", Config_value, DesFile)
                    Config_value = CStr(Single_axis_move_time_acc(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_time_acc", Config_value, DesFile)
                    ' The delay is written as the array holds it, which is the box value times
                    ' 1000 (see Move_Delay_TextChanged).
                    Config_value = CStr(Single_axis_move_delay(I3))
                    iResult = WritePrivateProfileString(Config_section, "Single_axis_move_delay", Config_value, DesFile)
                Next
            End If
        Next
        ' Puts back the cursor saved at the start.
        Me.Cursor = Cursor_temp
    End Sub
    ''' <summary>
    ''' Loads the settings of the axis intChoiceAxisNo into the form. It may also write
    ''' Single_axis_move_mode for that axis, and setting the controls raises the edit handlers, so
    ''' calling it can change the arrays.
    ''' </summary>
    Private Sub DisplayData()
        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)
        ' The mode picks which of DBoolean1's two states is set to -1. Mode 1 gives case 0 and
        ' sets state 0, and mode 0 gives case 1 and sets state 1. Any other mode matches no case
        ' and leaves DBoolean1 as it was.
        Select Case (1 - Single_axis_move_mode(intChoiceAxisNo))
            Case 0
                DBoolean1.SetState(0, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 1
                DBoolean1.SetState(1, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        End Select
        ' A state counts as on when it is nonzero. Example: after mode 1, state 0 is -1, so
        ' velocityOn is True, and if state 1 reads 0 the first branch below runs.
        Dim velocityOn As Boolean = (DBoolean1.GetState(0) <> 0)
        Dim relativeOn As Boolean = (DBoolean1.GetState(1) <> 0)
        ' Only when exactly one state is on are the mode, the speed-profile button and the
        ' captions changed. If both or neither are on, all three stay as they were.
        If velocityOn And Not relativeOn Then
            CMD_Speed_Profile.Enabled = False
            ' This branch writes mode 1 back and disables CMD_Speed_Profile. The other branch
            ' enables the button and writes mode 0.
            Single_axis_move_mode(intChoiceAxisNo) = 1
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
        ElseIf Not velocityOn And relativeOn Then
            CMD_Speed_Profile.Enabled = True
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 0
        End If

        ' Both toggles end up in control mode with the same colours, whichever branch ran above.
        ' ColorTranslator.FromOle reads each value in blue-green-red byte order.
        DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

        ' With Option Strict Off the numeric setting converts to Boolean, with nonzero meaning
        ' checked. The _0 button gets the negation, so exactly one button of each pair is checked.
        ' Example: repeat mode 1 checks _1 and clears _0. Setting Checked raises the
        ' CheckedChanged handlers, which can write 0 or 1 back.
        grp_Single_axis_move_repeat_mode_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo)
        grp_Single_axis_move_repeat_mode_0.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo))
        grp_Single_axis_move_profile_1.Checked = Single_axis_move_profile(intChoiceAxisNo)
        grp_Single_axis_move_profile_0.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo))

        ' Str formats with a period as decimal point and puts a leading space before non-negative
        ' values, so 5000 shows as " 5000". Setting Text raises the TextChanged handlers, which
        ' store the value back unless para_flag is 1 or their guard exits.
        Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))
        Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
        Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
        T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
        ' The delay is held scaled by 1000 and shown divided back, so a stored 2500 appears as "
        ' 2.5".
        Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)

        ' Both states of DBoolean2 are cleared each time the data is loaded.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)
        ' Str adds its own space before the number, so card 0 shows as "Card no : Card  0" with
        ' two spaces.
        Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
    End Sub
    ''' <summary>
    ''' Stores the edited distance for the selected axis. If the text is not numeric, it puts the
    ''' stored value back into the box.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        ' The handler goes on only while DefInstance.IsInitializing is True. Otherwise the edit is
        ' ignored and the array keeps its value.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' An error raised while converting or storing jumps to the message below, and the array
        ' keeps its earlier value.
        On Error GoTo ErrorHandler
        ' While para_flag is 1, text changes are not stored.
        If para_flag = 1 Then Exit Sub

        ' IsNumeric is False for empty text, so clearing the box restores the stored number.
        ' Example: with 5000 stored, typing "50x" sets the text to "5000", which fires this
        ' handler again and stores 5000 unchanged.
        If IsNumeric(Distance.Text) = True Then
            Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            ' CStr formats by the current culture here, while DisplayData fills the box with Str.
            Distance.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo))
        End If

        Exit Sub
ErrorHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same store-or-restore steps as Distance_TextChanged, here for the start velocity of the
    ''' selected axis.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrorHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Start_Velocity.Text) = True Then
            Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)
        Else
            Start_Velocity.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo))
        End If
        Exit Sub
ErrorHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same steps for the maximum velocity. Any numeric text is stored, with no comparison against
    ''' the start velocity.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrorHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity.Text) = True Then
            Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)
        Else
            Maximum_Velocity.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo))
        End If

        Exit Sub
ErrorHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same steps for the acceleration time of the selected axis.
    ''' </summary>
    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrorHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Acceleration.Text) = True Then
            Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)
        Else
            T_Acceleration.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo))
        End If
        Exit Sub
ErrorHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The box shows the delay divided by 1000. Typing 0.25 stores 250, and a rejected entry puts
    ''' back the stored value divided by 1000.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrorHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Move_Delay.Text) = True Then
            Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#
        Else
            Move_Delay.Text = CStr(Single_axis_move_delay(intChoiceAxisNo) / 1000.0#)
        End If

        Exit Sub
ErrorHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Radio handlers act only for the button that became checked, so the unchecking event of the
    ''' other button writes nothing. eventSender.Checked is late-bound, which Option Strict Off
    ''' permits.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
        End If
    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
        End If
    End Sub

    ''' <summary>
    ''' The profile buttons store 0 or 1 for the selected axis, the same way as the repeat-mode
    ''' pair.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo) = 0
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo) = 1
        End If
    End Sub

    ''' <summary>
    ''' A right-click on the toggle asks for the DBoolean3 help text, and any other button does
    ''' nothing.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent)
        If Not DefInstance.IsInitializing Then Exit Sub
        With eventArgs
            If (.button = System.Windows.Forms.MouseButtons.Right) Then 'right mouse
                frmhelp_txt("DBoolean3")

            End If
        End With
    End Sub

    ''' <summary>
    ''' A right-click asks for the Label21 help text. frmhelp_txt has no case for that name, so the
    ''' help box keeps its previous text.
    ''' </summary>
    Private Sub Label21_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Label21")
        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler from here on uses the same guard as the edit handlers. Only the right
    ''' button passes its control name to frmhelp_txt.
    ''' </summary>
    Private Sub Distance_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Distance")
        End If
    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_repeat_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_repeat_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_repeat_mode_1")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_0")
        End If
    End Sub

    Private Sub grp_Single_axis_move_profile_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Single_axis_move_profile_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Single_axis_move_profile_1")
        End If
    End Sub

    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Start_Velocity")
        End If
    End Sub

    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Maximum_Velocity")
        End If
    End Sub

    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Acceleration")
        End If
    End Sub

    Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Move_Delay")
        End If
    End Sub

    ''' <summary>
    ''' The help text for the stepping buttons shows intChoiceCardNo or intChoiceAxisNo being raised
    ''' by one.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub

    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub

    ''' <summary>
    ''' Maps a control name to one or more lines of code text and places the result in
    ''' frmhelpa.TextBox1. txtfrmhelp is shared, so a name with no matching case leaves the text
    ''' from the previous call in the box.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        Select Case sendbox
            Case "DBoolean3"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo)"
            Case "_Label2_0"
                txtfrmhelp = ""
            Case "Distance"
                txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
            Case "grp_Single_axis_move_repeat_mode_0"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_repeat_mode_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
            Case "grp_Single_axis_move_profile_0"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
            Case "grp_Single_axis_move_profile_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"
            Case "Start_Velocity"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
            Case "Maximum_Velocity"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
            Case "T_Acceleration"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
            Case "Move_Delay"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            Case "Next_Axis"
                txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"

            Case "DBoolean3"
                txtfrmhelp = "B_8144_emg_stop(intChoiceAxisNo)"
            Case "DBoolean4"
                txtfrmhelp = "B_8144_get_mio_status(intChoiceAxisNo, io_sts)"
            Case "DBoolean5"
                txtfrmhelp = "B_8144_motion_status(intChoiceAxisNo, MotionStatusInBit)"
            Case "DI_B"
                txtfrmhelp = "B_8144_get_gpio_input(intChoiceCardNo, DiStatusInBit)"
            Case "DO_B_Set"
                txtfrmhelp = "B_8144_set_gpio_output(intChoiceCardNo, DO_B_Set.Value)"
            Case "Remain_Pulses"
                txtfrmhelp = "B_8144_get_remaining_pulse(intChoiceAxisNo, RemainingPusle)"
            Case "Button1"
                txtfrmhelp = "B_8144_set_remaining_pulse(intChoiceCardNo, CInt(Set_Remain_Pulse.Text))"
            Case "txtint_factor"
                txtfrmhelp = "B_8144_wait_single_motion_interrupt(intChoiceAxisNo, CInt(txtint_factor.Text), &HFFFFFFFF)"
            Case "IntOccurClear"

            ' Multi-line help text is built by clearing the field and then appending lines, each
            ' ending in vbCrLf.
            Case "IntCounterClear"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "int_count_number = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "IntCount.Text = CStr(int_count_number)" & vbCrLf

            Case "GPIO_txtint_factor"
                txtfrmhelp = "B_8144_wait_single_gpio_interrupt(intChoiceCardNo, CInt(GPIO_txtint_factor.Text), Time_out)"
            Case "GPIOIntOccurClear"

            Case "GPIOIntCounterClear"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "GPIO_int_count_number = 0" & vbCrLf
                txtfrmhelp = txtfrmhelp & "GPIOIntCount.Text = CStr(GPIO_int_count_number)" & vbCrLf

        End Select
        ' The text box is filled on every call, whether or not a case matched.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

End Class
