' Part of the form class fouraxisoperate54. It holds the change handlers for the second axis panel
' and the routine that loads axis settings from two INI files. The handlers copy what the user
' types or checks into shared per-axis arrays, indexed by intChoiceAxisNo2, and put back the last
' stored value when the input is not numeric. Load_Config54 first fills the hardware-setting
' arrays from 8154.ini in the Windows directory for every present card. It then reads the per-axis
' motion settings from 8154MC.ini and passes everything to the card through the B_8154_* calls,
' one axis at a time.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form






    ''' <summary>
    ''' Keeps Single_axis_move_speed_max for the axis chosen in slot 2 in step with its textbox,
    ''' then rescales the chart to the largest of the four maximum-velocity boxes.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_2.TextChanged

		' The rest of the handler runs only while IsInitializing is True; otherwise it returns at
		' once.
		If Not Me.IsInitializing Then Exit Sub

        ' Any runtime error after this point jumps to the message box, including CDbl failing on
        ' non-numeric text in one of the other three velocity boxes. Whatever was stored before
        ' the error stays stored.
        On Error GoTo Maximum_Velocity_2_Error
        ' While para_flag is 1, the text is neither copied into the array nor used to rescale the
        ' chart.
        If para_flag = 1 Then
            Exit Sub
        End If
		If IsNumeric(Maximum_Velocity_2.Text) Then
            Single_axis_move_speed_max(Me.intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
		Else
            ' Non-numeric text is replaced with the last stored value. This assignment raises
            ' TextChanged again, and that second pass finds numeric text and stores the same value
            ' back.
            Maximum_Velocity_2.Text = CStr(Single_axis_move_speed_max(Me.intChoiceAxisNo2))
		End If

        ' Picks the largest of the four boxes. Because the tests use >= and run in order, a tie
        ' goes to the lower-numbered box. For example, 500, 800, 800, 200 picks box 2, and four
        ' equal values pick box 1. The chart receives the array value for that slot's axis, not
        ' the text itself.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And _
        CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And _
        CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(Me.intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And _
        CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And _
        CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(Me.intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And _
         CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And _
         CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(Me.intChoiceAxisNo3))
        Else
            DChartMaxMin(Single_axis_move_speed_max(Me.intChoiceAxisNo4))
        End If

        Exit Sub
Maximum_Velocity_2_Error:
        ' The same text appears for every error caught by On Error, not only for format errors.
        MsgBox("Float Number required ")

    End Sub


    ''' <summary>
    ''' Follows the velocity handler's pattern for the slot-2 acceleration time, without the chart
    ''' update.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_2.TextChanged

        If Not Me.IsInitializing Then Exit Sub
        On Error GoTo T_Acceleration_2_Error
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Acceleration_2.Text) Then
            Single_axis_move_time_acc(Me.intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Else
            ' Restores the last stored acceleration time; the resulting TextChanged stores that
            ' same value again.
            T_Acceleration_2.Text = CStr(Single_axis_move_time_acc(Me.intChoiceAxisNo2))
        End If

        Exit Sub
T_Acceleration_2_Error:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same pattern for the slot-2 deceleration time.
    ''' </summary>
    Private Sub T_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_2.TextChanged

        If Not Me.IsInitializing Then Exit Sub

        On Error GoTo T_Deceleration_2_Error
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Deceleration_2.Text) Then
            Single_axis_move_time_dec(Me.intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(Single_axis_move_time_dec(Me.intChoiceAxisNo2))
        End If

        Exit Sub
T_Deceleration_2_Error:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Repeat OFF and ON act as a pair. Only the button that becomes checked writes a value, so the
    ''' uncheck event of its partner changes nothing. OFF stores 0.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged

        ' This handler tests IsInitializing on DefInstance, not on Me.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' eventSender is Object, so reading Checked is a late-bound call, which Option Strict Off
        ' permits.
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(Me.intChoiceAxisNo2) = 0
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged

        If Not DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            ' ON stores 1 for the axis in slot 2.
            Single_axis_move_repeat_mode(Me.intChoiceAxisNo2) = 1
        End If
    End Sub

    ''' <summary>
    ''' Reads both INI files and programs every axis of each card whose CARDS_PCI_8154_Status entry
    ''' is True. Keys missing from a file come back as the default "0", so unset settings load as
    ''' zero unless a fallback follows.
    ''' </summary>
    Sub Load_Config54()

        Dim i, nCardNo As Integer
        Dim ProfileStr, mesg As String
        Dim temp As Long
        Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor

        ' The wait cursor is undone in Finally. An exception from a CInt or CDbl conversion or
        ' from a card call still reaches the caller, but only after the cursor is restored.
        Me.Cursor = Cursors.WaitCursor
        Try

        ' DesFile is shared state; it is pointed at the second file before the second loop.
        DesFile = WinDir & "\8154.ini"
        ' Each read starts from a fresh buffer of NUL characters, so text from the previous key
        ' cannot carry over.
        ProfileStr = New String(Chr(0), 255)

        temp = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", ProfileStr, 256, DesFile)
        ProfileStr = New String(Chr(0), 255)
        temp = GetPrivateProfileString("System", "DRVIER_Ver", "0", ProfileStr, 256, DesFile)
        ProfileStr = New String(Chr(0), 255)
        temp = GetPrivateProfileString("System", "DLL_Ver", "0", ProfileStr, 256, DesFile)

        ' Card numbers run from 0 to MAX_CARDS_PCI_8154 - 1; cards whose status is not True are
        ' skipped completely.
        For nCardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(nCardNo) = True Then
                ' Each card owns four consecutive axis numbers, 4n to 4n+3. Card 1, for example,
                ' reads sections Axis4 to Axis7, and the same i indexes every per-axis array.
                For i = 4 * nCardNo To 4 * nCardNo + 3
                    mesg = "Axis" & CStr(i)
                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ALM_logic", "0", ProfileStr, 256, DesFile)
                    ' CInt raises an error if the stored text cannot be converted, and that error
                    ' ends the whole load.
                    alm_logic(i) = CInt(ProfileStr)
                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ALM_Mode", "0", ProfileStr, 256, DesFile)
                    alm_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "INP_Enable", "0", ProfileStr, 256, DesFile)
                    inp_enable(i) = CInt(ProfileStr)
                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "INP_Logic", "0", ProfileStr, 256, DesFile)
                    inp_logic(i) = CInt(ProfileStr)


                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "LIMIT_Logic", "0", ProfileStr, 256, DesFile)
                    LIMIT_Logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "PCS_Logic", "0", ProfileStr, 256, DesFile)
                    pcs_logic(i) = CInt(ProfileStr)


                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "LTC_Logic", "0", ProfileStr, 256, DesFile)
                    ltc_logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ERC_Logic", "0", ProfileStr, 256, DesFile)
                    erc_logic(i) = CInt(ProfileStr)
                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ERC_Pulse_Width", "0", ProfileStr, 256, DesFile)
                    ERC_Pulse_Width(i) = CInt(ProfileStr)
                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ERC_Mode", "0", ProfileStr, 256, DesFile)
                    erc_mode(i) = CInt(ProfileStr)


                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "PLS_Iptmode", "0", ProfileStr, 256, DesFile)
                    PLS_Iptmode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "PLS_logic", "0", ProfileStr, 256, DesFile)
                    PLS_logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "PLS_outmode", "0", ProfileStr, 256, DesFile)
                    PLS_outmode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Move_Ratio", "0", ProfileStr, 256, DesFile)
                    ' Move_Ratio is read as a Double, unlike the integer logic and mode settings
                    ' around it.
                    move_ratio(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "LTC_Src", "0", ProfileStr, 256, DesFile)
                    ltc_src(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Feedback_Src", "0", ProfileStr, 256, DesFile)
                    Feedback_Src(i) = CInt(ProfileStr)


                    ProfileStr = New String(Chr(0), 255)
                    ' This Home_mode value is later replaced by the one read from 8154MC.ini for
                    ' the same axis, before it is used.
                    temp = GetPrivateProfileString(mesg, "Home_mode", "0", ProfileStr, 256, DesFile)
                    Home_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ORG_Logic", "0", ProfileStr, 256, DesFile)
                    org_logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "EZ_Logic", "0", ProfileStr, 256, DesFile)
                    ez_logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "EZ_Count", "0", ProfileStr, 256, DesFile)
                    ez_count(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "ERC_Out", "0", ProfileStr, 256, DesFile)
                    ERC_Out(i) = CInt(ProfileStr)


                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "PLUS_Limit", "0", ProfileStr, 256, DesFile)
                    ' PLUS_Limit and NEG_Limit are read as Doubles and passed to
                    ' B_8154_set_soft_limit in the second loop.
                    PLUS_Limit(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "NEG_Limit", "0", ProfileStr, 256, DesFile)
                    NEG_Limit(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "FA_Speed", "0", ProfileStr, 256, DesFile)
                    FA_Speed(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "SD_Mode", "0", ProfileStr, 256, DesFile)
                    sd_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "SD_Logic", "0", ProfileStr, 256, DesFile)
                    sd_logic(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "SD_Latch", "0", ProfileStr, 256, DesFile)
                    sd_latch(i) = CInt(ProfileStr)

                    temp = GetPrivateProfileString(mesg, "SVON_logic", "0", ProfileStr, 256, DesFile)
                    SVON_logic(i) = CInt(ProfileStr)

                    temp = GetPrivateProfileString(mesg, "Limit_mode", "0", ProfileStr, 256, DesFile)
                    Limit_mode(i) = CInt(ProfileStr)

                    ' A move ratio of 0, whether stored or missing, is replaced by 1.
                    If move_ratio(i) = 0 Then
                        move_ratio(i) = 1
                    End If
                    ' Speed_range is not read from this file, so this test sees whatever the array
                    ' already held. The second loop reads it and applies the same 100000 fallback.
                    If Speed_range(i) = 0 Then
                        Speed_range(i) = 100000
                    End If
                Next i
            End If

        Next nCardNo

        ' The second loop starts only after the first has covered every card, so all hardware
        ' values from 8154.ini are already in the arrays.
        DesFile = WinDir & "\8154MC.ini"
        For nCardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(nCardNo) = True Then
                For i = 4 * nCardNo To 4 * nCardNo + 3
                    mesg = "Axis" & CStr(i)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "int_factor", "0", ProfileStr, 256, DesFile)
                    ' int_factor is passed to B_8154_set_motion_int_factor at the end of this
                    ' axis.
                    int_factor(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Soft_Limit_enable", "0", ProfileStr, 256, DesFile)
                    Soft_Limit_enable(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Soft_Limit_mode", "0", ProfileStr, 256, DesFile)
                    Soft_Limit_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "sd_enable", "0", ProfileStr, 256, DesFile)
                    sd_enable(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Speed_range", "0", ProfileStr, 256, DesFile)
                    ' A Speed_range of 0 or a missing entry becomes 100000. For example, a file
                    ' value of 50000 is kept, while 0 becomes 100000.
                    Speed_range(i) = CDbl(ProfileStr)
                    If Speed_range(i) = 0 Then
                        Speed_range(i) = 100000
                    End If

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Fix_speed_flag", "0", ProfileStr, 256, DesFile)
                    Fix_speed_flag(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_profile", "0", ProfileStr, 256, DesFile)
                    ' The Single_axis_move_* values that follow fill the same arrays that the
                    ' change handlers above update for the axis in slot 2.
                    Single_axis_move_profile(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_mode", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_repeat_mode", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_repeat_mode(i) = CInt(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_position_abs1", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_position_abs1(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_position_abs2", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_position_abs2(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_position_rel", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_position_rel(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_speed_min", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_speed_min(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_speed_max", "0", ProfileStr, 256, DesFile)
                    ' This is the array the velocity handler writes and passes to DChartMaxMin.
                    Single_axis_move_speed_max(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_time_acc", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_time_acc(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_time_dec", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_time_dec(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_s_vsacc", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_s_vsacc(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_s_vsdec", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_s_vsdec(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Single_axis_move_delay", "0", ProfileStr, 256, DesFile)
                    Single_axis_move_delay(i) = CDbl(ProfileStr)

                    ProfileStr = New String(Chr(0), 255)
                    temp = GetPrivateProfileString(mesg, "Home_mode", "0", ProfileStr, 256, DesFile)
                    ' Replaces the Home_mode read from 8154.ini. If the key is missing here, the
                    ' axis ends up with 0 even when the first file gave another value.
                    Home_mode(i) = CInt(ProfileStr)

                    ' The card is programmed only after both files have been read for this axis,
                    ' so each call receives its final values.
                    Call B_8154_set_limit_logic(i, LIMIT_Logic(i))
                    Call B_8154_set_pcs_logic(i, pcs_logic(i))
                    Call B_8154_set_ltc_logic(i, ltc_logic(i))
                    Call B_8154_set_inp(i, inp_enable(i), inp_logic(i))
                    Call B_8154_set_erc(i, erc_logic(i), ERC_Pulse_Width(i), erc_mode(i))
                    Call B_8154_set_alm(i, alm_logic(i), alm_mode(i))
                    Call B_8154_set_pls_iptmode(i, PLS_Iptmode(i), PLS_logic(i))
                    Call B_8154_set_pls_outmode(i, PLS_outmode(i))
                    Call B_8154_set_move_ratio(i, move_ratio(i))
                    Call B_8154_set_latch_source(i, ltc_src(i))
                    Call B_8154_set_feedback_src(i, Feedback_Src(i))

                    ' Uses Home_mode from 8154MC.ini together with org_logic, ez_logic, ez_count
                    ' and ERC_Out from 8154.ini.
                    Call B_8154_set_home_config(i, Home_mode(i), org_logic(i), ez_logic(i), ez_count(i), ERC_Out(i))

                    ' The limit values are set whether or not soft limits get enabled below.
                    Call B_8154_set_soft_limit(i, PLUS_Limit(i), NEG_Limit(i))

                    Call B_8154_set_fa_speed(i, FA_Speed(i))

                    Call B_8154_set_sd(i, sd_logic(i), sd_latch(i), sd_mode(i))
                    Call B_8154_set_limit_mode(i, Limit_mode(i))
                    ' The soft limit is enabled only when the flag is exactly 1. For any other
                    ' value it is disabled.
                    If Soft_Limit_enable(i) = 1 Then
                        Call B_8154_enable_soft_limit(i, Soft_Limit_mode(i))
                    Else
                        Call B_8154_disable_soft_limit(i)
                    End If
                    ' sd_enable is passed unchanged, with no 0-or-1 test such as the soft-limit
                    ' branch uses.
                    Call B_8154_enable_sd(i, sd_enable(i))

                    Call B_8154_set_servo(i, SVON_logic(i))

                    Call B_8154_set_motion_int_factor(i, int_factor(i))

                Next i

                ' Runs once per card after its four axes. It sets element 2*nCardNo, so card 1
                ' uses element 2; this routine never touches odd elements.
                INT_enable(2 * nCardNo) = 1
                Call B_8154_int_control(nCardNo, INT_enable(2 * nCardNo))
            End If

        Next nCardNo

        Finally
        ' Runs on every exit path, including errors, so the form is never left with the wait
        ' cursor.
        Me.Cursor = oldCursor
        End Try

    End Sub

End Class
