' Keeps the motion settings of two selected axes in step with the form's text boxes and radio
' buttons, and loads each present card's axis settings from two INI files and sends them to the
' card. Each text handler parses its box into a shared per-axis array at intChoiceAxisNo1 or
' intChoiceAxisNo2. When the text is not numeric, the handler writes the stored value back into
' the box instead. The two maximum-velocity handlers also rescale the chart through DChartMaxMin.
' Load_Config02 reads 8102.ini in one pass, then reads 8102MC.ini in a second pass that also
' pushes every value from both files to the card.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate02
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Stores axis 1's maximum speed, then passes the larger of the two maximum-velocity boxes to
    ''' DChartMaxMin, so the chart scale covers both axes whichever box changed.
    ''' </summary>
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        ' The handler goes on only while DefInstance.IsInitializing is True; at any other time it
        ' returns before touching the arrays.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Besides bad input, the error handler catches a CDbl failure on Maximum_Velocity_2's text
        ' in the comparison below. In that case the value already stored for axis 1 stays, and the
        ' chart is not rescaled.
        On Error GoTo ErrHandler
        ' A para_flag of 1 stops every text handler from writing, so the boxes can be filled
        ' without their text being parsed back into the arrays.
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(Maximum_Velocity_1.Text) = True) Then
            Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        Else
            ' Putting the stored value back raises TextChanged again. The nested call now sees
            ' numeric text, stores the same value and runs the chart comparison itself.
            Maximum_Velocity_1.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo1))
        End If
        ' With 5000 in box 1 and 3000 in box 2, the chart gets axis 1's 5000. With equal values
        ' the Else branch passes axis 2's value, which is the same number.
        If (CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text)) Then
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same parse-or-restore pattern for axis 1's deceleration time. Time values do not affect the
    ''' chart, so no DChartMaxMin call follows.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(T_Deceleration_1.Text) = True) Then
            Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
        Else
            T_Deceleration_1.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Axis 1's acceleration time, stored in the array that Load_Config02 fills from the
    ''' Single_axis_move_time_acc key.
    ''' </summary>
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(T_Acceleration_1.Text) = True) Then
            Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Else
            T_Acceleration_1.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The pair of radio buttons writes 0 or 1 into the repeat-mode array. Acting only when sender
    ''' is checked means the event from the button being cleared changes nothing, so one selection
    ''' writes exactly once. With Option Strict Off, sender.Checked is resolved at run time.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0
        End If
    End Sub
    Private Sub Repeat_Mode_ON_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Stores axis 2's start speed in the minimum-speed array; this value does not take part in the
    ''' chart scaling.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(Start_Velocity_2.Text) = True) Then
            Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
        Else
            Start_Velocity_2.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Mirror of the axis 1 maximum-velocity handler, writing at intChoiceAxisNo2.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(Maximum_Velocity_2.Text) = True) Then
            Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
        Else
            Maximum_Velocity_2.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        ' Same comparison as in the axis 1 handler, so the chart gets the larger maximum no matter
        ' which of the two boxes was edited.
        If (CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text)) Then
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Axis 2's acceleration time; a non-numeric entry is replaced by the stored value, as for axis
    ''' 1.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(T_Acceleration_2.Text) = True) Then
            Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Else
            T_Acceleration_2.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If (IsNumeric(T_Deceleration_2.Text) = True) Then
            Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Axis 2's repeat-mode pair; as for axis 1, only the newly checked button writes.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
        End If
    End Sub
    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
        End If
    End Sub

    ''' <summary>
    ''' Loads the driver settings of every axis on each present card from 8102.ini, then the motion
    ''' settings from 8102MC.ini, and programs each axis through the B_8102 calls. The card's
    ''' interrupt control is set once both of its axes are done. All results go into shared arrays
    ''' indexed by axis number, which the handlers above also use.
    ''' </summary>
    Public Sub Load_Config02()

        Dim ch_temp As String
        Dim nSize As Long
        Dim cardIndex As Integer, k As Integer
        Dim mystr As String
        Dim Curcor_bak As System.Windows.Forms.Cursor
        ' The current cursor is saved so the Finally block can restore it however the method ends.
        Curcor_bak = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        ' There is no Catch. A key whose text CInt or CDbl cannot convert raises an exception to
        ' the caller, and the axes and cards not yet reached keep their earlier values.
        Try
        ' DesFile is a shared field. It names this file for the first pass and is reassigned to
        ' the motion file before the second pass.
        DesFile = WinDir & "\8102.ini"
        ' A fresh buffer of Chr(0) characters gives the API room to copy into. A missing key or
        ' section yields the default "0".
        ch_temp = New String(Chr(0), 255)
        nSize = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", ch_temp, 256, DesFile)

        ch_temp = New String(Chr(0), 255)
        nSize = GetPrivateProfileString("System", "DRVIER_Ver", "0", ch_temp, 256, DesFile)

        ch_temp = New String(Chr(0), 255)
        nSize = GetPrivateProfileString("System", "DLL_Ver", "0", ch_temp, 256, DesFile)


        ' cardIndex counts cards, not axes. Each card owns two axes, e.g. card 1
        ' covers sections "Axis2" and "Axis3".
        For cardIndex = 0 To MAX_CARDS_PCI_8102 - 1

            ' Cards whose status is False are skipped, so their axes keep whatever the arrays
            ' already held.
            If CARDS_PCI_8102_Status(cardIndex) Then


                ' Each card's two axis numbers are 2 * cardIndex and the next one; for example,
                ' card 2 reads sections "Axis4" and "Axis5".
                For k = 2 * cardIndex To 2 * cardIndex + 1

                    ' Read Driver Configuration File

                    mystr = "Axis" & k

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ALM_logic", "0", ch_temp, 256, DesFile)
                    ' The text read from the file is converted here; a non-numeric entry makes
                    ' CInt throw, which ends the method.
                    alm_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ALM_Mode", "0", ch_temp, 256, DesFile)
                    alm_mode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "INP_Enable", "0", ch_temp, 256, DesFile)
                    inp_enable(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "INP_Logic", "0", ch_temp, 256, DesFile)
                    inp_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "LIMIT_Logic", "0", ch_temp, 256, DesFile)
                    LIMIT_Logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "PCS_Logic", "0", ch_temp, 256, DesFile)
                    pcs_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "LTC_Logic", "0", ch_temp, 256, DesFile)
                    ltc_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ERC_Logic", "0", ch_temp, 256, DesFile)
                    erc_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ERC_Pulse_Width", "0", ch_temp, 256, DesFile)
                    ERC_Pulse_Width(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "PLS_Iptmode", "0", ch_temp, 256, DesFile)
                    PLS_Iptmode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "PLS_logic", "0", ch_temp, 256, DesFile)
                    PLS_logic(k) = CInt(ch_temp)


                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "PLS_outmode", "0", ch_temp, 256, DesFile)
                    PLS_outmode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Move_Ratio", "0", ch_temp, 256, DesFile)
                    ' Move_Ratio is kept as a Double, so fractional ratios survive, unlike the
                    ' integer logic settings around it.
                    move_ratio(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "LTC_Src", "0", ch_temp, 256, DesFile)
                    ltc_src(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Feedback_Src", "0", ch_temp, 256, DesFile)
                    Feedback_Src(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Home_mode", "0", ch_temp, 256, DesFile)
                    ' This value is replaced by the Home_mode key of 8102MC.ini in the second
                    ' pass, before it is sent to the card.
                    Home_mode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ORG_Logic", "0", ch_temp, 256, DesFile)
                    org_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "EZ_Logic", "0", ch_temp, 256, DesFile)
                    ez_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "EZ_Count", "0", ch_temp, 256, DesFile)
                    ez_count(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "ERC_Out", "0", ch_temp, 256, DesFile)
                    ERC_Out(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "PLUS_Limit", "0", ch_temp, 256, DesFile)
                    ' The two limits are read as Double, but they are rounded to Integer when sent
                    ' to the card.
                    PLUS_Limit(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "NEG_Limit", "0", ch_temp, 256, DesFile)
                    NEG_Limit(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "FA_Speed", "0", ch_temp, 256, DesFile)
                    FA_Speed(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "SD_Mode", "0", ch_temp, 256, DesFile)
                    sd_mode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "SD_Logic", "0", ch_temp, 256, DesFile)
                    sd_logic(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "SD_Latch", "0", ch_temp, 256, DesFile)
                    sd_latch(k) = CInt(ch_temp)

                    nSize = GetPrivateProfileString(mystr, "SVON_logic", "0", ch_temp, 256, DesFile)
                    SVON_logic(k) = CInt(ch_temp)

                    nSize = GetPrivateProfileString(mystr, "Limit_mode", "0", ch_temp, 256, DesFile)
                    Limit_mode(k) = CInt(ch_temp)

                    ' A missing Move_Ratio key arrives as the default "0". It becomes 1 here, so
                    ' B_8102_set_move_ratio is never given a zero ratio.
                    If move_ratio(k) = 0 Then
                        move_ratio(k) = 1
                    End If

                    ' Speed_range is not read from 8102.ini. This only keeps the value left from
                    ' earlier nonzero, and the second pass reads it anew.
                    If Speed_range(k) = 0.0# Then
                        Speed_range(k) = 100000.0#
                    End If

                Next
            End If

        Next

        ' The second pass reads motion settings from 8102MC.ini in the same directory.
        DesFile = WinDir & "\8102MC.ini"
        ' Same bounds and status test as the first pass, so each axis visited here already holds
        ' its driver values from 8102.ini, and the calls below send both files' values together.
        For cardIndex = 0 To MAX_CARDS_PCI_8102 - 1

            If CARDS_PCI_8102_Status(cardIndex) Then


                For k = 2 * cardIndex To 2 * cardIndex + 1

                    ' Read Driver Configuration File

                    mystr = "Axis" & k

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "int_factor", "0", ch_temp, 256, DesFile)
                    int_factor(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Soft_Limit_enable", "0", ch_temp, 256, DesFile)
                    Soft_Limit_enable(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Soft_Limit_mode", "0", ch_temp, 256, DesFile)
                    Soft_Limit_mode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "sd_enable", "0", ch_temp, 256, DesFile)
                    sd_enable(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Speed_range", "0", ch_temp, 256, DesFile)
                    ' A missing or zero Speed_range falls back to 100000, the same default used in
                    ' the first pass.
                    Speed_range(k) = CDbl(ch_temp)
                    If Speed_range(k) = 0.0# Then
                        Speed_range(k) = 100000.0#
                    End If

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Fix_speed_flag", "0", ch_temp, 256, DesFile)
                    Fix_speed_flag(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_profile", "0", ch_temp, 256, DesFile)
                    Single_axis_move_profile(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_mode", "0", ch_temp, 256, DesFile)
                    Single_axis_move_mode(k) = CInt(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_repeat_mode", "0", ch_temp, 256, DesFile)
                    ' Fills the array that the repeat-mode radio buttons write, so the loaded
                    ' value becomes each axis's starting state.
                    Single_axis_move_repeat_mode(k) = CInt(ch_temp)


                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_position_abs1", "0", ch_temp, 256, DesFile)
                    Single_axis_move_position_abs1(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_position_abs2", "0", ch_temp, 256, DesFile)
                    Single_axis_move_position_abs2(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_position_rel", "0", ch_temp, 256, DesFile)
                    Single_axis_move_position_rel(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_speed_min", "0", ch_temp, 256, DesFile)
                    ' The minimum and maximum speeds loaded here are the values the velocity boxes
                    ' put back when given non-numeric text.
                    Single_axis_move_speed_min(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_speed_max", "0", ch_temp, 256, DesFile)
                    Single_axis_move_speed_max(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_time_acc", "0", ch_temp, 256, DesFile)
                    Single_axis_move_time_acc(k) = CDbl(ch_temp)


                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_time_dec", "0", ch_temp, 256, DesFile)
                    Single_axis_move_time_dec(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_s_vsacc", "0", ch_temp, 256, DesFile)
                    Single_axis_move_s_vsacc(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_s_vsdec", "0", ch_temp, 256, DesFile)
                    Single_axis_move_s_vsdec(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    nSize = GetPrivateProfileString(mystr, "Single_axis_move_delay", "0", ch_temp, 256, DesFile)
                    Single_axis_move_delay(k) = CDbl(ch_temp)

                    ch_temp = New String(Chr(0), 255)
                    ' Overwrites the Home_mode read from 8102.ini, so the home configuration sent
                    ' below uses this file's value.
                    nSize = GetPrivateProfileString(mystr, "Home_mode", "0", ch_temp, 256, DesFile)
                    Home_mode(k) = CInt(ch_temp)

                    ' Every conversion to Short raises OverflowException outside -32768 to 32767.
                    ' The method then stops partway, and the cursor is still restored.
                    Call B_8102_set_limit_logic(k, LIMIT_Logic(k))
                    ' The card is programmed only after both files have been read for this axis.
                    ' Reordering the reads after these calls would send stale or default values.
                    Call B_8102_set_pcs_logic(k, pcs_logic(k))
                    Call B_8102_set_ltc_logic(k, ltc_logic(k))
                    Call B_8102_set_inp(k, inp_enable(k), inp_logic(k))

                    Call B_8102_set_erc(k, erc_logic(k), ERC_Pulse_Width(k))
                    Call B_8102_set_alm(k, alm_logic(k), alm_mode(k))
                    Call B_8102_set_pls_iptmode(k, PLS_Iptmode(k), PLS_logic(k))
                    Call B_8102_set_pls_outmode(k, PLS_outmode(k))

                    Call B_8102_set_move_ratio(k, move_ratio(k))

                    Call B_8102_set_latch_source(k, ltc_src(k))
                    Call B_8102_set_feedback_src(k, Feedback_Src(k))
                    ' Home mode comes from 8102MC.ini, while origin logic, EZ logic, EZ count and
                    ' ERC output come from 8102.ini.
                    Call B_8102_set_home_config(k, Home_mode(k), org_logic(k), ez_logic(k), ez_count(k), ERC_Out(k))

                    ' CInt rounds halves to the nearest even integer, so a limit of 10.5 is sent
                    ' as 10 and 11.5 as 12.
                    Call B_8102_set_soft_limit(k, CInt(PLUS_Limit(k)), CInt(NEG_Limit(k)))
                    Call B_8102_set_fa_speed(k, FA_Speed(k))
                    Call B_8102_set_sd(k, sd_logic(k), sd_latch(k), sd_mode(k))
                    Call B_8102_set_limit_mode(k, Limit_mode(k))

                    ' The soft limit is enabled only when the flag is exactly 1. Any other value
                    ' disables it.
                    If Soft_Limit_enable(k) = 1 Then
                        Call B_8102_enable_soft_limit(k, Soft_Limit_mode(k))
                    Else
                        Call B_8102_disable_soft_limit(k)
                    End If
                    ' The SD enable value is always sent, so 0 disables it.
                    Call B_8102_enable_sd(k, sd_enable(k))
                    ' Servo logic and the interrupt factor are sent after the soft-limit and SD
                    ' setup for the same axis.
                    Call B_8102_set_servo(k, SVON_logic(k))
                    Call B_8102_set_motion_int_factor(k, int_factor(k))

                Next
                ' The interrupt flag is stored at the card's first axis index. The call itself is
                ' passed the card number cardIndex, not an axis number.
                INT_enable(2 * cardIndex) = 1
                ' The interrupt control for the card is set only after both of its axes have been
                ' configured.
                Call B_8102_int_control(cardIndex, INT_enable(2 * cardIndex))

            End If

        Next
        Finally
        ' The cursor is restored both on normal completion and when a conversion or card call
        ' throws.
        Me.Cursor = Curcor_bak
        End Try

    End Sub
End Class
