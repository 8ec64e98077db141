' Shows live status for the selected PCI-8154 axis and loads the saved per-axis settings into the
' card. A timer tick reads the axis through the B_8154 calls and writes I/O bits, speed, command,
' feedback, error and target positions, motion state, digital inputs and interrupt indicators onto
' the form, and it fires DBoolean2's click handler when a repeat run has finished. The handlers
' coordinate through shared flags: timer1go and DBoolean2go keep ticks from overlapping,
' bolInRWData pauses polling while settings are saved, and IsInitializing must be True before the
' tick or the stop button does anything. The stop button, the next card and next axis buttons,
' save and close change these flags or the selected card and axis. Load_Config54 reads two INI
' files under WinDir for every present card, writes each axis's settings to the hardware, and then
' enables interrupts on the card.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polls the axis chosen by intChoiceAxisNo and the card chosen by intChoiceCardNo. The work
    ''' runs only for the PCI-8154 card type and only after the three guard checks below pass.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim commandPos As Integer
        Dim feedbackPos As Double
        Dim targetPos As Double
        Dim tmpVel As Double

        ' Any runtime error in the tick jumps to Timer1Err, which only clears timer1go, so the
        ' next tick can run again instead of staying blocked.
        On Error GoTo Timer1Err

        If ChoiceCardType = "PCI-8154" Then
            ' The tick goes on only while IsInitializing is True. Close_Renamed_Click sets it to
            ' False, which stops polling after the form is closed.
            If Not DefInstance.IsInitializing Then Exit Sub

            ' bolInRWData is True while Save_Config_Click writes the INI files and shows its
            ' message box, so polling pauses until the save is done.
            If bolInRWData = True Then Exit Sub

            ' timer1go guards against re-entry while this tick is still running, and DBoolean2go
            ' blocks polling the same way. Next_Card and Next_Axis clear both flags.
            If timer1go = True Or DBoolean2go = True Then Exit Sub

            ' timer1go is set here and cleared at the end of the block or in the error handler, so
            ' exactly one of those two paths must release it.
            timer1go = True

            ' io_sts holds the axis I/O status word. Each line below masks one bit and sends it to
            ' the DBoolean4 indicator, in reverse order: bit value 1 goes to index 14 and 16384
            ' goes to index 0.
            B_8154_get_io_status(intChoiceAxisNo, io_sts)
            ' The masked value is either zero or the bit's own weight, not 0/1. For example,
            ' io_sts = 5 sends 1 to index 14, 4 to index 12, and 0 to every other index.
            DBoolean4.SetState(14, 1 And io_sts)
            DBoolean4.SetState(13, 2 And io_sts)
            DBoolean4.SetState(12, 4 And io_sts)
            DBoolean4.SetState(11, 8 And io_sts)
            DBoolean4.SetState(10, 16 And io_sts)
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


            ' When Single_axis_move_mode for this axis is 3, the speed is not read from the card
            ' and 0 is displayed instead.
            If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then
                B_8154_get_current_speed(intChoiceAxisNo, tmpVel)
            Else
                tmpVel = 0.0#
            End If

            ' Str puts a leading space before non-negative numbers, so these text boxes show
            ' values such as " 1500".
            Show_Vel.Text = Str(tmpVel)
            B_8154_get_command(intChoiceAxisNo, commandPos)
            Command_Position.Text = Str(commandPos)

            B_8154_get_position(intChoiceAxisNo, feedbackPos)
            Text5_1.Text = Str(feedbackPos)
            ' The position error is command minus feedback, with feedback rounded to an integer by
            ' CInt. For example, command 1000 and feedback 998.6 give 1000 - 999, which displays
            ' as " 1".
            Text5_2.Text = Str(commandPos - CInt(feedbackPos))

            B_8154_get_target_pos(intChoiceAxisNo, targetPos)
            Text5_3.Text = Str(targetPos)

            ' io_sts is reused here for the motion-done code, which replaces the I/O word read
            ' above. Check_io_sts turns that code into the text shown in Text7, and
            ' DBoolean3_ButtonClick checks that text.
            io_sts = B_8154_motion_done(intChoiceAxisNo)
            Text7.Text = Check_io_sts(io_sts)

            ' This fires when repeat mode 0 is selected, the motion-done code is 0 or between 16
            ' and 21 inclusive, and Next_Card is disabled. DBoolean3_ButtonClick re-enables
            ' Next_Card when it stops a move.
            If grp_Single_axis_move_repeat_mode_0.Checked = True And (io_sts = 0 Or (16 <= io_sts And io_sts <= 21)) And Next_Card.Enabled = False Then
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.BackColor = ColorTranslator.FromOle(16744576)
                DBoolean1.TopColor = ColorTranslator.FromOle(16761024)
                DBoolean2.BackColor = ColorTranslator.FromOle(16744576)
                DBoolean2.TopColor = ColorTranslator.FromOle(16761024)
                ' Both DBoolean2 states are cleared first. Then its click handler is called
                ' directly for index 0 and index 1, each with a state-0 event.
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))
            End If

            '04 PCI-8154 Read DIO port
            B_8154_get_gpio_input(intChoiceCardNo, DI_Data)
            ' Only the four lowest bits of the card's GPIO input word are shown. Bit value 1 goes
            ' to DI_B index 0, and bit value 8 goes to index 3.
            DI_B.SetState(0, 1 And DI_Data)
            DI_B.SetState(1, 2 And DI_Data)
            DI_B.SetState(2, 4 And DI_Data)
            DI_B.SetState(3, 8 And DI_Data)

            ' Index 1 of the interrupt indicators shows the normal-interrupt wait result. A result
            ' of 0 lights INT_B, 1000 turns both INT_B and INT_E off, and any other value lights
            ' INT_E.
            If retwait_Normal_interrupt = 0 Then
                INT_B.SetState(1, 1)
                INT_E.SetState(1, 0)
            ElseIf retwait_Normal_interrupt = 1000 Then
                INT_B.SetState(1, 0)
                INT_E.SetState(1, 0)
            Else
                INT_B.SetState(1, 0)
                INT_E.SetState(1, 1)
            End If

            ' Index 0 shows the error-interrupt wait result, using the same three cases as the
            ' normal interrupt above.
            If retwait_Error_interrupt = 0 Then
                INT_B.SetState(0, 1)
                INT_E.SetState(0, 0)
            ElseIf retwait_Error_interrupt = 1000 Then
                INT_B.SetState(0, 0)
                INT_E.SetState(0, 0)
            Else
                INT_B.SetState(0, 0)
                INT_E.SetState(0, 1)
            End If

            ' INT_S index 1 mirrors bolwait_Normal_interrupt, and index 0 below mirrors
            ' bolwait_Error_interrupt. Both are shared flags set outside this method.
            If bolwait_Normal_interrupt = True Then
                INT_S.SetState(1, 1)
            Else
                INT_S.SetState(1, 0)
            End If

            If bolwait_Error_interrupt = True Then
                INT_S.SetState(0, 1)
            Else
                INT_S.SetState(0, 0)
            End If
            ' Clearing the flag here lets the next tick through. If the card type is not PCI-8154,
            ' the flag is never set.
            timer1go = False

        End If

        Exit Sub

Timer1Err:
        timer1go = False
    End Sub
    ''' <summary>
    ''' Handles the stop button. Nothing happens unless IsInitializing is True and the button was
    ''' pressed into state 1.
    ''' </summary>
    Private Sub DBoolean3_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.state = 1 Then
            ' "Wait INP" is the Text7 value that the tick last wrote from Check_io_sts. In that
            ' case the axis gets B_8154_emg_stop; otherwise it gets B_8154_sd_stop with 0.1.
            If Text7.Text = "Wait INP" Then
                B_8154_emg_stop(intChoiceAxisNo)
            Else
                B_8154_sd_stop(intChoiceAxisNo, 0.1)
            End If
            in_move = False
            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
            ' The 300 ms sleep blocks the UI thread before the stop button is reset and the
            ' controls are enabled again.
            System.Threading.Thread.Sleep(300)

            DBoolean3.SetState(0, 0)

            ' Re-enabling Next_Card also turns off the repeat-finish check in the tick, because
            ' that check requires Next_Card to be disabled.
            Next_Card.Enabled = True
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True

            ' This sets DBoolean1 back to control mode with the same colours the tick uses after a
            ' repeat run.
            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = ColorTranslator.FromOle(16744576)
            DBoolean1.TopColor = ColorTranslator.FromOle(16761024)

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
    ''' <summary>
    ''' Clearing timer1go and DBoolean2go lets polling resume for the new card even if a tick had
    ''' left them set. para_flag is 1 only while the selection changes and the form is redisplayed.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        timer1go = False
        DBoolean2go = False
        in_move = False

        para_flag = 1

        ' NextChoiceCardNo takes the card presence table, so the selection can be moved by it.
        ' DisplayData and DisplayCardInfo then refresh the form for the new selection.
        NextChoiceCardNo(CARDS_PCI_8154_Status)
        DisplayData()
        DisplayCardInfo()

        para_flag = 0
    End Sub
    ''' <summary>
    ''' Does the same flag reset as Next_Card_Click, but moves to the next axis through
    ''' NextCoiceAxisNo.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click

        timer1go = False
        DBoolean2go = False
        in_move = False

        para_flag = 1

        NextCoiceAxisNo(CARDS_PCI_8154_Status)

        DisplayData()

        DisplayCardInfo()

        ' Updates the Velocity54 form's title with the new card and axis numbers. Str adds a
        ' leading space before each number.
        Velocity54.DefInstance.Text = "PCI-8154 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)

        para_flag = 0
    End Sub
    '06 PCI-8154 Save Parameter
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData stays True through the save and the modal message box, so Timer1_Tick exits
        ' early during the whole save.
        bolInRWData = True

        Save_Config54()

        MsgBox("Save to " & WinDir & "\8154.ini & 8154MC.ini")

        bolInRWData = False
    End Sub
    ''' <summary>
    ''' Setting IsInitializing to False makes Timer1_Tick and DBoolean3_ButtonClick return at once
    ''' from then on.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        bolOperate54a = False
        DefInstance.IsInitializing = False

        Me.Close()

        in_move = False
    End Sub

    '04 PCI-8154 Read Parameter
    Public Sub Load_Config54()
        Dim tmpStr As String
        Dim i As Integer
        Dim j As Integer
        Dim len_str As Long
        Dim Buffer As String
        Dim tmpCursor As System.Windows.Forms.Cursor
        ' The current cursor is saved and restored at the end, while the wait cursor shows during
        ' the slow file reads.
        tmpCursor = Me.Cursor

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        '********** PCI-8154 Initialize ********************
        '***************時間 要注意 要先讀取並設定PARAMETER******************
        '11/29 時間 要注意 要先讀取並設定PARAMETER

        'MOTIONCREATOR
        DesFile = WinDir & "\8154.ini"

        Buffer = New String(CChar(vbNullChar), 255)

        len_str = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", Buffer, 256, DesFile)

        Buffer = New String(CChar(vbNullChar), 255)

        len_str = GetPrivateProfileString("System", "DRVIER_Ver", "0", Buffer, 256, DesFile)

        Buffer = New String(CChar(vbNullChar), 255)

        len_str = GetPrivateProfileString("System", "DLL_Ver", "0", Buffer, 256, DesFile)

        ' Card i owns axes 4*i to 4*i+3, read from INI sections named "Axis" plus the axis number.
        ' For example, card 1 uses Axis4 to Axis7. Cards whose CARDS_PCI_8154_Status entry is
        ' False are skipped.
        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) = True Then

                For j = 4 * i To 4 * i + 3

                    tmpStr = "Axis" & j

                    Buffer = New String(CChar(vbNullChar), 255)
                    ' A missing key returns the default "0". The returned text is assigned to the
                    ' per-axis array, and with Option Strict Off any conversion happens
                    ' implicitly.
                    len_str = GetPrivateProfileString(tmpStr, "ALM_logic", "0", Buffer, 256, DesFile)
                    alm_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ALM_Mode", "0", Buffer, 256, DesFile)
                    alm_mode(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "INP_Enable", "0", Buffer, 256, DesFile)
                    inp_enable(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "INP_Logic", "0", Buffer, 256, DesFile)
                    inp_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "LIMIT_Logic", "0", Buffer, 256, DesFile)
                    LIMIT_Logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "PCS_Logic", "0", Buffer, 256, DesFile)
                    pcs_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "LTC_Logic", "0", Buffer, 256, DesFile)
                    ltc_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ERC_Logic", "0", Buffer, 256, DesFile)
                    erc_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ERC_Pulse_Width", "0", Buffer, 256, DesFile)
                    ERC_Pulse_Width(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ERC_Mode", "0", Buffer, 256, DesFile)
                    erc_mode(j) = Buffer


                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "PLS_Iptmode", "0", Buffer, 256, DesFile)
                    PLS_Iptmode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "PLS_logic", "0", Buffer, 256, DesFile)
                    PLS_logic(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "PLS_outmode", "0", Buffer, 256, DesFile)
                    PLS_outmode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Move_Ratio", "0", Buffer, 256, DesFile)
                    move_ratio(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "LTC_Src", "0", Buffer, 256, DesFile)
                    ltc_src(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Feedback_Src", "0", Buffer, 256, DesFile)
                    Feedback_Src(j) = Buffer


                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Home_mode", "0", Buffer, 256, DesFile)
                    Home_mode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ORG_Logic", "0", Buffer, 256, DesFile)
                    org_logic(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "EZ_Logic", "0", Buffer, 256, DesFile)
                    ez_logic(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "EZ_Count", "0", Buffer, 256, DesFile)
                    ez_count(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "ERC_Out", "0", Buffer, 256, DesFile)
                    ERC_Out(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "PLUS_Limit", "0", Buffer, 256, DesFile)
                    PLUS_Limit(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "NEG_Limit", "0", Buffer, 256, DesFile)
                    NEG_Limit(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "FA_Speed", "0", Buffer, 256, DesFile)
                    FA_Speed(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "SD_Mode", "0", Buffer, 256, DesFile)
                    sd_mode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "SD_Logic", "0", Buffer, 256, DesFile)
                    sd_logic(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "SD_Latch", "0", Buffer, 256, DesFile)
                    sd_latch(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "SVON_logic", "0", Buffer, 256, DesFile)
                    SVON_logic(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Limit_mode", "0", Buffer, 256, DesFile)
                    Limit_mode(j) = Buffer

                    ' A missing or zero Move_Ratio becomes 1, so B_8154_set_move_ratio never gets
                    ' a zero ratio.
                    If move_ratio(j) = 0.0# Then
                        move_ratio(j) = 1.0#
                    End If
                    If Speed_range(j) = 0.0# Then
                        Speed_range(j) = 100000
                    End If

                Next j

            End If

        Next i


        '***********************************************
        DesFile = WinDir & "\8154MC.ini"

        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) = True Then

                ' The same four axes per card are revisited. These settings come from 8154MC.ini,
                ' the file Save_Config54 writes together with 8154.ini.
                For j = 4 * i To 4 * i + 3

                    tmpStr = "Axis" & j

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "int_factor", "0", Buffer, 256, DesFile)
                    int_factor(j) = Buffer


                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Soft_Limit_enable", "0", Buffer, 256, DesFile)
                    Soft_Limit_enable(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Soft_Limit_mode", "0", Buffer, 256, DesFile)
                    Soft_Limit_mode(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "sd_enable", "0", Buffer, 256, DesFile)
                    sd_enable(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Speed_range", "0", Buffer, 256, DesFile)
                    Speed_range(j) = Buffer
                    ' A Speed_range of 0, which is also the result when the key is missing, is
                    ' replaced with 100000.
                    If Speed_range(j) = 0.0# Then
                        Speed_range(j) = 100000
                    End If

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Fix_speed_flag", "0", Buffer, 256, DesFile)
                    Fix_speed_flag(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_profile", "0", Buffer, 256, DesFile)
                    Single_axis_move_profile(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_mode", "0", Buffer, 256, DesFile)
                    Single_axis_move_mode(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_repeat_mode", "0", Buffer, 256, DesFile)
                    Single_axis_move_repeat_mode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_position_abs1", "0", Buffer, 256, DesFile)
                    Single_axis_move_position_abs1(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_position_abs2", "0", Buffer, 256, DesFile)
                    Single_axis_move_position_abs2(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_position_rel", "0", Buffer, 256, DesFile)
                    Single_axis_move_position_rel(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_speed_min", "0", Buffer, 256, DesFile)
                    Single_axis_move_speed_min(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_speed_max", "0", Buffer, 256, DesFile)
                    Single_axis_move_speed_max(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_time_acc", "0", Buffer, 256, DesFile)
                    Single_axis_move_time_acc(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_time_dec", "0", Buffer, 256, DesFile)
                    Single_axis_move_time_dec(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_s_vsacc", "0", Buffer, 256, DesFile)
                    Single_axis_move_s_vsacc(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_s_vsdec", "0", Buffer, 256, DesFile)
                    Single_axis_move_s_vsdec(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Single_axis_move_delay", "0", Buffer, 256, DesFile)
                    Single_axis_move_delay(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Manual_Pulser_move_input_mode", "0", Buffer, 256, DesFile)
                    Manual_Pulser_move_input_mode(j) = Buffer
                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Manual_Pulser_move_input_inverse", "0", Buffer, 256, DesFile)
                    Manual_Pulser_move_input_inverse(j) = Buffer

                    Buffer = New String(CChar(vbNullChar), 255)
                    len_str = GetPrivateProfileString(tmpStr, "Home_mode", "0", Buffer, 256, DesFile)
                    ' Home_mode is read again from 8154MC.ini and overwrites the value from
                    ' 8154.ini. So the value passed to B_8154_set_home_config comes from the
                    ' second file whenever that file has the key, and is otherwise the default 0.
                    Home_mode(j) = Buffer

                    ' From here each axis's settings go to the card, using values gathered from
                    ' both files for the axis j.
                    B_8154_set_limit_logic(j, LIMIT_Logic(j))
                    B_8154_set_pcs_logic(j, pcs_logic(j))
                    B_8154_set_ltc_logic(j, ltc_logic(j))
                    B_8154_set_inp(j, inp_enable(j), inp_logic(j))
                    B_8154_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))
                    B_8154_set_alm(j, alm_logic(j), alm_mode(j))

                    B_8154_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
                    B_8154_set_pls_outmode(j, PLS_outmode(j))
                    B_8154_set_move_ratio(j, move_ratio(j))
                    B_8154_set_latch_source(j, ltc_src(j))
                    B_8154_set_feedback_src(j, Feedback_Src(j))

                    ' The home configuration combines mode, ORG and EZ logic, the EZ count and the
                    ' ERC output flag, all read earlier for the same axis.
                    B_8154_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))
                    B_8154_set_soft_limit(j, PLUS_Limit(j), NEG_Limit(j))
                    B_8154_set_fa_speed(j, FA_Speed(j))

                    B_8154_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))
                    B_8154_set_limit_mode(j, Limit_mode(j))

                    ' Soft limits are enabled only when the flag is 1; any other value disables
                    ' them.
                    If Soft_Limit_enable(j) = 1 Then
                        B_8154_enable_soft_limit(j, Soft_Limit_mode(j))
                    Else
                        B_8154_disable_soft_limit(j)
                    End If

                    ' The slow-down input setting is applied after its logic, latch and mode were
                    ' set by B_8154_set_sd.
                    B_8154_enable_sd(j, sd_enable(j))

                    ' The servo-on output and the motion interrupt factor are the last per-axis
                    ' settings, applied after the axis is configured.
                    B_8154_set_servo(j, SVON_logic(j))
                    B_8154_set_motion_int_factor(j, int_factor(j))
                Next j

                ' Card interrupts are enabled once per card, after all four of its axes are set
                ' up. The flag is stored at index 2*i, so card 1 uses INT_enable(2).
                INT_enable(2 * i) = 1
                B_8154_int_control(i, INT_enable(2 * i))
            End If
        Next i
        ' Restores the cursor that was active before loading started.
        Me.Cursor = tmpCursor
    End Sub
End Class
