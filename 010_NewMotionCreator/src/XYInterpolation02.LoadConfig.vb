' Reads motion-card settings from two INI files in the Windows directory into shared per-card and
' per-axis arrays, then writes the per-axis settings to each present card through HSL_Motion
' calls. The first pass reads 8102.ini for every card flagged in CARDS_PCI_8102_Status: card
' values, then for the card's two axes the signal logic, pulse modes, homing, limit and slow-down
' settings. The second pass switches DesFile to 8102MC.ini, reads motion-profile parameters per
' card and per axis, then configures each axis using values from both passes and enables the card
' interrupt. The passes must stay in this order, because the hardware calls in the second pass
' read arrays filled by the first. A wait cursor is shown for the whole load and put back in
' Finally.
Option Strict Off
Option Explicit On

Partial Friend Class XYInterpolation02
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cards whose CARDS_PCI_8102_Status entry is not True are skipped in both passes, so their
    ''' array entries keep whatever they held before. There is no Catch, so a key whose text CInt or
    ''' CDbl cannot convert (for example "abc") throws out of the method to the caller. Cards and
    ''' axes handled before that point stay loaded and configured, and the later ones are left
    ''' untouched.
    ''' </summary>
    Public Sub Load_Config02()
        ' Global axis index shared by all per-axis arrays and HSL_Motion calls. It is always 2 *
        ' CardId or 2 * CardId + 1 for the card being processed.
        Dim axis As Integer

        Dim MainKey As String
        Dim SubKey As String
        Dim DefaultValue As String

        Dim strData As String
        Dim lLen As Long
        ' Loop index over card slots 0 to MAX_CARDS_PCI_8102 - 1. It also indexes the per-card
        ' arrays and builds the "CardN" section names.
        Dim CardId As Integer

        ' The previous cursor is kept so that Finally restores whatever cursor the form had, not a
        ' fixed default.
        Dim Cursor_Old As System.Windows.Forms.Cursor
        Cursor_Old = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

        ' DesFile is shared state and is pointed at 8102MC.ini before the second pass. The plain
        ' backslash join gives "C:\Windows\8102.ini" when WinDir is "C:\Windows".
        DesFile = WinDir & "\8102.ini"

        ' 設定分割讀寫區段及鍵值內容預設內容
        strData = New String(Chr(0), 255)  '設定字串外型與長度


        MainKey = "System"
        SubKey = "MOTIONCREATOR_Ver"
        DefaultValue = "0"
        ' Every read below uses the same call shape: section, key, default, buffer, buffer size
        ' and file. When the file, section or key is absent, the Win32 call copies DefaultValue
        ' "0" into the buffer, so a missing entry converts to 0 instead of failing.
        lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
        strData, 256, DesFile)


        '讀取字串 

        strData = New String(Chr(0), 255)  '設定字串外型與長度


        MainKey = "System"
        SubKey = "DRVIER_Ver"
        DefaultValue = "0"
        lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
        strData, 256, DesFile)
        '讀取字串


        strData = New String(Chr(0), 255)  '設定字串外型與長度

        MainKey = "System"
        SubKey = "DLL_Ver"
        DefaultValue = "0"
        lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
        strData, 256, DesFile)

        ' First pass over all card slots. It fills the card and axis arrays from 8102.ini only and
        ' makes no hardware calls.
        For CardId = 0 To MAX_CARDS_PCI_8102 - 1
            ' Only cards flagged present are read. A missing card leaves its PIN entries and both
            ' of its axes' entries unchanged.
            If CARDS_PCI_8102_Status(CardId) = True Then
                '設定分割讀寫區段及鍵值內容預設內容
                '設定字串外型與長度
                strData = New String(Chr(0), 255)

                ' The section name is built from the card number, e.g. CardId 2 reads section
                ' "Card2".
                MainKey = "Card" & CardId
                SubKey = "FIRMWARE_Ver"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                '讀取字串


                strData = New String(Chr(0), 255)

                MainKey = "Card" & CardId
                SubKey = "PIN23"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)

                ' CInt rounds fractional text to the nearest even integer, so "2.5" becomes 2.
                ' Non-numeric text throws and ends the method.
                PIN23(CardId) = CInt(strData)

                strData = New String(Chr(0), 255)

                MainKey = "Card" & CardId
                SubKey = "PIN57"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)

                ' PIN57 is stored per card like PIN23 and is not passed to any HSL_Motion call in
                ' this method.
                PIN57(CardId) = CInt(strData)

                ' Each card owns two consecutive axes: CardId 0 covers axes 0 and 1, and CardId 3
                ' covers axes 6 and 7.
                For axis = (2 * CardId) To (2 * CardId + 1)
                    '設定分割讀寫區段及鍵值內容預設內容
                    '設定字串外型與長度
                    strData = New String(Chr(0), 255)
                    ' The section name uses the global axis number, not the axis position on the
                    ' card, so card 1's second axis reads "Axis3".
                    MainKey = "Axis" & axis
                    SubKey = "ALM_logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    alm_logic(axis) = CInt(strData)

                    ' alm_mode is sent together with alm_logic in B_8102_set_alm during the second
                    ' pass.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "ALM_Mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    alm_mode(axis) = CInt(strData)

                    ' inp_enable and the following inp_logic are passed together to
                    ' B_8102_set_inp.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "INP_Enable"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    inp_enable(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "INP_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    inp_logic(axis) = CInt(strData)

                    ' LIMIT_Logic is the value sent by B_8102_set_limit_logic once both files have
                    ' been read.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "LIMIT_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    LIMIT_Logic(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "PCS_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    pcs_logic(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "LTC_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ltc_logic(axis) = CInt(strData)

                    ' erc_logic pairs with ERC_Pulse_Width below in B_8102_set_erc.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "ERC_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    erc_logic(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "ERC_Pulse_Width"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ERC_Pulse_Width(axis) = CInt(strData)

                    ' PLS_Iptmode and the next PLS_logic are sent together through
                    ' B_8102_set_pls_iptmode.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "PLS_Iptmode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    PLS_Iptmode(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "PLS_logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    PLS_logic(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "PLS_outmode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    PLS_outmode(axis) = CInt(strData)


                    ' Move_Ratio is converted with CDbl, so a fractional ratio such as "0.5" is
                    ' kept. A 0 from an absent key is replaced below before it reaches
                    ' B_8102_set_move_ratio.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Move_Ratio"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    move_ratio(axis) = CDbl(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "LTC_Src"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ltc_src(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Feedback_Src"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Feedback_Src(axis) = CInt(strData)


                    ' This Home_mode value is overwritten by the read from 8102MC.ini in the
                    ' second pass before it is used. If 8102MC.ini has no Home_mode key for the
                    ' axis, 0 is sent even when 8102.ini has a value.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Home_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Home_mode(axis) = CInt(strData)

                    ' org_logic, ez_logic, ez_count and ERC_Out, read in sequence here, are the
                    ' remaining arguments of B_8102_set_home_config.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "ORG_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    org_logic(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "EZ_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ez_logic(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "EZ_Count"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ez_count(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "ERC_Out"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    ERC_Out(axis) = CInt(strData)

                    ' PLUS_Limit and NEG_Limit are read as doubles and both written by
                    ' B_8102_set_soft_limit, whatever the soft-limit enable value is.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "PLUS_Limit"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串


                    PLUS_Limit(axis) = CDbl(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "NEG_Limit"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串


                    NEG_Limit(axis) = CDbl(strData)


                    ' FA_Speed is converted with CDbl and sent alone through B_8102_set_fa_speed.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "FA_Speed"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串


                    FA_Speed(axis) = CDbl(strData)

                    ' sd_mode, sd_logic and sd_latch are read here in that order, but
                    ' B_8102_set_sd takes them as logic, latch, mode.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "SD_Mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    sd_mode(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "SD_Logic"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串


                    sd_logic(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "SD_Latch"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串


                    sd_latch(axis) = CInt(strData)


                    ' An absent or zero Move_Ratio becomes 1: the missing key gives "0", CDbl
                    ' gives 0, and the ratio is set to 1. This keeps the ratio sent by
                    ' B_8102_set_move_ratio for a present card from being 0.
                    If move_ratio(axis) = 0 Then
                        move_ratio(axis) = 1
                    End If

                    ' Speed_range is not read from 8102.ini, so this check applies to whatever the
                    ' array already holds. The second pass then reads Speed_range from 8102MC.ini
                    ' and overwrites it.
                    If Speed_range(axis) = 0 Then
                        Speed_range(axis) = 100000
                    End If
                Next axis

            End If
        Next

        ' 設定分割讀寫區段及鍵值內容預設內容
        DesFile = WinDir & "\8102MC.ini"

        ' The second pass uses the same card filter as the first, so every axis configured here
        ' has already had its 8102.ini values loaded.
        For CardId = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(CardId) = True Then
                '設定分割讀寫區段及鍵值內容預設內容
                '設定字串外型與長度
                strData = New String(Chr(0), 255)
                ' The two-axis linear and circular parameters are indexed by card, not by axis.
                ' They are only stored here and are not sent to the hardware in this method.
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_axis_select"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                ' The axis selection is converted with CInt, while the positions, speeds and times
                ' that follow use CDbl and keep their fractions.
                Two_axis_linear_axis_select(CardId) = CInt(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_profile"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_profile(CardId) = CInt(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_mode"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)

                Two_axis_linear_move_mode(CardId) = CInt(strData)

                ' The two target positions for the linear move are stored as doubles. Absent keys
                ' give 0.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_position1"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_position1(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_position2"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_position2(CardId) = CDbl(strData)

                ' The minimum and maximum speeds of the linear move are read as a pair. No check
                ' relates them, so a min above the max is stored as read.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_speed_min"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_speed_min(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_speed_max"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_speed_max(CardId) = CDbl(strData)

                ' The acceleration and deceleration times are stored as doubles. An absent key
                ' leaves 0.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_time_acc"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_time_acc(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_time_dec"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_time_dec(CardId) = CDbl(strData)

                ' The s_vsacc and s_vsdec values are the last two linear-move parameters. They are
                ' stored as doubles with no range check.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_s_vsacc"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_s_vsacc(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_linear_move_s_vsdec"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_linear_move_s_vsdec(CardId) = CDbl(strData)

                ' The circular-move group repeats the linear group's keys and adds a direction, an
                ' end point and a center point.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_axis_select"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_axis_select(CardId) = CInt(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_profile"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_profile(CardId) = CInt(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_mode"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_mode(CardId) = CInt(strData)

                ' The direction is stored as an integer exactly as read. Nothing here limits its
                ' range.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_direction"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_direction(CardId) = CInt(strData)


                ' The arc end point is stored as two coordinates, end_pos1 and end_pos2.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_end_pos1"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_end_pos1(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_end_pos2"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_end_pos2(CardId) = CDbl(strData)


                ' The arc center is stored as two coordinates, center_pos1 and center_pos2, in the
                ' same order as the end point.
                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_center_pos1"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_center_pos1(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_center_pos2"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_center_pos2(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_speed_min"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_speed_min(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_speed_max"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_speed_max(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_time_acc"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_time_acc(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_time_dec"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_time_dec(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_s_vsacc"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_s_vsacc(CardId) = CDbl(strData)

                strData = New String(Chr(0), 255)
                MainKey = "Card" & CardId
                SubKey = "Two_axis_circular_move_s_vsdec"
                DefaultValue = "0"
                lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                strData, 256, DesFile)
                Two_axis_circular_move_s_vsdec(CardId) = CDbl(strData)

                ' Second per-axis loop over the same two axes of this card. It reads the
                ' 8102MC.ini values and then configures each axis.
                For axis = (2 * CardId) To (2 * CardId + 1)
                    '設定分割讀寫區段及鍵值內容預設內容
                    '設定字串外型與長度
                    strData = New String(Chr(0), 255)
                    ' int_factor is sent to the card at the end of this loop by
                    ' B_8102_set_motion_int_factor.
                    MainKey = "Axis" & axis
                    SubKey = "int_factor"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    int_factor(axis) = CInt(strData)

                    ' Soft_Limit_enable and Soft_Limit_mode choose between the enable and disable
                    ' calls below.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Soft_Limit_enable"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Soft_Limit_enable(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Soft_Limit_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Soft_Limit_mode(axis) = CInt(strData)

                    ' sd_enable is passed unchanged to B_8102_enable_sd.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "sd_enable"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    sd_enable(axis) = CInt(strData)


                    ' Speed_range is converted with CDbl here and then defaulted.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Speed_range"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Speed_range(axis) = CDbl(strData)
                    ' An absent or zero Speed_range becomes 100000: the missing key gives "0",
                    ' CDbl gives 0, and the check replaces it.
                    If Speed_range(axis) = 0 Then
                        Speed_range(axis) = 100000
                    End If

                    ' Fix_speed_flag is only stored here. No hardware call in this method uses it.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Fix_speed_flag"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Fix_speed_flag(axis) = CInt(strData)

                    ' The single-axis move parameters that follow are stored per axis and are not
                    ' sent to the card in this method.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_profile"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_profile(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_mode(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_repeat_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_repeat_mode(axis) = CInt(strData)

                    ' Two absolute targets and one relative distance are kept per axis, all as
                    ' doubles.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_position_abs1"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_position_abs1(axis) = CDbl(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_position_abs2"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_position_abs2(axis) = CDbl(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_position_rel"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_position_rel(axis) = CDbl(strData)

                    ' The single-axis speed pair is read like the two-axis ones, with no check
                    ' that min does not exceed max.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_speed_min"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_speed_min(axis) = CDbl(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_speed_max"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_speed_max(axis) = CDbl(strData)

                    ' The single-axis acceleration and deceleration times are stored as doubles.
                    ' An absent key gives 0.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_time_acc"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_time_acc(axis) = CDbl(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_time_dec"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_time_dec(axis) = CDbl(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_s_vsacc"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_s_vsacc(axis) = CDbl(strData)

                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_s_vsdec"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_s_vsdec(axis) = CDbl(strData)

                    ' The delay is read with CDbl, so fractional values are kept.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Single_axis_move_delay"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串
                    Single_axis_move_delay(axis) = CDbl(strData)


                    ' The manual pulser input mode and the inverse flag below are stored as
                    ' integers for later use.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Manual_Pulser_move_input_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Manual_Pulser_move_input_mode(axis) = CInt(strData)


                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Manual_Pulser_move_input_inverse"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Manual_Pulser_move_input_inverse(axis) = CInt(strData)


                    ' This read replaces the Home_mode loaded from 8102.ini, so this file's value,
                    ' or 0 if the key is absent, is the one sent in B_8102_set_home_config.
                    strData = New String(Chr(0), 255)
                    MainKey = "Axis" & axis
                    SubKey = "Home_mode"
                    DefaultValue = "0"
                    lLen = GetPrivateProfileString(MainKey, SubKey, DefaultValue, _
                    strData, 256, DesFile)
                    '讀取字串

                    Home_mode(axis) = CInt(strData)

                    ' From here each axis is configured from the arrays. Most values come from the
                    ' first pass, while Home_mode, the soft-limit switches, sd_enable and
                    ' int_factor come from this pass.
                    HSL_Motion.B_8102_set_limit_logic(axis, LIMIT_Logic(axis))

                    HSL_Motion.B_8102_set_pcs_logic(axis, pcs_logic(axis))

                    HSL_Motion.B_8102_set_ltc_logic(axis, ltc_logic(axis))
                    HSL_Motion.B_8102_set_inp(axis, inp_enable(axis), inp_logic(axis))
                    HSL_Motion.B_8102_set_erc(axis, erc_logic(axis), ERC_Pulse_Width(axis))
                    HSL_Motion.B_8102_set_alm(axis, alm_logic(axis), alm_mode(axis))
                    HSL_Motion.B_8102_set_pls_iptmode(axis, PLS_Iptmode(axis), PLS_logic(axis))
                    HSL_Motion.B_8102_set_pls_outmode(axis, PLS_outmode(axis))
                    HSL_Motion.B_8102_set_move_ratio(axis, move_ratio(axis))
                    HSL_Motion.B_8102_set_latch_source(axis, ltc_src(axis))
                    HSL_Motion.B_8102_set_feedback_src(axis, Feedback_Src(axis))
                    ' Home_mode comes from 8102MC.ini. org_logic, ez_logic, ez_count and ERC_Out
                    ' come from 8102.ini.
                    HSL_Motion.B_8102_set_home_config(axis, Home_mode(axis), org_logic(axis), ez_logic(axis), ez_count(axis), ERC_Out(axis))
                    ' The positions are written before the enable or disable choice below.
                    HSL_Motion.B_8102_set_soft_limit(axis, PLUS_Limit(axis), NEG_Limit(axis))
                    HSL_Motion.B_8102_set_fa_speed(axis, FA_Speed(axis))
                    HSL_Motion.B_8102_set_sd(axis, sd_logic(axis), sd_latch(axis), sd_mode(axis))
                    ' The soft limit is enabled only when Soft_Limit_enable is exactly 1. For any
                    ' other value it is disabled. The limit positions themselves are
                    ' always written by B_8102_set_soft_limit just above, whether or not the limit
                    ' is enabled.
                    If Soft_Limit_enable(axis) = 1 Then
                        HSL_Motion.B_8102_enable_soft_limit(axis, Soft_Limit_mode(axis))
                    Else
                        HSL_Motion.B_8102_disable_soft_limit(axis)
                    End If
                    ' The slow-down enable call is always made, with
                    ' sd_enable passed as read. A missing key sends 0.
                    HSL_Motion.B_8102_enable_sd(axis, sd_enable(axis))

                    ' SVON_logic is not assigned anywhere in this method, so the value it
                    ' currently holds is sent.
                    HSL_Motion.B_8102_set_servo(axis, SVON_logic(axis))
                    ' int_factor, read at the start of this loop, is the last per-axis setting
                    ' written.
                    HSL_Motion.B_8102_set_motion_int_factor(axis, int_factor(axis))

                Next axis
                ' The interrupt flag is stored at the card's first axis index, e.g. CardId 1 sets
                ' INT_enable(2). This runs only after both of the card's axes are configured.
                INT_enable(2 * CardId) = 1
                ' Interrupt control is set once per card, using the flag just set to 1.
                HSL_Motion.B_8102_int_control(CardId, INT_enable(2 * CardId))
            End If
        Next


        ' The cursor is restored also when a conversion above throws.
        Finally
        ' Restores the cursor saved before the load.
        Me.Cursor = Cursor_Old
        End Try
    End Sub
End Class
