' Loads motion settings for each installed card from two INI files in the WinDir folder, then
' sends them to the hardware through the B_8154 calls. Load_Config54 makes two passes over the
' cards whose CARDS_PCI_8154_Status entry is True. The first pass reads the per-axis alarm,
' position, pulse, homing, limit and slow-down settings from 8154.ini into the shared per-axis
' arrays. The second pass reads circular-move, soft-limit, speed and interrupt-factor values from
' 8154MC.ini, and only then issues the hardware calls. The passes must keep this order, because
' the second pass's calls use array entries filled by the first. Every key falls back to "0" when
' absent, and two values are replaced afterwards so that a zero never reaches the card.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class TwoDMotion54
	Inherits System.Windows.Forms.Form
	
	



	
	''' <summary>
	''' Runs both load passes under a wait cursor. There is no Catch, so a value that CInt or CDbl
	''' cannot convert, or a hardware call that throws, stops the load at that point. Later keys,
	''' axes and cards keep their previous values, and the exception reaches the caller once the
	''' Finally block has run.
	''' </summary>
	Sub Load_Config54()
		Dim section As String
		Dim lpReturnedString As String
		Dim nsize As Long
		Dim ax As Integer
        Dim card As Integer
		Dim cur As System.Windows.Forms.Cursor
		Dim keyName As String
		' Saved so the caller's cursor comes back however loading ends.
		cur = Me.Cursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Try
		
		' DesFile is not a local, so it stays set after this method returns. If both passes
		' finish, it names 8154MC.ini, the last file read.
		DesFile = WinDir & "\8154.ini"
		
		' Each read starts from a new buffer of null characters. GetPrivateProfileString copies
		' the value into this buffer and returns the character count in nsize. When the key or the
		' whole file is missing, the default "0" is copied instead.
		lpReturnedString = New String(Chr(0), 255)
		
		section = "System"
		
		keyName = "MOTIONCREATOR_Ver"
		nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
		
		lpReturnedString = New String(Chr(0), 255)
		
		section = "System"
		
		keyName = "DRVIER_Ver"
        nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
		lpReturnedString = New String(Chr(0), 255)
		
		section = "System"
		
		keyName = "DLL_Ver"
        nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
		
        ' Cards are indexed from 0 to MAX_CARDS_PCI_8154 - 1. A card whose status entry is not
        ' True is skipped completely, so its axis entries keep whatever they held before this
        ' call.
        For card = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(card) = True Then
                ' Section names are built from the indexes. For example, card 1 reads [Card1], and
                ' its axes read [Axis4] and [Axis5].
                section = "Card" & CStr(card)
                lpReturnedString = New String(Chr(0), 255)
                keyName = "FIRMWARE_Ver"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                ' Each card owns a block of four axis indexes starting at 4 * card, but only the
                ' first two are loaded. Card 0 covers axes 0 and 1, card 1 covers 4 and 5, and
                ' card 2 covers 8 and 9. Positions 2 and 3 of each block are not touched here.
                For ax = 4 * card To 4 * card + 1
                    section = "Axis" & CStr(ax)
                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ALM_logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' Flag and mode keys are parsed with CInt. Move_Ratio, the two limits and
                    ' FA_Speed are parsed with CDbl. A missing key therefore becomes 0 in either
                    ' case.
                    alm_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ALM_Mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    alm_mode(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "INP_Enable"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    inp_enable(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "INP_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    inp_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "LIMIT_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    LIMIT_Logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "PCS_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    pcs_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "LTC_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ltc_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ERC_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    erc_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ERC_Pulse_Width"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ERC_Pulse_Width(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ERC_Mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    erc_mode(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "PLS_Iptmode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    PLS_Iptmode(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "PLS_logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    PLS_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "PLS_outmode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    PLS_outmode(ax) = CInt(lpReturnedString)
                    lpReturnedString = New String(Chr(0), 255)

                    keyName = "Move_Ratio"

                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' The ratio is stored as a Double and passed to B_8154_set_move_ratio
                    ' unchanged, after the zero check at the end of this axis block.
                    move_ratio(ax) = CDbl(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "LTC_Src"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ltc_src(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Feedback_Src"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Feedback_Src(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Home_mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Home_mode(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ORG_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    org_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "EZ_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ez_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "EZ_Count"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ez_count(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "ERC_Out"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ERC_Out(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "PLUS_Limit"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' PLUS_Limit and NEG_Limit are kept as Double here. They are rounded to
                    ' Integer only when the second pass passes them to B_8154_set_soft_limit.
                    PLUS_Limit(ax) = CDbl(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "NEG_Limit"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    NEG_Limit(ax) = CDbl(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "FA_Speed"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    FA_Speed(ax) = CDbl(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "SD_Mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    sd_mode(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "SD_Logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    sd_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "SD_Latch"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    sd_latch(ax) = CInt(lpReturnedString)


                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "SVON_logic"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' SVON_logic is not used until B_8154_set_servo runs, which is the
                    ' second-to-last call per axis in the second pass.
                    SVON_logic(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Limit_mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Limit_mode(ax) = CInt(lpReturnedString)

                    ' A ratio of 0, which is what a missing Move_Ratio key gives, becomes 1. Any
                    ' non-zero value, including a negative one, is kept as read.
                    If move_ratio(ax) = 0 Then move_ratio(ax) = 1

                    ' Speed_range has not yet been read from either file at this point, so this
                    ' tests whatever the array already held. The read from 8154MC.ini later
                    ' replaces it.
                    If Speed_range(ax) = 0 Then Speed_range(ax) = 100000

                Next ax
            End If

        Next card
		
		' The second pass reads the companion file. It repeats the same card filter, so it covers
		' exactly the cards whose first-pass values are already in the arrays.
		DesFile = WinDir & "\8154MC.ini"
		
        For card = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(card) = True Then
                section = "Card" & CStr(card)
                lpReturnedString = New String(Chr(0), 255)
                ' Circular-move keys live under the card's own [CardN] section in this file, not
                ' under an axis section.
                keyName = "Two_axis_circular_move_end_pos1"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                ' Circular-move values are stored once per card at index card. They are read but
                ' not sent to the card here.
                Two_axis_circular_move_end_pos1(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_end_pos2"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_end_pos2(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_center_pos1"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_center_pos1(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_center_pos2"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_center_pos2(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_speed_min"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_speed_min(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_speed_max"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_speed_max(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_time_acc"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_time_acc(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_time_dec"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_time_dec(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_s_vsacc"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_s_vsacc(card) = CDbl(lpReturnedString)

                lpReturnedString = New String(Chr(0), 255)
                keyName = "Two_axis_circular_move_s_vsdec"
                nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                Two_axis_circular_move_s_vsdec(card) = CDbl(lpReturnedString)

                ' This is the same two-axis range as the first pass, so every axis configured here
                ' has its 8154.ini values already loaded.
                For ax = 4 * card To (4 * card + 1)
                    section = "Axis" & CStr(ax)
                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "int_factor"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' int_factor is applied last for the axis, through
                    ' B_8154_set_motion_int_factor.
                    int_factor(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Soft_Limit_enable"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' Only a stored 1 counts as enabled when the soft limit is switched on further
                    ' down. Soft_Limit_mode is passed only in that case.
                    Soft_Limit_enable(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Soft_Limit_mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Soft_Limit_mode(ax) = CInt(lpReturnedString)


                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "sd_enable"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' sd_enable is passed to B_8154_enable_sd as read, with no mapping to 0 or 1.
                    sd_enable(ax) = CInt(lpReturnedString)


                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Speed_range"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    ' Speed_range is read only from this file. A missing key reads as 0 and falls
                    ' back to 100000 here.
                    Speed_range(ax) = CDbl(lpReturnedString)
                    If Speed_range(ax) = 0 Then Speed_range(ax) = 100000

                    lpReturnedString = New String(Chr(0), 255)
                    keyName = "Single_axis_move_profile"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Single_axis_move_profile(ax) = CInt(lpReturnedString)

                    lpReturnedString = New String(Chr(0), 255)
                    ' Home_mode was already read from 8154.ini, and this read overwrites it.
                    ' Because the fallback is "0", a file without this key sets the mode to 0 even
                    ' when 8154.ini held another value.
                    keyName = "Home_mode"
                    nsize = GetPrivateProfileString(section, keyName, "0", lpReturnedString, 256, DesFile)
                    Home_mode(ax) = CInt(lpReturnedString)

                    ' From here the axis's settings go to the card one call at a time. Each
                    ' argument comes from an array filled earlier in this method, or by the first
                    ' pass.
                    B_8154_set_limit_logic(ax, LIMIT_Logic(ax))

                    B_8154_set_pcs_logic(ax, pcs_logic(ax))

                    B_8154_set_ltc_logic(ax, ltc_logic(ax))

                    ' The INP enable flag and the INP logic go to the card in one call. The same
                    ' pattern follows for ERC (three values) and ALM (two values).
                    B_8154_set_inp(ax, inp_enable(ax), inp_logic(ax))

                    B_8154_set_erc(ax, erc_logic(ax), ERC_Pulse_Width(ax), erc_mode(ax))

                    B_8154_set_alm(ax, alm_logic(ax), alm_mode(ax))

                    ' PLS_Iptmode and PLS_logic are sent together. PLS_outmode follows in a
                    ' separate call.
                    B_8154_set_pls_iptmode(ax, PLS_Iptmode(ax), PLS_logic(ax))

                    B_8154_set_pls_outmode(ax, PLS_outmode(ax))

                    B_8154_set_move_ratio(ax, move_ratio(ax))

                    B_8154_set_latch_source(ax, ltc_src(ax))

                    B_8154_set_feedback_src(ax, Feedback_Src(ax))

                    ' Homing takes five values: the mode read from 8154MC.ini, and the ORG logic,
                    ' EZ logic, EZ count and ERC_Out values read from 8154.ini.
                    B_8154_set_home_config(ax, Home_mode(ax), org_logic(ax), ez_logic(ax), ez_count(ax), ERC_Out(ax))

                    ' CInt rounds each Double limit to the nearest integer, with halves going to
                    ' the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4. A value outside the
                    ' Integer range raises an overflow that ends the load. The limits are set here
                    ' whether or not the soft limit ends up enabled.
                    B_8154_set_soft_limit(ax, CInt(PLUS_Limit(ax)), CInt(NEG_Limit(ax)))

                    B_8154_set_fa_speed(ax, FA_Speed(ax))

                    ' The three slow-down values are sent in the order sd_logic, sd_latch,
                    ' sd_mode, which differs from the order they are read in.
                    B_8154_set_sd(ax, sd_logic(ax), sd_latch(ax), sd_mode(ax))

                    B_8154_set_limit_mode(ax, Limit_mode(ax))

                    ' The enable call runs only for a stored value of exactly 1. Any other value
                    ' disables the soft limit; the limit values set just above stay in place.
                    If Soft_Limit_enable(ax) = 1 Then


                        ' The enable call receives the mode read from 8154MC.ini, while the limit
                        ' values it acts on came from 8154.ini through the call above.
                        B_8154_enable_soft_limit(ax, Soft_Limit_mode(ax))

                    Else
                        B_8154_disable_soft_limit(ax)
                    End If

                    ' This runs for every axis, after the soft-limit branch, regardless of which
                    ' branch was taken.
                    B_8154_enable_sd(ax, sd_enable(ax))

                    ' The servo call uses SVON_logic from the first pass, so a missing key sends
                    ' 0.
                    B_8154_set_servo(ax, SVON_logic(ax))

                    B_8154_set_motion_int_factor(ax, int_factor(ax))

                Next ax

                ' Interrupts are switched on for every installed card, whatever any file holds.
                ' The flag sits at index 2 * card, so card 1 uses INT_enable(2), while
                ' B_8154_int_control takes the card number itself.
                INT_enable(2 * card) = 1
                ' This runs once per installed card, after both of its axes have been configured,
                ' so the interrupt is switched on only after the int_factor calls above.
                B_8154_int_control(card, INT_enable(2 * card))

            End If

        Next card
		
		Finally
		' This runs on both normal exit and exception.
		Me.Cursor = cur
		End Try
	End Sub
End Class
