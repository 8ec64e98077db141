' Loads per-axis motion settings for each installed PCI-8102 card from two INI files in the
' Windows directory and pushes them to the driver through the HSL_Motion B_8102 calls. The first
' pass reads 8102.ini into the shared per-axis arrays, and the second pass reads 8102MC.ini. Only
' after both files are read for an axis does the second pass apply everything to the hardware, so
' the first pass must run before the second. Each card owns two consecutive axis numbers, and both
' passes and the interrupt setup at the end skip cards whose status flag is not set.
Option Strict Off
Option Explicit On
Partial Friend Class Operate02
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. The results land in class-level arrays indexed by
    ''' axis number and in the driver itself, so other code sees the loaded configuration through
    ''' those arrays.
    ''' </summary>
    Public Sub Load_Config02()
        Dim i, k As Integer
        ' The current cursor is saved so the Finally block can put it back. That block also runs
        ' when a conversion throws partway through and the exception propagates to the caller.
        Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
        ' DesFile is a shared field, not a local. It holds the first file's path during the first
        ' pass and is reassigned to the second file before the second pass.
        DesFile = WinDir & "\8102.ini"
        Dim tmp1 As String = New String(Chr(0), 255)
        Dim lret As Int64
        Dim SectionName As String
        lret = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", tmp1, 256, DesFile)
        tmp1 = New String(Chr(0), 255)
        lret = GetPrivateProfileString("System", "DRVIER_Ver", "0", tmp1, 256, DesFile)
        tmp1 = New String(Chr(0), 255)
        lret = GetPrivateProfileString("System", "DLL_Ver", "0", tmp1, 256, DesFile)
        ' Cards whose CARDS_PCI_8102_Status entry is False are skipped. Their axis slots keep
        ' whatever values the arrays already held.
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) Then
                ' Card i owns axes 2*i and 2*i+1. For example, card 1 maps to axes 2 and 3, read
                ' from sections "Axis2" and "Axis3".
                For k = 2 * i To 2 * i + 1
                    SectionName = "Axis" + CStr(k)
                    tmp1 = New String(Chr(0), 255)
                    ' Every key is read with default "0", so a missing key or section yields 0
                    ' after conversion instead of an error. A value that is present but not
                    ' numeric makes CInt or CDbl throw, which ends the whole load.
                    lret = GetPrivateProfileString(SectionName, "ALM_logic", "0", tmp1, 256, DesFile)
                    alm_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "ALM_Mode", "0", tmp1, 256, DesFile)
                    alm_mode(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "INP_Enable", "0", tmp1, 256, DesFile)
                    inp_enable(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "INP_Logic", "0", tmp1, 256, DesFile)
                    inp_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "LIMIT_Logic", "0", tmp1, 256, DesFile)
                    LIMIT_Logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "PCS_Logic", "0", tmp1, 256, DesFile)
                    pcs_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "LTC_Logic", "0", tmp1, 256, DesFile)
                    ltc_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "ERC_Logic", "0", tmp1, 256, DesFile)
                    erc_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "ERC_Pulse_Width", "0", tmp1, 256, DesFile)
                    ERC_Pulse_Width(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "PLS_Iptmode", "0", tmp1, 256, DesFile)
                    PLS_Iptmode(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "PLS_logic", "0", tmp1, 256, DesFile)
                    PLS_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "PLS_outmode", "0", tmp1, 256, DesFile)
                    PLS_outmode(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Move_Ratio", "0", tmp1, 256, DesFile)
                    ' The move ratio is converted with CDbl, so fractional ratios are kept. It is
                    ' later checked for zero before use.
                    move_ratio(k) = CDbl(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "LTC_Src", "0", tmp1, 256, DesFile)
                    ltc_src(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Feedback_Src", "0", tmp1, 256, DesFile)
                    Feedback_Src(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Home_mode", "0", tmp1, 256, DesFile)
                    Home_mode(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "ORG_Logic", "0", tmp1, 256, DesFile)
                    org_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "EZ_Logic", "0", tmp1, 256, DesFile)
                    ez_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "EZ_Count", "0", tmp1, 256, DesFile)
                    ez_count(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "ERC_Out", "0", tmp1, 256, DesFile)
                    ERC_Out(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "PLUS_Limit", "0", tmp1, 256, DesFile)
                    ' The plus and minus limits are stored here. They are passed to
                    ' B_8102_set_soft_limit in the second pass, and whether they take effect
                    ' depends on Soft_Limit_enable from the second file.
                    PLUS_Limit(k) = CDbl(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "NEG_Limit", "0", tmp1, 256, DesFile)
                    NEG_Limit(k) = CDbl(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "FA_Speed", "0", tmp1, 256, DesFile)
                    FA_Speed(k) = CDbl(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "SD_Mode", "0", tmp1, 256, DesFile)
                    sd_mode(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "SD_Logic", "0", tmp1, 256, DesFile)
                    sd_logic(k) = CInt(tmp1)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "SD_Latch", "0", tmp1, 256, DesFile)
                    sd_latch(k) = CInt(tmp1)
                    'CFG Setting
                    tmp1 = New String(Chr(0), 255)
                    ' SVON_logic is only stored during this pass. It is applied by
                    ' B_8102_set_servo at the end of the axis setup in the second pass.
                    lret = GetPrivateProfileString(SectionName, "SVON_logic", "0", tmp1, 256, DesFile)
                    SVON_logic(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Limit_mode", "0", tmp1, 256, DesFile)
                    Limit_mode(k) = CInt(tmp1)

                    ' A zero ratio, which is also what a missing Move_Ratio key produces through
                    ' the "0" default, is replaced by 1 before it reaches B_8102_set_move_ratio.
                    ' For example, an absent key gives 0, then 1.
                    If move_ratio(k) = 0 Then
                        move_ratio(k) = 1
                    End If
                    ' Speed_range is not read from this file. This check acts on whatever the
                    ' array already holds, and the second pass reads Speed_range again for every
                    ' axis of a present card and applies the same 100000 fallback.
                    If Speed_range(k) = 0 Then
                        Speed_range(k) = 100000
                    End If
                Next k
            End If
        Next i
        ' The second file uses the same AxisN section names and the same card and axis loop as the
        ' first. An axis therefore gets settings from both files under the same index k.
        DesFile = WinDir & "\8102MC.ini"
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) Then
                For k = 2 * i To 2 * i + 1
                    SectionName = "Axis" + CStr(k)
                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "int_factor", "0", tmp1, 256, DesFile)
                    ' int_factor is stored here and only applied at the end of the axis setup,
                    ' after servo logic, through B_8102_set_motion_int_factor.
                    int_factor(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Soft_Limit_enable", "0", tmp1, 256, DesFile)
                    Soft_Limit_enable(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Soft_Limit_mode", "0", tmp1, 256, DesFile)
                    Soft_Limit_mode(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "sd_enable", "0", tmp1, 256, DesFile)
                    sd_enable(k) = CInt(tmp1)


                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Speed_range", "0", tmp1, 256, DesFile)
                    ' A zero or missing Speed_range falls back to 100000. A file value of 0
                    ' therefore cannot be stored.
                    Speed_range(k) = CDbl(tmp1)
                    If Speed_range(k) = 0 Then
                        Speed_range(k) = 100000
                    End If

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Fix_speed_flag", "0", tmp1, 256, DesFile)
                    Fix_speed_flag(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_profile", "0", tmp1, 256, DesFile)
                    Single_axis_move_profile(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_mode", "0", tmp1, 256, DesFile)
                    Single_axis_move_mode(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_repeat_mode", "0", tmp1, 256, DesFile)
                    Single_axis_move_repeat_mode(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_position_abs1", "0", tmp1, 256, DesFile)
                    Single_axis_move_position_abs1(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_position_abs2", "0", tmp1, 256, DesFile)
                    Single_axis_move_position_abs2(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_position_rel", "0", tmp1, 256, DesFile)
                    Single_axis_move_position_rel(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_speed_min", "0", tmp1, 256, DesFile)
                    Single_axis_move_speed_min(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_speed_max", "0", tmp1, 256, DesFile)
                    Single_axis_move_speed_max(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_time_acc", "0", tmp1, 256, DesFile)
                    Single_axis_move_time_acc(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_time_dec", "0", tmp1, 256, DesFile)
                    Single_axis_move_time_dec(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_s_vsacc", "0", tmp1, 256, DesFile)
                    Single_axis_move_s_vsacc(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_s_vsdec", "0", tmp1, 256, DesFile)
                    Single_axis_move_s_vsdec(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Single_axis_move_delay", "0", tmp1, 256, DesFile)
                    Single_axis_move_delay(k) = CDbl(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Manual_Pulser_move_input_mode", "0", tmp1, 256, DesFile)
                    Manual_Pulser_move_input_mode(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    lret = GetPrivateProfileString(SectionName, "Manual_Pulser_move_input_inverse", "0", tmp1, 256, DesFile)
                    Manual_Pulser_move_input_inverse(k) = CInt(tmp1)

                    tmp1 = New String(Chr(0), 255)
                    ' Home_mode is read a second time, and this value replaces the one from the
                    ' first file. Because the default is "0", a second file without this key
                    ' resets the homing mode to 0 even if the first file set it. The value passed
                    ' to B_8102_set_home_config comes from here.
                    lret = GetPrivateProfileString(SectionName, "Home_mode", "0", tmp1, 256, DesFile)
                    Home_mode(k) = CInt(tmp1)

                    ' Hardware configuration starts only after both files have been read for axis
                    ' k. The calls use the first-file values for signal logic, pulse modes,
                    ' homing, limits and slow-down, and the second-file values for Home_mode, the
                    ' enable flags and the interrupt factor. The returned status codes are not
                    ' checked, so a rejected setting does not stop the rest.
                    HSL_Motion.B_8102_set_limit_logic(k, LIMIT_Logic(k))
                    HSL_Motion.B_8102_set_pcs_logic(k, pcs_logic(k))
                    HSL_Motion.B_8102_set_ltc_logic(k, ltc_logic(k))
                    HSL_Motion.B_8102_set_inp(k, inp_enable(k), inp_logic(k))
                    HSL_Motion.B_8102_set_erc(k, erc_logic(k), ERC_Pulse_Width(k))
                    HSL_Motion.B_8102_set_alm(k, alm_logic(k), alm_mode(k))
                    HSL_Motion.B_8102_set_pls_iptmode(k, PLS_Iptmode(k), PLS_logic(k))
                    HSL_Motion.B_8102_set_pls_outmode(k, PLS_outmode(k))
                    ' move_ratio is guaranteed nonzero here because of the substitution made in
                    ' the first pass.
                    HSL_Motion.B_8102_set_move_ratio(k, move_ratio(k))
                    HSL_Motion.B_8102_set_latch_source(k, ltc_src(k))
                    HSL_Motion.B_8102_set_feedback_src(k, Feedback_Src(k))
                    HSL_Motion.B_8102_set_home_config(k, Home_mode(k), org_logic(k), ez_logic(k), ez_count(k), ERC_Out(k))
                    ' The limit values are always written to the driver, whether or not soft
                    ' limits end up enabled a few lines below.
                    HSL_Motion.B_8102_set_soft_limit(k, PLUS_Limit(k), NEG_Limit(k))
                    HSL_Motion.B_8102_set_fa_speed(k, FA_Speed(k))
                    HSL_Motion.B_8102_set_sd(k, sd_logic(k), sd_latch(k), sd_mode(k))

                    ' The limit mode is set before the soft-limit enable or disable call and
                    ' before the servo call for the same axis.
                    HSL_Motion.B_8102_set_limit_mode(k, Limit_mode(k))
                    ' Only the exact value 1 triggers enable_soft_limit. Any other value disables
                    ' the soft limit.
                    If Soft_Limit_enable(k) = 1 Then
                        HSL_Motion.B_8102_enable_soft_limit(k, Soft_Limit_mode(k))
                    Else
                        HSL_Motion.B_8102_disable_soft_limit(k)
                    End If
                    ' sd_enable from the second file is passed as read, with no range check.
                    ' Unlike Soft_Limit_enable, it is not reduced to an on/off choice.
                    HSL_Motion.B_8102_enable_sd(k, sd_enable(k))
                    ' The servo output is set with the logic value from the first file, after the
                    ' limit, alarm and homing configuration for this axis is in place.
                    HSL_Motion.B_8102_set_servo(k, SVON_logic(k))

                    ' The interrupt factor is the last per-axis setting, applied before the
                    ' card-level interrupt enable that follows the axis loop.
                    HSL_Motion.B_8102_set_motion_int_factor(k, int_factor(k))
                Next k
                ' After both axes of card i are configured, interrupts are switched on for the
                ' card. The flag is stored in the slot of the card's first axis, but the driver
                ' call takes the card index. For example, card 1 sets INT_enable(2) = 1 and calls
                ' B_8102_int_control(1, 1).
                INT_enable(2 * i) = 1
                HSL_Motion.B_8102_int_control(i, INT_enable(2 * i))
            End If
        Next i
        Finally
        ' Restoring the saved cursor here means the wait cursor is cleared on both normal
        ' completion and an exception from a conversion or driver call.
        Me.Cursor = oldCursor
        End Try
    End Sub
End Class
