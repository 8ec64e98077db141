' Polls one motion axis on a timer and shows its state on the form: the axis I/O status bits,
' speed, command, feedback and target positions, the motion-done state, the card's digital inputs
' and the interrupt wait state. The buttons stop the axis, step to the next card or axis, save the
' settings, or close the form. Load_Config58 reads per-axis settings from two INI files under
' WinDir and then sends them to the card driver. Shared flags coordinate the handlers. timer1go
' guards the timer against re-entry, bolInRWData pauses polling while a save runs, and
' DefInstance.IsInitializing must be True for the timer and the stop button to act. Close sets it
' False.
Option Strict Off
Option Explicit On
Partial Friend Class Operate58
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each tick takes one full snapshot of the selected axis. It does so only when the card type
	''' matches, the form is active, no save is running, and no earlier tick or DBoolean2 action is
	''' still marked busy.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim commandPos As Integer
        Dim targetPos, feedbackPos, cspd As Double

        ' Any failing driver call jumps to Err_Handler, which clears timer1go. Without it, an
        ' error would leave the guard set and every later tick would skip polling.
        On Error GoTo Err_Handler

        If ChoiceCardType = "PCI-8158" Then
            ' Close_Renamed_Click sets IsInitializing to False, so ticks that arrive after the
            ' form closes return at once.
            If DefInstance.IsInitializing = False Then Exit Sub
            ' Save_Config_Click holds bolInRWData True while it writes the INI files, so polling
            ' pauses for the whole save.
            If bolInRWData = False Then
                ' Next_Card_Click and Next_Axis_Click clear both guards. Switching card or axis
                ' therefore lets polling resume even if a flag was left set.
                If timer1go = False And DBoolean2go = False Then
                    timer1go = True

                    ' The I/O status bits are written to DBoolean4 in reverse order: bit 0 goes to
                    ' indicator 14 and bit 14 goes to indicator 0. For io_sts = 6, indicators 13
                    ' and 12 get the values 2 and 4 and the rest get 0. Each SetState call
                    ' receives the masked bit weight, not a 0/1 value.
                    PCI_8158.B_8158_get_io_status(intChoiceAxisNo, io_sts)
                    DBoolean4.SetState(14, 1 And io_sts) '2016/06/02
                    DBoolean4.SetState(13, 2 And io_sts) 'SVON
                    DBoolean4.SetState(12, 4 And io_sts) 'RDY
                    DBoolean4.SetState(11, 8 And io_sts)
                    DBoolean4.SetState(10, 16 And io_sts) 'ALM
                    DBoolean4.SetState(9, 32 And io_sts)
                    DBoolean4.SetState(8, 64 And io_sts)
                    DBoolean4.SetState(7, 128 And io_sts)
                    DBoolean4.SetState(6, 256 And io_sts)
                    DBoolean4.SetState(5, 512 And io_sts)
                    DBoolean4.SetState(4, 1024 And io_sts)
                    DBoolean4.SetState(3, 2048 And io_sts)
                    DBoolean4.SetState(2, 4096 And io_sts)
                    DBoolean4.SetState(1, 8192 And io_sts)
                    DBoolean4.SetState(0, 16384 And io_sts)

                    ' In move mode 3 the speed is not read from the driver and is shown as 0.
                    If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then
                        PCI_8158.B_8158_get_current_speed(intChoiceAxisNo, cspd)
                    Else
                        cspd = 0
                    End If
                    ' Str puts a leading space in front of non-negative numbers, so the box shows
                    ' " 1500", not "1500".
                    Show_Vel.Text = Str(cspd)

                    ' commandPos is an Integer while feedbackPos and targetPos are Doubles. This
                    ' is why the gap on the following lines rounds the feedback before
                    ' subtracting.
                    PCI_8158.B_8158_get_command(intChoiceAxisNo, commandPos)
                    Command_Position.Text = Str(commandPos)
                    PCI_8158.B_8158_get_position(intChoiceAxisNo, feedbackPos)
                    Text5_1.Text = Str(feedbackPos)
                    ' This is the gap between command and feedback position. feedbackPos is rounded
                    ' to an integer first, so commandPos 1000 with feedbackPos 997.6 shows 2.
                    Text5_2.Text = Str(commandPos - CInt(feedbackPos))
                    PCI_8158.B_8158_get_target_pos(intChoiceAxisNo, targetPos)
                    Text5_3.Text = Str(targetPos)

                    ' io_sts is reused here and now holds the motion-done code, not the I/O bits.
                    ' Check_io_sts turns it into text in Text7, and DBoolean3_ButtonClick_1
                    ' compares that text with "Wait INP" to choose how to stop.
                    io_sts = PCI_8158.B_8158_motion_done(intChoiceAxisNo)
                    Text7.Text = Check_io_sts(io_sts)


                    ' In repeat mode 0 the next move is started from here. A motion code of 0 or
                    ' 16 to 21 (for example 18, but not 22) counts as finished. Next_Card must
                    ' still be disabled, and the stop handler re-enables it, so pressing stop ends
                    ' the repeat cycle.
                    If grp_Single_axis_move_repeat_mode_0.Checked Then
                        If (io_sts = 0 Or (16 <= io_sts And io_sts <= 21)) And Not Next_Card.Enabled Then
                            ' Both button groups are made operable again, recoloured and cleared
                            ' before the click handler is called. This way the handler starts from
                            ' released buttons.
                            DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
                            DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
                            DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
                            DBoolean2.SetState(0, False)
                            DBoolean2.SetState(1, False)

                            ' The DBoolean2 click handler is called directly, first for button
                            ' index 0 and then for index 1, with event args built from zeros. This
                            ' replays the clicks without user input.
                            DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
                            DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))
                        End If
                    End If

                    'dio reading
                    Call PCI_8158.B_8158_get_gpio_input(intChoiceCardNo, DI_Data)
                    ' The digital inputs are read per card (intChoiceCardNo), not per axis. Unlike
                    ' the axis status, bits 0 to 7 map to indicators 0 to 7 in the same order, so
                    ' DI_Data = 5 sets indicators 0 and 2.
                    Call DI_B.SetState(0, 1 And DI_Data)
                    Call DI_B.SetState(1, 2 And DI_Data)
                    Call DI_B.SetState(2, 4 And DI_Data)
                    Call DI_B.SetState(3, 8 And DI_Data)
                    Call DI_B.SetState(4, 16 And DI_Data)
                    Call DI_B.SetState(5, 32 And DI_Data)
                    Call DI_B.SetState(6, 64 And DI_Data)
                    Call DI_B.SetState(7, 128 And DI_Data)

                    ' The normal-interrupt wait result drives index 1 of the INT indicators. A
                    ' value of 0 lights INT_B, 1000 lights neither, and any other value, such as
                    ' 5, lights INT_E.
                    If retwait_Normal_interrupt = 0 Then
                        Call INT_B.SetState(1, 1)
                        Call INT_E.SetState(1, 0)
                    ElseIf retwait_Normal_interrupt = 1000 Then
                        Call INT_B.SetState(1, 0)
                        Call INT_E.SetState(1, 0)
                    Else
                        Call INT_B.SetState(1, 0)
                        Call INT_E.SetState(1, 1)
                    End If

                    ' The error-interrupt wait result follows the same three-way rule on index 0.
                    ' Normal and error states therefore never share an indicator slot.
                    If retwait_Error_interrupt = 0 Then
                        Call INT_B.SetState(0, 1)
                        Call INT_E.SetState(0, 0)
                    ElseIf retwait_Error_interrupt = 1000 Then
                        Call INT_B.SetState(0, 0)
                        Call INT_E.SetState(0, 0)
                    Else
                        Call INT_B.SetState(0, 0)
                        Call INT_E.SetState(0, 1)
                    End If

                    ' The wait-in-progress flags light INT_S: index 1 for the normal wait and
                    ' index 0 for the error wait.
                    If bolwait_Normal_interrupt = True Then
                        Call INT_S.SetState(1, 1)
                    Else
                        Call INT_S.SetState(1, 0)
                    End If

                    If bolwait_Error_interrupt = True Then
                        Call INT_S.SetState(0, 1)
                    Else
                        Call INT_S.SetState(0, 0)
                    End If

                    ' The guard is released only after the whole snapshot has been taken. An error
                    ' part way through reaches the same reset in Err_Handler instead.
                    timer1go = False
                End If

            End If
        End If

        ' Exit Sub keeps a successful tick from falling through into Err_Handler.
        Exit Sub

Err_Handler:
        timer1go = False

    End Sub

    ''' <summary>
    ''' Stop button. It acts only when pressed (state 1) while the form is active. It halts the axis
    ''' and then unlocks every control that is locked during a move.
    ''' </summary>
    Private Sub DBoolean3_ButtonClick_1(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick

        If DefInstance.IsInitializing = False Then Exit Sub

        If e.state = 1 Then
            ' While the axis is waiting for in-position, an emergency stop is used. Otherwise a
            ' deceleration stop is issued with 0.1 as its second argument.
            If Text7.Text = "Wait INP" Then
                PCI_8158.B_8158_emg_stop(intChoiceAxisNo)
            Else
                PCI_8158.B_8158_sd_stop(intChoiceAxisNo, 0.1)
            End If
            ' Clearing in_move and both DBoolean2 buttons ends the move on the form's side,
            ' whichever stop was used.
            in_move = 0
            DBoolean2.SetState(0, False)
            DBoolean2.SetState(1, False)
            ' This blocks the UI thread for 50 ms before releasing the stop button itself, so the
            ' timer does not tick during that pause.
            System.Threading.Thread.Sleep(50)
            DBoolean3.SetState(0, False)
            ' Re-enabling Next_Card also makes the repeat-mode test in Timer1_Tick false, so no
            ' further automatic move is started.
            Next_Card.Enabled = True 'Test
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True
            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(16744576)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(16761024)
            grp_Single_axis_move_repeat_mode_0.Enabled = True
            grp_Single_axis_move_repeat_mode_1.Enabled = True
            grp_Single_axis_move_profile_0.Enabled = True
            grp_Single_axis_move_profile_1.Enabled = True
            Move_Delay.Enabled = True
            Distance.Enabled = True
            Start_Velocity.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If

    End Sub


    'Axis Button


    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
        ' Both polling guards and in_move are reset before switching. para_flag is 1 only while
        ' the display is refreshed for the newly chosen card, and it is set back to 0 afterwards.
        timer1go = False
        DBoolean2go = False
        in_move = 0
        para_flag = 1
        NextChoiceCardNo(CARDS_PCI_8158_Status)
        DisplayData()
        DisplayCardInfo()
        para_flag = 0

    End Sub

    ''' <summary>
    ''' Same sequence as Next_Card_Click, but it steps the axis within the active cards. It then
    ''' retitles the Velocity58 form with the new card and axis numbers. Str adds a leading space to
    ''' each number.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
        timer1go = False
        DBoolean2go = False
        in_move = 0
        para_flag = 1
        NextCoiceAxisNo(CARDS_PCI_8158_Status)
        DisplayData()
        DisplayCardInfo()
        Velocity58.DefInstance.Text = "PCI-8158 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)
        para_flag = 0
    End Sub

    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click

        ' bolInRWData stays True until the user dismisses the modal message box, so the timer does
        ' not poll during either the write or the message.
        bolInRWData = True
        Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini", MsgBoxStyle.OkOnly)
        bolInRWData = False

    End Sub

    ''' <summary>
    ''' Setting IsInitializing to False before closing makes any tick still queued exit at its first
    ''' check.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        bolOperate58a = False
        DefInstance.IsInitializing = False
        Me.Close()
        in_move = 0
    End Sub

    ''' <summary>
    ''' Two passes over every active card's eight axes. The first pass reads 8158.ini into the
    ''' per-axis arrays. The second pass reads 8158MC.ini and then, for each axis, sends the values
    ''' from both files to the driver. Settings reach the hardware only in the second pass, so the
    ''' first must run before it.
    ''' </summary>
    Public Sub Load_Config58()

        Dim i, axisIndex As Integer
        Dim ValueStr As String
        Dim SectionName As String
        Dim RetVal As Long

        Dim myCursor As System.Windows.Forms.Cursor

        ' The caller's cursor is saved here and restored at the end, so the wait cursor shows only
        ' while loading.
        myCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        DesFile = WinDir & "\8158.ini"

        ' The buffer is refilled with nulls before every read because the profile call writes the
        ' value into it. A key that is missing yields the default "0".
        ValueStr = New String(Chr(0), 255)
        RetVal = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", ValueStr, 256, DesFile)
        ValueStr = New String(Chr(0), 255)
        RetVal = GetPrivateProfileString("System", "DRVIER_Ver", "0", ValueStr, 256, DesFile)
        ValueStr = New String(Chr(0), 255)
        RetVal = GetPrivateProfileString("System", "DLL_Ver", "0", ValueStr, 256, DesFile)

        ' Only cards whose status entry is set are read. Each card owns eight consecutive axis
        ' numbers, so card 1 covers axes 8 to 15 and sections "Axis8" to "Axis15".
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) Then
                For axisIndex = 8 * i To 8 * i + 7

                    SectionName = "Axis" & axisIndex
                    ValueStr = New String(Chr(0), 255)

                    RetVal = GetPrivateProfileString(SectionName, "ALM_logic", "0", ValueStr, 256, DesFile)
                    alm_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ALM_Mode", "0", ValueStr, 256, DesFile)
                    alm_mode(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "INP_Enable", "0", ValueStr, 256, DesFile)
                    inp_enable(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "INP_Logic", "0", ValueStr, 256, DesFile)
                    inp_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "LIMIT_Logic", "0", ValueStr, 256, DesFile)
                    LIMIT_Logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "PCS_Logic", "0", ValueStr, 256, DesFile)
                    pcs_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "LTC_Logic", "0", ValueStr, 256, DesFile)
                    ltc_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ERC_Logic", "0", ValueStr, 256, DesFile)
                    erc_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ERC_Pulse_Width", "0", ValueStr, 256, DesFile)
                    ERC_Pulse_Width(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ERC_Mode", "0", ValueStr, 256, DesFile)
                    erc_mode(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "PLS_Iptmode", "0", ValueStr, 256, DesFile)
                    PLS_Iptmode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "PLS_logic", "0", ValueStr, 256, DesFile)
                    PLS_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "PLS_outmode", "0", ValueStr, 256, DesFile)
                    PLS_outmode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Move_Ratio", "0", ValueStr, 256, DesFile)
                    ' Move_Ratio is read as a Double, unlike the integer logic settings around it.
                    move_ratio(axisIndex) = CDbl(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "LTC_Src", "0", ValueStr, 256, DesFile)
                    ltc_src(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Feedback_Src", "0", ValueStr, 256, DesFile)
                    Feedback_Src(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Home_mode", "0", ValueStr, 256, DesFile)
                    Home_mode(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ORG_Logic", "0", ValueStr, 256, DesFile)
                    org_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "EZ_Logic", "0", ValueStr, 256, DesFile)
                    ez_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "EZ_Count", "0", ValueStr, 256, DesFile)
                    ez_count(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "ERC_Out", "0", ValueStr, 256, DesFile)
                    ERC_Out(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "PLUS_Limit", "0", ValueStr, 256, DesFile)
                    PLUS_Limit(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "NEG_Limit", "0", ValueStr, 256, DesFile)
                    NEG_Limit(axisIndex) = CDbl(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "FA_Speed", "0", ValueStr, 256, DesFile)
                    FA_Speed(axisIndex) = CDbl(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "SD_Mode", "0", ValueStr, 256, DesFile)
                    sd_mode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "SD_Logic", "0", ValueStr, 256, DesFile)
                    sd_logic(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "SD_Latch", "0", ValueStr, 256, DesFile)
                    sd_latch(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "SVON_logic", "0", ValueStr, 256, DesFile)
                    SVON_logic(axisIndex) = CInt(ValueStr) 'SVON

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Limit_mode", "0", ValueStr, 256, DesFile)
                    Limit_mode(axisIndex) = CInt(ValueStr)
                    ' A ratio of 0 is replaced with 1. Speed_range is checked here against
                    ' whatever value it already holds, and it is read and defaulted again in the
                    ' second pass.
                    If move_ratio(axisIndex) = 0.0# Then move_ratio(axisIndex) = 1.0#
                    If Speed_range(axisIndex) = 0.0# Then Speed_range(axisIndex) = 100000.0#

                Next axisIndex
            End If
        Next i


        ' Second pass over the same cards and axes. The arrays filled in the first pass are still
        ' held, and the hardware calls below use them.
        DesFile = WinDir & "\8158MC.ini"
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) Then
                For axisIndex = 8 * i To 8 * i + 7
                    SectionName = "Axis" & axisIndex
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "int_factor", "0", ValueStr, 256, DesFile)
                    ' int_factor is passed to the driver at the end of this axis's setup.
                    int_factor(axisIndex) = CInt(ValueStr)

                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Soft_Limit_enable", "0", ValueStr, 256, DesFile)
                    Soft_Limit_enable(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Soft_Limit_mode", "0", ValueStr, 256, DesFile)
                    Soft_Limit_mode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "sd_enable", "0", ValueStr, 256, DesFile)
                    sd_enable(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Speed_range", "0", ValueStr, 256, DesFile)
                    Speed_range(axisIndex) = CDbl(ValueStr)
                    ' A missing or zero Speed_range becomes 100000.
                    If Speed_range(axisIndex) = 0.0# Then Speed_range(axisIndex) = 100000.0#
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Fix_speed_flag", "0", ValueStr, 256, DesFile)
                    Fix_speed_flag(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_profile", "0", ValueStr, 256, DesFile)
                    Single_axis_move_profile(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_mode", "0", ValueStr, 256, DesFile)
                    Single_axis_move_mode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_repeat_mode", "0", ValueStr, 256, DesFile)
                    Single_axis_move_repeat_mode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_position_abs1", "0", ValueStr, 256, DesFile)
                    Single_axis_move_position_abs1(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_position_abs2", "0", ValueStr, 256, DesFile)
                    Single_axis_move_position_abs2(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_position_rel", "0", ValueStr, 256, DesFile)
                    Single_axis_move_position_rel(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_speed_min", "0", ValueStr, 256, DesFile)
                    Single_axis_move_speed_min(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_speed_max", "0", ValueStr, 256, DesFile)
                    Single_axis_move_speed_max(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_time_acc", "0", ValueStr, 256, DesFile)
                    Single_axis_move_time_acc(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_time_dec", "0", ValueStr, 256, DesFile)
                    Single_axis_move_time_dec(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_s_vsacc", "0", ValueStr, 256, DesFile)
                    Single_axis_move_s_vsacc(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_s_vsdec", "0", ValueStr, 256, DesFile)
                    Single_axis_move_s_vsdec(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Single_axis_move_delay", "0", ValueStr, 256, DesFile)
                    Single_axis_move_delay(axisIndex) = CDbl(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Manual_Pulser_move_input_mode", "0", ValueStr, 256, DesFile)
                    Manual_Pulser_move_input_mode(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(SectionName, "Manual_Pulser_move_input_inverse", "0", ValueStr, 256, DesFile)
                    Manual_Pulser_move_input_inverse(axisIndex) = CInt(ValueStr)
                    ValueStr = New String(Chr(0), 255)
                    ' Home_mode is read again from this file and overwrites the value from
                    ' 8158.ini. When the key is missing here, it becomes 0 even if 8158.ini set
                    ' it.
                    RetVal = GetPrivateProfileString(SectionName, "Home_mode", "0", ValueStr, 256, DesFile)
                    Home_mode(axisIndex) = CInt(ValueStr)


                    ' Each setting is applied per axis, in this order, right after that axis's
                    ' second-file values are read. An axis's earlier settings are already in the
                    ' card before the next axis is read.
                    PCI_8158.B_8158_set_limit_logic(axisIndex, LIMIT_Logic(axisIndex))
                    PCI_8158.B_8158_set_pcs_logic(axisIndex, pcs_logic(axisIndex)) 'PCS
                    PCI_8158.B_8158_set_ltc_logic(axisIndex, ltc_logic(axisIndex)) 'LTC
                    PCI_8158.B_8158_set_inp(axisIndex, inp_enable(axisIndex), inp_logic(axisIndex))
                    PCI_8158.B_8158_set_erc(axisIndex, erc_logic(axisIndex), ERC_Pulse_Width(axisIndex), erc_mode(axisIndex))
                    PCI_8158.B_8158_set_alm(axisIndex, alm_logic(axisIndex), alm_mode(axisIndex))
                    PCI_8158.B_8158_set_pls_iptmode(axisIndex, PLS_Iptmode(axisIndex), PLS_logic(axisIndex))
                    PCI_8158.B_8158_set_pls_outmode(axisIndex, PLS_outmode(axisIndex))
                    PCI_8158.B_8158_set_move_ratio(axisIndex, move_ratio(axisIndex))
                    PCI_8158.B_8158_set_latch_source(axisIndex, ltc_src(axisIndex))
                    PCI_8158.B_8158_set_feedback_src(axisIndex, Feedback_Src(axisIndex))
                    PCI_8158.B_8158_set_home_config(axisIndex, Home_mode(axisIndex), org_logic(axisIndex), ez_logic(axisIndex), ez_count(axisIndex), ERC_Out(axisIndex)) 'Home_Mode should always zero, or the home function will be in inpropriate condition
                    ' The soft limits are stored as Doubles but sent as Integers. CInt rounds
                    ' halves to even, so 100.5 becomes 100 and 101.5 becomes 102.
                    PCI_8158.B_8158_set_soft_limit(axisIndex, CInt(PLUS_Limit(axisIndex)), CInt(NEG_Limit(axisIndex)))
                    PCI_8158.B_8158_set_fa_speed(axisIndex, FA_Speed(axisIndex))


                    PCI_8158.B_8158_set_sd(axisIndex, sd_logic(axisIndex), sd_latch(axisIndex), sd_mode(axisIndex))
                    PCI_8158.B_8158_set_limit_mode(axisIndex, Limit_mode(axisIndex))


                    ' The enable call is made only when the flag is exactly 1. Any other value
                    ' disables the soft limit.
                    If Soft_Limit_enable(axisIndex) = 1 Then
                        PCI_8158.B_8158_enable_soft_limit(axisIndex, Soft_Limit_mode(axisIndex))
                    Else
                        PCI_8158.B_8158_disable_soft_limit(axisIndex)
                    End If

                    ' sd_enable is passed through unchanged, unlike Soft_Limit_enable, which only
                    ' enables when it equals 1.
                    PCI_8158.B_8158_enable_sd(axisIndex, sd_enable(axisIndex))

                    ' The servo output is driven from SVON_logic as read from 8158.ini.
                    PCI_8158.B_8158_set_servo(axisIndex, SVON_logic(axisIndex)) 'SVON

                    PCI_8158.B_8158_set_motion_int_factor(axisIndex, int_factor(axisIndex))
                Next axisIndex

                ' Once all eight axes of card i are set up, interrupts are switched on for that
                ' card. The flag is stored at index 2 * i, so card 1 uses element 2.
                INT_enable(2 * i) = 1
                PCI_8158.B_8158_int_control(i, INT_enable(2 * i))
            End If
        Next i

        'Reading End


        Me.Cursor = myCursor

    End Sub
End Class
