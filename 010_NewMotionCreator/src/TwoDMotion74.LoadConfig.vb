' Loads motion-card settings from two INI files in the Windows directory and applies them to each
' installed card through the B_8174_ routines. A first pass over 8174.ini fills form-level arrays
' with per-axis values. A second pass over 8174MC.ini adds per-card circular-move values and more
' per-axis values, then sends the combined settings for each axis to the card. Both passes skip
' the same card slots, those whose CARDS_PCI_8174_Status entry is not True, so the hardware calls
' in the second pass see arrays already filled by the first pass for the same axes. DesFile is a
' shared field that is repointed between the passes.
Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion74
    Inherits System.Windows.Forms.Form
#Region "Declared"




#End Region
    ''' <summary>
    ''' Reads both INI files in a fixed order and configures every axis of every present card; call
    ''' it after CARDS_PCI_8174_Status has been filled, since absent cards are neither read nor
    ''' configured.
    ''' </summary>
    Sub Load_Config74()
        Dim IniStr As String
        Dim retVal As Long
        Dim i As Integer, j As Integer

        ' The caller's cursor is saved so it can be put back once the whole load and hardware
        ' setup has finished.
        Dim OldCursor As System.Windows.Forms.Cursor
        OldCursor = Cursor
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' DesFile is shared with the rest of the class; it names 8174.ini here, is later switched
        ' to 8174MC.ini, and keeps that second path after this method returns.
        DesFile = WinDir & "\8174.ini"

        ' A fresh all-null buffer is made before every read, so characters from a longer earlier
        ' value are not left behind the new one; a missing file, section or key yields the default
        ' "0".
        IniStr = New String(Chr(0), 255)
        retVal = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", IniStr, 256, DesFile)

        IniStr = New String(Chr(0), 255)
        retVal = GetPrivateProfileString("System", "DRVIER_Ver", "0", IniStr, 256, DesFile)

        IniStr = New String(Chr(0), 255)
        retVal = GetPrivateProfileString("System", "DLL_Ver", "0", IniStr, 256, DesFile)

        ' Card slots run from 0 to MAX_CARDS_PCI_8174 - 1; each slot's status flag decides whether
        ' its sections are read at all.
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(i) = True Then

                Dim section As String = "Card" & i
                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "FIRMWARE_Ver", "0", IniStr, 256, DesFile)
                ' Each card owns the two axes 4*i and 4*i+1, so card 0 uses Axis0 and Axis1 and
                ' card 1 uses Axis4 and Axis5; the index j is the same one later passed to the
                ' B_8174_ calls.
                For j = 4 * i To ((4 * i) + 1)
                    section = "Axis" & j
                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ALM_logic", "0", IniStr, 256, DesFile)
                    ' CInt turns the text into an integer; text that is not numeric raises
                    ' InvalidCastException and stops the load partway.
                    alm_logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ALM_Mode", "0", IniStr, 256, DesFile)
                    alm_mode(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "INP_Enable", "0", IniStr, 256, DesFile)
                    inp_enable(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "INP_Logic", "0", IniStr, 256, DesFile)
                    inp_logic(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LIMIT_Logic", "0", IniStr, 256, DesFile)
                    LIMIT_Logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PCS_Logic", "0", IniStr, 256, DesFile)
                    pcs_logic(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LTC_Logic", "0", IniStr, 256, DesFile)
                    ltc_logic(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Logic", "0", IniStr, 256, DesFile)
                    erc_logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Pulse_Width", "0", IniStr, 256, DesFile)
                    ERC_Pulse_Width(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Mode", "0", IniStr, 256, DesFile)
                    erc_mode(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_Iptmode", "0", IniStr, 256, DesFile)
                    PLS_Iptmode(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_logic", "0", IniStr, 256, DesFile)
                    PLS_logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLS_outmode", "0", IniStr, 256, DesFile)
                    PLS_outmode(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Move_Ratio", "0", IniStr, 256, DesFile)
                    ' The move ratio is read as a Double rather than an integer, so fractional
                    ' ratios are kept.
                    move_ratio(j) = CDbl(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "LTC_Src", "0", IniStr, 256, DesFile)
                    ltc_src(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Feedback_Src", "0", IniStr, 256, DesFile)
                    Feedback_Src(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Home_mode", "0", IniStr, 256, DesFile)
                    ' This Home_mode value is overwritten in the second pass by the one in
                    ' 8174MC.ini, which becomes 0 there if the key is absent.
                    Home_mode(j) = CInt(IniStr)
                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ORG_Logic", "0", IniStr, 256, DesFile)
                    org_logic(j) = CInt(IniStr)
                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "EZ_Logic", "0", IniStr, 256, DesFile)
                    ez_logic(j) = CInt(IniStr)
                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "EZ_Count", "0", IniStr, 256, DesFile)
                    ez_count(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "ERC_Out", "0", IniStr, 256, DesFile)
                    ERC_Out(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "PLUS_Limit", "0", IniStr, 256, DesFile)
                    ' Both travel limits are stored as Double here but are converted to integers
                    ' when they are sent to the card.
                    PLUS_Limit(j) = CDbl(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "NEG_Limit", "0", IniStr, 256, DesFile)
                    NEG_Limit(j) = CDbl(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "FA_Speed", "0", IniStr, 256, DesFile)
                    FA_Speed(j) = CDbl(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Mode", "0", IniStr, 256, DesFile)
                    sd_mode(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Logic", "0", IniStr, 256, DesFile)
                    sd_logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SD_Latch", "0", IniStr, 256, DesFile)
                    sd_latch(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "SVON_logic", "0", IniStr, 256, DesFile)
                    SVON_logic(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Limit_mode", "0", IniStr, 256, DesFile)
                    Limit_mode(j) = CInt(IniStr)

                    ' A missing or zero move ratio becomes 1. For example, an axis with no
                    ' Move_Ratio key reads "0" and is configured with ratio 1.
                    If move_ratio(j) = 0 Then move_ratio(j) = 1
                    ' Speed_range has not been read from any file yet at this point, so this only
                    ' fills a zero value already held in the array; the second pass assigns it
                    ' again from 8174MC.ini.
                    If Speed_range(j) = 0 Then Speed_range(j) = 100000
                Next

            End If
        Next

        ' The second pass reads from 8174MC.ini and, unlike the first, also pushes every axis
        ' setting to the card.
        DesFile = WinDir & "\8174MC.ini"
        For i = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(i) = True Then
                Dim section As String = "Card" & i

                ' The two-axis circular-move values are stored per card index i, not per axis,
                ' because they describe one move on the card's axis pair.
                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_end_pos1", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_end_pos1(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_end_pos2", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_end_pos2(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_center_pos1", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_center_pos1(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_center_pos2", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_center_pos2(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_speed_min", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_speed_min(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_speed_max", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_speed_max(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_time_acc", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_time_acc(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_time_dec", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_time_dec(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_s_vsacc", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_s_vsacc(i) = CDbl(IniStr)

                IniStr = New String(Chr(0), 255)
                retVal = GetPrivateProfileString(section, "Two_axis_circular_move_s_vsdec", "0", IniStr, 256, DesFile)
                Two_axis_circular_move_s_vsdec(i) = CDbl(IniStr)

                ' Same axis pairing as the first pass: card i configures axes 4*i and 4*i+1.
                For j = 4 * i To ((4 * i) + 1)
                    section = "Axis" & j

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "int_factor", "0", IniStr, 256, DesFile)
                    ' The interpolation factor is read and stored here but is not among the values
                    ' sent to the card below.
                    int_factor(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Soft_Limit_enable", "0", IniStr, 256, DesFile)
                    Soft_Limit_enable(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Soft_Limit_mode", "0", IniStr, 256, DesFile)
                    Soft_Limit_mode(j) = CInt(IniStr)

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "sd_enable", "0", IniStr, 256, DesFile)
                    sd_enable(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Speed_range", "0", IniStr, 256, DesFile)
                    ' A missing or zero Speed_range falls back to 100000, so a file without the
                    ' key still yields a nonzero range for this axis.
                    Speed_range(j) = CDbl(IniStr)
                    If Speed_range(j) = 0 Then Speed_range(j) = 100000

                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Single_axis_move_profile", "0", IniStr, 256, DesFile)
                    Single_axis_move_profile(j) = CInt(IniStr)


                    IniStr = New String(Chr(0), 255)
                    retVal = GetPrivateProfileString(section, "Home_mode", "0", IniStr, 256, DesFile)
                    ' This read replaces the Home_mode taken from 8174.ini, so the value from
                    ' 8174MC.ini is the one passed to the home configuration below.
                    Home_mode(j) = CInt(IniStr)

                    ' The hardware calls start only after both files have been read for this axis,
                    ' because they mix values from the two passes.
                    B_8174_set_limit_logic(j, LIMIT_Logic(j))
                    B_8174_set_pcs_logic(j, pcs_logic(j))
                    B_8174_set_ltc_logic(j, ltc_logic(j))

                    ' The in-position setting takes its enable flag and its logic level together
                    ' in one call.
                    B_8174_set_inp(j, inp_enable(j), inp_logic(j))
                    B_8174_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))
                    B_8174_set_alm(j, alm_logic(j), alm_mode(j))

                    B_8174_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
                    B_8174_set_pls_outmode(j, PLS_outmode(j))

                    B_8174_set_move_ratio(j, move_ratio(j))

                    B_8174_set_latch_source(j, ltc_src(j))
                    B_8174_set_feedback_src(j, Feedback_Src(j))

                    ' The home configuration combines the mode from 8174MC.ini with the ORG, EZ
                    ' and ERC settings read from 8174.ini.
                    B_8174_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))
                    ' CInt rounds to the nearest integer, with halves going to the even neighbour,
                    ' so 2.5 is sent as 2 and 3.5 as 4; a limit outside the Int32 range raises
                    ' OverflowException.
                    B_8174_set_soft_limit(j, CInt(PLUS_Limit(j)), CInt(NEG_Limit(j)))

                    B_8174_set_fa_speed(j, FA_Speed(j))

                    B_8174_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))

                    B_8174_set_limit_mode(j, Limit_mode(j))

                    ' The soft limit is enabled only when the value is exactly 1. Any other value
                    ' disables it.
                    If Soft_Limit_enable(j) = 1 Then
                        ' The mode read from Soft_Limit_mode is only used when the soft limit is
                        ' being enabled.
                        B_8174_enable_soft_limit(j, Soft_Limit_mode(j))
                    Else
                        B_8174_disable_soft_limit(j)
                    End If

                    ' The SD enable value is always passed through, so 0 is sent as well.
                    B_8174_enable_sd(j, sd_enable(j))
                    ' The servo-on logic is applied last, after the other settings for this axis
                    ' have been sent.
                    B_8174_set_servo(j, SVON_logic(j))


                Next
            End If
        Next

        ' The saved cursor is restored once every present card has been read and configured.
        Cursor = OldCursor



    End Sub
End Class
