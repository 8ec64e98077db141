' Reads settings for every card flagged in CARDS_PCI_8102_Status from two INI files under WinDir,
' stores them in the form's class-level arrays, and sends them to the card through HSL_Motion
' calls. The pass over 8102.ini only fills arrays. The pass over 8102MC.ini reads more values and
' then, for each axis, makes the B_8102 calls using values from both files, so the first pass must
' finish before any driver call is made. Card i owns axes 2i and 2i+1, and those axis numbers
' index the per-axis arrays. A wait cursor is shown while this runs, and the previous cursor is
' put back in a Finally block.
Partial Friend Class TwoDMotion02
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments and returns nothing; every result is left in class-level arrays or sent
    ''' to the driver. Nothing is caught here. If a conversion or a driver call throws, the
    ''' exception reaches the caller after the cursor is restored, and the cards and axes after that
    ''' point are neither read nor configured.
    ''' </summary>
    Public Sub Load_Config02() 'Load Ini
        Dim ret_Val As Long
        Dim i As Integer
        Dim ii As Integer
        ' Output buffer shared by every read. It is reset to 255 null characters before each call,
        ' so each read starts from a fresh buffer of the same length.
        Dim MotionInitStr As String
        Dim Section As String
        Dim key As String
        Dim DefaultStr As String

        ' The current cursor is saved here so the Finally block can put it back, whether the
        ' method returns normally or throws.
        Dim myCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        ' Only Finally follows this Try, so failures are not handled here; the block only
        ' guarantees the cursor is restored.
        Try

        'Load setting from 8102.ini

        DesFile = WinDir & "\8102.ini"

        MotionInitStr = New String(Chr(0), 255)

        Section = "System"
        key = "MOTIONCREATOR_Ver"
        DefaultStr = "0"
        ' GetPrivateProfileString looks up key in [Section] of DesFile and copies its text into
        ' MotionInitStr. If the key or the file is missing, it copies DefaultStr ("0") instead.
        ' Every later read follows this pattern.
        ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)

        MotionInitStr = New String(Chr(0), 255)
        Section = "System"
        key = "DRVIER_Ver"
        DefaultStr = "0"
        ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)

        MotionInitStr = New String(Chr(0), 255)
        Section = "System"
        key = "DLL_Ver"
        DefaultStr = "0"
        ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
        'Load card setting from 8102.ini


        For i = 0 To MAX_CARDS_PCI_8102 - 1
            ' Cards not flagged are skipped entirely, so their array slots keep whatever values
            ' they held before this call.
            If CARDS_PCI_8102_Status(i) = True Then

                ' Builds the INI section name from the card index; for example, card 0 reads
                ' [Card0] and card 1 reads [Card1].
                Section = "Card" & i

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "FIRMWARE_Ver"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "PIN23"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                ' A missing key gives "0", which converts to 0. Text that is not a number makes
                ' CInt throw, which ends the whole load.
                PIN23(i) = CInt(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "PIN57"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                PIN57(i) = CInt(MotionInitStr)

                ' Each card covers two consecutive axis numbers. For example, card 1 gives ii = 2
                ' and 3, which read sections [Axis2] and [Axis3] and fill array slots 2 and 3.
                For ii = 2 * i To (2 * i) + 1 'Axis_ID
                    'Load Axis setting from 8102.ini

                    'Loading file
                    Section = "Axis" & ii
                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ALM_logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' Every per-axis key below is read the same way and then converted. CInt is
                    ' used for mode and logic settings, and CDbl for the ratio, limits and speed.
                    alm_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "SVON_logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    SVON_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ALM_Mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    alm_mode(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "INP_Enable"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    inp_enable(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "INP_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    inp_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "LIMIT_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    LIMIT_Logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "PCS_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    pcs_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "LTC_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ltc_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ERC_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    erc_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ERC_Pulse_Width"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ERC_Pulse_Width(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "PLS_Iptmode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    PLS_Iptmode(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "PLS_logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    PLS_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "PLS_outmode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    PLS_outmode(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Move_Ratio"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' CDbl parses using the current culture, so the decimal separator written in
                    ' the file must match the machine's regional settings.
                    move_ratio(ii) = CDbl(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "LTC_Src"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ltc_src(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Feedback_Src"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Feedback_Src(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Home_mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' This value does not last. Home_mode is read again from 8102MC.ini in the
                    ' second pass, and that later value is the one passed to
                    ' B_8102_set_home_config.
                    Home_mode(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ORG_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    org_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "EZ_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ez_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "EZ_Count"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ez_count(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "ERC_Out"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ERC_Out(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "PLUS_Limit"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' Stored as a Double but narrowed with CInt when passed to the soft-limit
                    ' call. CInt rounds halves to even (2.5 becomes 2, 3.5 becomes 4) and throws
                    ' OverflowException outside the Int32 range.
                    PLUS_Limit(ii) = CDbl(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "NEG_Limit"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    NEG_Limit(ii) = CDbl(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "FA_Speed"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)

                    FA_Speed(ii) = CDbl(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "SD_Mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    sd_mode(ii) = CInt(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "SD_Logic"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    sd_logic(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "SD_Latch"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    sd_latch(ii) = CInt(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Limit_mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Limit_mode(ii) = CInt(MotionInitStr)


                    ' A missing Move_Ratio key reads as "0" and converts to 0. Replacing it with 1
                    ' means B_8102_set_move_ratio never receives zero.
                    If (move_ratio(ii) = 0) Then
                        move_ratio(ii) = 1
                    End If

                    ' Speed_range is not read from 8102.ini. This only makes sure the slot is
                    ' nonzero; the second pass reads Speed_range from 8102MC.ini for the same
                    ' active cards, with the same fallback.
                    If (Speed_range(ii) = 0) Then
                        Speed_range(ii) = 100000
                    End If
                Next
            End If


        Next

        'Load setting from 8102MC.ini
        DesFile = WinDir & "\8102MC.ini"

        ' Second pass over the same cards, because it uses the same status test. Each axis gets
        ' its driver calls only after its values from both files are in place.
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) = True Then
                ' Uses the same [CardN] and [AxisN] section names as 8102.ini, but in 8102MC.ini.
                Section = "Card" & i
                'Loading file


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_end_pos1"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                ' The two-axis circular move values are indexed by card, not by axis. They are
                ' only stored here; no call in this method sends them to the driver.
                Two_axis_circular_move_end_pos1(i) = CDbl(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_end_pos2"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_end_pos2(i) = CDbl(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_center_pos1"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_center_pos1(i) = CDbl(MotionInitStr)

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_center_pos2"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_center_pos2(i) = CDbl(MotionInitStr)

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_speed_min"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_speed_min(i) = CDbl(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_speed_max"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_speed_max(i) = CDbl(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_time_acc"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_time_acc(i) = CDbl(MotionInitStr)


                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_time_dec"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_time_dec(i) = CDbl(MotionInitStr)

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_s_vsacc"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_s_vsacc(i) = CDbl(MotionInitStr)

                MotionInitStr = New String(Chr(0), 255)
                DefaultStr = "0"
                key = "Two_axis_circular_move_s_vsdec"
                ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                Two_axis_circular_move_s_vsdec(i) = CDbl(MotionInitStr)


                ' Same axis pair as the first pass. For example, card 0 configures axes 0 and 1.
                For ii = 2 * i To (2 * i) + 1 'Axis_ID
                    'Load Axis setting from 8102MC.ini

                    'Loading file
                    Section = "Axis" & ii

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "int_factor"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' Read here and sent to the driver as the last per-axis call, through
                    ' B_8102_set_motion_int_factor.
                    int_factor(ii) = CInt(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Soft_Limit_enable"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Soft_Limit_enable(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Soft_Limit_mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Soft_Limit_mode(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "sd_enable"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    sd_enable(ii) = CInt(MotionInitStr)

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Speed_range"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Speed_range(ii) = CDbl(MotionInitStr)
                    ' A missing or zero Speed_range becomes 100000. For example, an absent key
                    ' reads "0", converts to 0, and is stored as 100000.
                    If (Speed_range(ii) = 0) Then
                        Speed_range(ii) = 100000
                    End If

                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Single_axis_move_profile"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    Single_axis_move_profile(ii) = CInt(MotionInitStr)


                    MotionInitStr = New String(Chr(0), 255)
                    DefaultStr = "0"
                    key = "Home_mode"
                    ret_Val = GetPrivateProfileString(Section, key, DefaultStr, MotionInitStr, 256, DesFile)
                    ' Overwrites the Home_mode read from 8102.ini. For example, if 8102.ini has 2
                    ' and 8102MC.ini lacks the key, the default "0" makes it 0, and 0 is what the
                    ' home config call receives.
                    Home_mode(ii) = CInt(MotionInitStr)


                    '-----------------------------------------------------------
                    HSL_Motion.B_8102_set_limit_logic(CShort(ii), LIMIT_Logic(ii))

                    ' From here on, every driver call passes the axis number as CShort(ii)
                    ' together with settings from one or both files. Each call's arguments are
                    ' only read from arrays; no array values are changed in this block.
                    HSL_Motion.B_8102_set_pcs_logic(CShort(ii), pcs_logic(ii))
                    HSL_Motion.B_8102_set_ltc_logic(CShort(ii), ltc_logic(ii))
                    HSL_Motion.B_8102_set_inp(CShort(ii), inp_enable(ii), inp_logic(ii))
                    HSL_Motion.B_8102_set_erc(CShort(ii), erc_logic(ii), ERC_Pulse_Width(ii))
                    HSL_Motion.B_8102_set_alm(CShort(ii), alm_logic(ii), alm_mode(ii))


                    HSL_Motion.B_8102_set_pls_iptmode(CShort(ii), PLS_Iptmode(ii), PLS_logic(ii))
                    HSL_Motion.B_8102_set_pls_outmode(CShort(ii), PLS_outmode(ii))

                    ' move_ratio cannot be zero here because of the fallback applied in the first
                    ' pass.
                    HSL_Motion.B_8102_set_move_ratio(CShort(ii), move_ratio(ii))

                    HSL_Motion.B_8102_set_latch_source(CShort(ii), ltc_src(ii))
                    HSL_Motion.B_8102_set_feedback_src(CShort(ii), Feedback_Src(ii))
                    ' Combines Home_mode from 8102MC.ini with ORG, EZ and ERC values from
                    ' 8102.ini.
                    HSL_Motion.B_8102_set_home_config(CShort(ii), Home_mode(ii), org_logic(ii), ez_logic(ii), ez_count(ii), ERC_Out(ii))


                    ' ---limit / SOFT LIMIT
                    HSL_Motion.B_8102_set_soft_limit(CShort(ii), CInt(PLUS_Limit(ii)), CInt(NEG_Limit(ii)))

                    ' ---Vel------------------------------------
                    HSL_Motion.B_8102_set_fa_speed(CShort(ii), FA_Speed(ii))

                    ' --- SD-----------------------------------
                    HSL_Motion.B_8102_set_sd(CShort(ii), sd_logic(ii), sd_latch(ii), sd_mode(ii))
                    ' Limit_mode comes from 8102.ini. It is set after the soft-limit values and
                    ' before soft limits are switched on or off.
                    HSL_Motion.B_8102_set_limit_mode(CShort(ii), Limit_mode(ii))

                    ' Soft limits are switched on only when the stored value is exactly 1. Any
                    ' other value switches them off.
                    If (Soft_Limit_enable(ii) = 1) Then
                        ' Soft_Limit_mode is used only on this branch; when soft limits are
                        ' disabled, the mode value is not sent.
                        HSL_Motion.B_8102_enable_soft_limit(CShort(ii), Soft_Limit_mode(ii))
                    Else
                        HSL_Motion.B_8102_disable_soft_limit(CShort(ii))
                    End If

                    ' Unlike Soft_Limit_enable, sd_enable is passed through exactly as read, with
                    ' no test of its value.
                    HSL_Motion.B_8102_enable_sd(CShort(ii), sd_enable(ii))
                    ' Uses the SVON_logic read from 8102.ini in the first pass.
                    HSL_Motion.B_8102_set_servo(CShort(ii), SVON_logic(ii))


                    HSL_Motion.B_8102_set_motion_int_factor(CShort(ii), int_factor(ii))


                Next ii

                ' The flag goes in the slot of the card's even axis. For example, card 1 sets
                ' INT_enable(2), and slot 3 is not touched here.
                INT_enable(i * 2) = 1
                ' Runs once per card, after both of its axes are configured. It takes the card
                ' number i, not an axis number, together with the flag just set.
                HSL_Motion.B_8102_int_control(CShort(i), CShort(INT_enable(i * 2)))

            End If
        Next i

        Finally
        ' Restored however the method ends.
        Me.Cursor = myCursor
        End Try
    End Sub

End Class
