' Load_Config58 reads axis and card settings for the 8158 cards from two INI files in the Windows
' folder, stores them in the form's shared arrays, and sends them to each present card through the
' B_8158_ calls. The pass over 8158.ini only fills arrays. The pass over 8158MC.ini fills more
' arrays and then programs each axis, so it relies on the first pass having already run for the
' same cards and axes. Only cards whose status flag is set are touched, and on each card only axes
' 8*card and 8*card+1 are handled. A wait cursor is shown while this runs.
Option Explicit On

Imports System.Windows.Forms

Partial Friend Class TwoDMotion58
    Inherits System.Windows.Forms.Form
    '-Declare 2D circular parameters
    '-8158



    Public Sub Load_Config58()
        ' Reusable buffer for every key read. It is refilled with 255 Chr(0) characters before
        ' each call so that each read starts from a fresh buffer.
        Dim Config As String
        ' Holds the result of each read but is never checked. A missing key is not detected here;
        ' it simply yields the default text "0".
        Dim retVal As Long
        Dim section As String
        Dim ax, card As Integer

        ' The current cursor is saved so the exact same cursor can be put back at the end, instead
        ' of forcing the default one.
        Dim OldCursor As System.Windows.Forms.Cursor
        OldCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


        ' DesFile is a shared field, not a local. It points at 8158.ini for the first pass and is
        ' switched to 8158MC.ini before the second.
        DesFile = WinDir & "\8158.ini"

        '-Load Information
        Config = New String(Chr(0), 255)

        ' The three System version keys are read into Config, but each read is overwritten by the
        ' next buffer reset, so none of them changes any stored state.
        retVal = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", Config, 256, DesFile)
        Config = New String(Chr(0), 255)
        retVal = GetPrivateProfileString("System", "DRVIER_Ver", "0", Config, 256, DesFile)
        Config = New String(Chr(0), 255)
        retVal = GetPrivateProfileString("System", "DLL_Ver", "0", Config, 256, DesFile)

        ' Cards run from 0 to MAX_CARDS_PCI_8158 - 1. Cards whose status flag is False are
        ' skipped, so their array slots keep whatever values they had before.
        For card = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(card) Then
                section = "Card" & card
                Config = New String(Chr(0), 255)
                ' The card firmware version is read here, but the buffer is reset right after
                ' without the value being stored.
                retVal = GetPrivateProfileString(section, "FIRMWARE_Ver", "0", Config, 256, DesFile)
                ' Axis numbers are global: card c owns the block that starts at 8*c, and only its
                ' first two entries are configured. For example, card 1 gives axes 8 and 9, and
                ' card 2 gives axes 16 and 17.
                For ax = 8 * card To (8 * card + 1)

                    section = "Axis" & ax

                    Config = New String(Chr(0), 255)
                    ' Every per-axis key uses "0" as its default, so a missing key stores 0. CInt
                    ' or CDbl throws if the text is not numeric.
                    retVal = GetPrivateProfileString(section, "ALM_logic", "0", Config, 256, DesFile)
                    alm_logic(ax) = CInt(Config)


                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ALM_Mode", "0", Config, 256, DesFile)
                    alm_mode(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "INP_Enable", "0", Config, 256, DesFile)
                    inp_enable(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "INP_Logic", "0", Config, 256, DesFile)
                    inp_logic(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LIMIT_Logic", "0", Config, 256, DesFile)
                    LIMIT_Logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PCS_Logic", "0", Config, 256, DesFile)
                    pcs_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LTC_Logic", "0", Config, 256, DesFile)
                    ltc_logic(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Logic", "0", Config, 256, DesFile)
                    erc_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Pulse_Width", "0", Config, 256, DesFile)
                    ERC_Pulse_Width(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Mode", "0", Config, 256, DesFile)
                    erc_mode(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_Iptmode", "0", Config, 256, DesFile)
                    PLS_Iptmode(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_logic", "0", Config, 256, DesFile)
                    PLS_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_outmode", "0", Config, 256, DesFile)
                    PLS_outmode(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Move_Ratio", "0", Config, 256, DesFile)
                    ' Move_Ratio is read as a Double, not an Integer, so fractional ratios are
                    ' kept as they are.
                    move_ratio(ax) = CDbl(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LTC_Src", "0", Config, 256, DesFile)
                    ltc_src(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Feedback_Src", "0", Config, 256, DesFile)
                    Feedback_Src(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Home_mode", "0", Config, 256, DesFile)
                    Home_mode(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ORG_Logic", "0", Config, 256, DesFile)
                    org_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "EZ_Logic", "0", Config, 256, DesFile)
                    ez_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "EZ_Count", "0", Config, 256, DesFile)
                    ez_count(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Out", "0", Config, 256, DesFile)
                    ERC_Out(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLUS_Limit", "0", Config, 256, DesFile)
                    ' The soft-limit bounds and FA speed are stored as Doubles. The limits are
                    ' turned into Integers only when they are sent to the card.
                    PLUS_Limit(ax) = CDbl(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "NEG_Limit", "0", Config, 256, DesFile)
                    NEG_Limit(ax) = CDbl(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "FA_Speed", "0", Config, 256, DesFile)
                    FA_Speed(ax) = CDbl(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Mode", "0", Config, 256, DesFile)
                    sd_mode(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Logic", "0", Config, 256, DesFile)
                    sd_logic(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Latch", "0", Config, 256, DesFile)
                    sd_latch(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SVON_logic", "0", Config, 256, DesFile)
                    SVON_logic(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Limit_mode", "0", Config, 256, DesFile)
                    Limit_mode(ax) = CInt(Config)


                    ' A ratio of 0, which is what a missing key gives, is replaced with 1. This
                    ' means set_move_ratio later never receives 0.
                    If move_ratio(ax) = 0 Then
                        move_ratio(ax) = 1
                    End If
                    ' Speed_range is not read from 8158.ini. This check only defaults whatever
                    ' value the array already holds, and the second pass reads the value again and
                    ' applies the same default.
                    If Speed_range(ax) = 0 Then
                        Speed_range(ax) = 100000
                    End If


                Next
            End If
        Next

        ' The second file holds the interpolation and motion-profile settings. It uses the same
        ' Card and Axis section names as the first file.
        DesFile = WinDir & "\8158MC.ini"
        For card = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(card) Then
                section = "Card" & card
                Config = New String(Chr(0), 255)

                ' The circular-move parameters are stored per card, not per axis, so each card has
                ' a single set of end, center, speed, time and S-curve values.
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_end_pos1", "0", Config, 256, DesFile)
                Two_axis_circular_move_end_pos1(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_end_pos2", "0", Config, 256, DesFile)
                Two_axis_circular_move_end_pos2(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_center_pos1", "0", Config, 256, DesFile)
                Two_axis_circular_move_center_pos1(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_center_pos2", "0", Config, 256, DesFile)
                Two_axis_circular_move_center_pos2(card) = CDbl(Config)

                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_speed_min", "0", Config, 256, DesFile)
                Two_axis_circular_move_speed_min(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_speed_max", "0", Config, 256, DesFile)
                Two_axis_circular_move_speed_max(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_time_acc", "0", Config, 256, DesFile)
                Two_axis_circular_move_time_acc(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_time_dec", "0", Config, 256, DesFile)
                Two_axis_circular_move_time_dec(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_s_vsacc", "0", Config, 256, DesFile)
                Two_axis_circular_move_s_vsacc(card) = CDbl(Config)
                Config = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_s_vsdec", "0", Config, 256, DesFile)
                Two_axis_circular_move_s_vsdec(card) = CDbl(Config)
                ' This loop covers the same two axes per card as the first pass, so every axis
                ' programmed below has its values from 8158.ini already loaded.
                For ax = 8 * card To (8 * card + 1)
                    section = "Axis" & ax

                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "int_factor", "0", Config, 256, DesFile)
                    int_factor(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Soft_Limit_enable", "0", Config, 256, DesFile)
                    Soft_Limit_enable(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Soft_Limit_mode", "0", Config, 256, DesFile)
                    Soft_Limit_mode(ax) = CInt(Config)


                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "sd_enable", "0", Config, 256, DesFile)
                    sd_enable(ax) = CInt(Config)

                    Config = New String(Chr(0), 255)
                    ' Speed_range is read as a Double. A missing or zero value becomes 100000, so
                    ' a configured axis never ends up with a zero range.
                    retVal = GetPrivateProfileString(section, "Speed_range", "0", Config, 256, DesFile)
                    Speed_range(ax) = CDbl(Config)
                    If Speed_range(ax) = 0 Then
                        Speed_range(ax) = 100000
                    End If
                    Config = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Single_axis_move_profile", "0", Config, 256, DesFile)
                    Single_axis_move_profile(ax) = CInt(Config)
                    Config = New String(Chr(0), 255)
                    ' Home_mode is read from both files. This read replaces the value from
                    ' 8158.ini, so 8158MC.ini controls the homing mode that is sent to the card.
                    retVal = GetPrivateProfileString(section, "Home_mode", "0", Config, 256, DesFile)
                    Home_mode(ax) = CInt(Config)

                    'x8158 initial
                    B_8158_set_limit_logic(ax, LIMIT_Logic(ax))
                    ' From here on, each array value for this axis is written to the card, one
                    ' setting per call, mostly using values loaded from 8158.ini in the first
                    ' pass.
                    B_8158_set_pcs_logic(ax, pcs_logic(ax))
                    B_8158_set_ltc_logic(ax, ltc_logic(ax))
                    B_8158_set_inp(ax, inp_enable(ax), inp_logic(ax))

                    ' The ERC logic, pulse width and mode go to the card in a single call, in that
                    ' order.
                    B_8158_set_erc(ax, erc_logic(ax), ERC_Pulse_Width(ax), erc_mode(ax))

                    B_8158_set_alm(ax, alm_logic(ax), alm_mode(ax))
                    B_8158_set_pls_iptmode(ax, PLS_Iptmode(ax), PLS_logic(ax))
                    B_8158_set_pls_outmode(ax, PLS_outmode(ax))
                    B_8158_set_move_ratio(ax, move_ratio(ax))
                    B_8158_set_latch_source(ax, ltc_src(ax))
                    B_8158_set_feedback_src(ax, Feedback_Src(ax))
                    ' Homing combines the Home_mode value from 8158MC.ini with the ORG, EZ and ERC
                    ' output values from 8158.ini.
                    B_8158_set_home_config(ax, Home_mode(ax), org_logic(ax), ez_logic(ax), ez_count(ax), ERC_Out(ax))

                    ' CInt rounds to the nearest whole number, and exact halves go to the nearest
                    ' even number. For example, 2.5 becomes 2 and 3.5 becomes 4. A limit outside
                    ' the Integer range throws an OverflowException.
                    B_8158_set_soft_limit(ax, CInt(PLUS_Limit(ax)), CInt(NEG_Limit(ax)))
                    B_8158_set_fa_speed(ax, FA_Speed(ax))

                    B_8158_set_sd(ax, sd_logic(ax), sd_latch(ax), sd_mode(ax))
                    B_8158_set_limit_mode(ax, Limit_mode(ax))

                    ' Soft limits are switched on only when the flag is exactly 1. Any other value
                    ' switches them off.
                    If Soft_Limit_enable(ax) = 1 Then
                        B_8158_enable_soft_limit(ax, Soft_Limit_mode(ax))
                    Else
                        B_8158_disable_soft_limit(ax)
                    End If

                    ' The SD enable value is passed through as read, so 0 is also sent to the
                    ' card.
                    B_8158_enable_sd(ax, sd_enable(ax))
                    ' The servo signal logic is applied after the limit, alarm, soft-limit and SD
                    ' settings, so all of these are set before this call for the axis.
                    B_8158_set_servo(ax, SVON_logic(ax))

                    ' The interrupt factor for each axis comes from the int_factor key in
                    ' 8158MC.ini, which defaults to 0 when the key is missing.
                    B_8158_set_motion_int_factor(ax, int_factor(ax))
                Next

                ' The interrupt flag slot is 2*card, so card 0 uses INT_enable(0) and card 1 uses
                ' INT_enable(1 * 2) = INT_enable(2). The value is always set to 1 here, whatever
                ' the files contain.
                INT_enable(2 * card) = 1

                ' Interrupt control is set once per card, after both of its axes have been
                ' configured, and is called with the card number rather than an axis number.
                B_8158_int_control(card, INT_enable(2 * card))

            End If
        Next

        ' The saved cursor is put back only after both passes and all the card calls have
        ' finished.
        Me.Cursor = OldCursor


    End Sub


End Class
