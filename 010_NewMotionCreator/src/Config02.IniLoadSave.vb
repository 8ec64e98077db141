' Keeps the motion settings for each installed 8102 card in shared arrays, saves them to two INI
' files under WinDir, and on load sends them to the cards. Load_Config02 reads 8102.ini for every
' installed card first. It then reads 8102.ini's companion 8102MC.ini and, axis by axis, calls the
' B_8102_set functions, so each axis is programmed from values taken from both files.
' Save_Config02 writes the same sections and keys back from the same arrays. Both methods touch
' only cards whose CARDS_PCI_8102_Status entry is True, and each card owns two consecutive axes.
' DefInstance hands out one shared form, and the Save and Close buttons wrap the save and the flag
' reset.
Option Strict Off
Option Explicit On
Partial Friend Class Config02
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns one shared form, building a new one on first access or after the previous one was
	''' disposed, so callers can still reach the form through this property after it was closed.
	''' m_InitializingDefInstance is True only while the constructor runs inside this getter. The
	''' setter replaces the shared instance with no check, so assigning Nothing makes the next Get
	''' build a fresh form.
	''' </summary>
	Public Shared Property DefInstance() As Config02
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Config02
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Config02)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		DisplayData()
	End Sub
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        ' Both flags are cleared before Me.Close, so they are already reset when closing begins.
        ' The IsInitializing write goes through DefInstance, which means it targets the shared
        ' instance; if that instance had been disposed, DefInstance would build a new form just to
        ' receive the flag.
        bolConfig02a = False
        Config02.DefInstance.IsInitializing = False
		Me.Close()
	End Sub


	Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData stays True for the whole save and is cleared only after the message box is
        ' dismissed, because MsgBox blocks until the user answers.
        bolInRWData = True

		Save_Config02()
        MsgBox("Save to " & WinDir & "\8102.ini & 8102MC.ini")

        bolInRWData = False
	End Sub

    ''' <summary>
    ''' Rebuilds every per-axis settings array from the two INI files, then programs each installed
    ''' card's axes with those values. Because the wait cursor is restored in the Finally block, a
    ''' failed conversion still puts the cursor back while the exception propagates to the caller. A
    ''' key missing from its file yields the default "0", so every numeric field falls back to 0
    ''' except the move ratio and speed range, which are replaced below.
    ''' </summary>
    Sub Load_Config02()
        Dim tempStr As String
        Dim i As Integer
        Dim k As Integer
        Dim savedCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
        DesFile = WinDir & "\8102.ini"
        'initialize All string read from ini file to null
        tempStr = New String(Chr(0), 255)
        Dim ret As Long
        ret = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", tempStr, 256, DesFile)
        tempStr = New String(Chr(0), 255)
        ret = GetPrivateProfileString("System", "DRVIER_Ver", "0", tempStr, 256, DesFile)
        tempStr = New String(Chr(0), 255)
		ret = GetPrivateProfileString("System", "DLL_Ver", "0", tempStr, 256, DesFile)

        ' Card i owns axes 2*i and 2*i+1, so card 3 reads sections Card3, Axis6 and Axis7. Cards
        ' whose status entry is False are skipped entirely, and their array slots keep whatever
        ' values they held before.
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) Then
                Dim iCardNo As String = "Card" & CStr(i)

                tempStr = New String(Chr(0), 255)
                ret = GetPrivateProfileString(iCardNo, "FIRMWARE_Ver", "0", tempStr, 256, DesFile)
                tempStr = New String(Chr(0), 255)
                ret = GetPrivateProfileString(iCardNo, "PIN23", "0", tempStr, 256, DesFile)
                ' CInt throws InvalidCastException if the stored text is not numeric, which aborts
                ' the whole load at this key; values already assigned stay in the arrays and no
                ' card has been programmed yet.
                PIN23(i) = CInt(tempStr)
                tempStr = New String(Chr(0), 255)
                ret = GetPrivateProfileString(iCardNo, "PIN57", "0", tempStr, 256, DesFile)
				PIN57(i) = CInt(tempStr)

				For k = (2 * i) To ((2 * i) + 1)
					Dim iAxisNo As String = "Axis" & CStr(k)

					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "ALM_logic", "0", tempStr, 256, DesFile)
					alm_logic(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "ALM_Mode", "0", tempStr, 256, DesFile)
					alm_mode(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "INP_Enable", "0", tempStr, 256, DesFile)
					inp_enable(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "INP_Logic", "0", tempStr, 256, DesFile)
					inp_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "LIMIT_Logic", "0", tempStr, 256, DesFile)
                    LIMIT_Logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "PCS_Logic", "0", tempStr, 256, DesFile)
                    pcs_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "LTC_Logic", "0", tempStr, 256, DesFile)
                    ltc_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "ERC_Logic", "0", tempStr, 256, DesFile)
					erc_logic(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "ERC_Pulse_Width", "0", tempStr, 256, DesFile)
					ERC_Pulse_Width(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "PLS_Iptmode", "0", tempStr, 256, DesFile)
					PLS_Iptmode(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "PLS_logic", "0", tempStr, 256, DesFile)
                    PLS_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "PLS_outmode", "0", tempStr, 256, DesFile)
                    PLS_outmode(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "Move_Ratio", "0", tempStr, 256, DesFile)
                    ' Move_Ratio, PLUS_Limit, NEG_Limit and FA_Speed are parsed with CDbl, which
                    ' follows the current culture, as does CStr in Save_Config02, so a file
                    ' written and read under the same culture round-trips.
                    move_ratio(k) = CDbl(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "LTC_Src", "0", tempStr, 256, DesFile)
                    ltc_src(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "Feedback_Src", "0", tempStr, 256, DesFile)
                    Feedback_Src(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ' This value is replaced by the Home_mode key of 8102MC.ini in the second
                    ' pass, so the copy read here never reaches the card.
                    ret = GetPrivateProfileString(iAxisNo, "Home_mode", "0", tempStr, 256, DesFile)
                    Home_mode(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "ORG_Logic", "0", tempStr, 256, DesFile)
                    org_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "EZ_Logic", "0", tempStr, 256, DesFile)
                    ez_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "EZ_Count", "0", tempStr, 256, DesFile)
                    ez_count(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "ERC_Out", "0", tempStr, 256, DesFile)
                    ERC_Out(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "PLUS_Limit", "0", tempStr, 256, DesFile)
                    PLUS_Limit(k) = CDbl(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "NEG_Limit", "0", tempStr, 256, DesFile)
                    NEG_Limit(k) = CDbl(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "FA_Speed", "0", tempStr, 256, DesFile)
                    FA_Speed(k) = CDbl(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "SD_Mode", "0", tempStr, 256, DesFile)
                    sd_mode(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "SD_Logic", "0", tempStr, 256, DesFile)
                    sd_logic(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "SD_Latch", "0", tempStr, 256, DesFile)
					sd_latch(k) = CInt(tempStr)

					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "SVON_logic", "0", tempStr, 256, DesFile)
					SVON_logic(k) = CInt(tempStr)
					tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "Limit_mode", "0", tempStr, 256, DesFile)
					Limit_mode(k) = CInt(tempStr)

					' A zero ratio, including one produced by a missing key, is forced to 1 before
					' it is sent to B_8102_set_move_ratio; for example, an absent Move_Ratio on
					' Axis2 ends up as 1, not 0.
					If move_ratio(k) = 0 Then
						move_ratio(k) = 1
					End If

                Next k
            End If '。If CARDS_PCI_8102_Status(i) Then
        Next '。 For i = 0 To MAX_CARDS_PCI_8102
        ' The second pass starts only after every installed card's 8102.ini values are loaded, and
        ' it is where the hardware is programmed, so each axis is configured from both files
        ' together.
        DesFile = WinDir & "\8102MC.ini"
        For i = 0 To MAX_CARDS_PCI_8102 - 1
            If CARDS_PCI_8102_Status(i) Then
                For k = (2 * i) To ((2 * i) + 1)
                    Dim iAxisNo As String = "Axis" & CStr(k)

                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "int_factor", "0", tempStr, 256, DesFile)
                    int_factor(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "Soft_Limit_enable", "0", tempStr, 256, DesFile)
                    Soft_Limit_enable(k) = CInt(tempStr)
                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "Soft_Limit_mode", "0", tempStr, 256, DesFile)
                    Soft_Limit_mode(k) = CInt(tempStr)

                    tempStr = New String(Chr(0), 255)
					ret = GetPrivateProfileString(iAxisNo, "sd_enable", "0", tempStr, 256, DesFile)
					sd_enable(k) = CInt(tempStr)

                    tempStr = New String(Chr(0), 255)
                    ret = GetPrivateProfileString(iAxisNo, "Speed_range", "0", tempStr, 256, DesFile)
                    Speed_range(k) = CDbl(tempStr)
                    ' A Speed_range of 0, which is also what a missing key gives, becomes 100000.
                    ' It is only stored here; this method does not send it to the card.
                    If Speed_range(k) = 0 Then
                        Speed_range(k) = 100000
                    End If

                    tempStr = New String(Chr(0), 255)
                    ' This second read replaces the Home_mode taken from 8102.ini, and the
                    ' replacement is what B_8102_set_home_config receives. Save_Config02 writes
                    ' the same value to both files, so the two normally agree.
                    ret = GetPrivateProfileString(iAxisNo, "Home_mode", "0", tempStr, 256, DesFile)
                    Home_mode(k) = CInt(tempStr)

                    ' Each axis is programmed right after its last key is read.
                    ' B_8102_set_home_config takes home mode, ORG and EZ logic, EZ count and ERC
                    ' output together, so all five arrays must already be filled before it runs.
                    B_8102_set_limit_logic(k, LIMIT_Logic(k))
                    B_8102_set_pcs_logic(k, pcs_logic(k))
                    B_8102_set_ltc_logic(k, ltc_logic(k))
                    B_8102_set_inp(k, inp_enable(k), inp_logic(k))
                    B_8102_set_erc(k, erc_logic(k), ERC_Pulse_Width(k))
                    B_8102_set_alm(k, alm_logic(k), alm_mode(k))
                    B_8102_set_pls_iptmode(k, PLS_Iptmode(k), PLS_logic(k))
                    B_8102_set_pls_outmode(k, PLS_outmode(k))
                    B_8102_set_move_ratio(k, move_ratio(k))
                    B_8102_set_latch_source(k, ltc_src(k))
                    B_8102_set_feedback_src(k, Feedback_Src(k))
                    B_8102_set_home_config(k, Home_mode(k), org_logic(k), ez_logic(k), ez_count(k), ERC_Out(k))
                    ' The double limits are narrowed with CInt, which rounds to the nearest
                    ' integer with halves going to even (2.5 gives 2, 3.5 gives 4) and throws
                    ' OverflowException outside the Integer range.
                    B_8102_set_soft_limit(k, CInt(PLUS_Limit(k)), CInt(NEG_Limit(k)))
                    B_8102_set_fa_speed(k, FA_Speed(k))
                    B_8102_set_sd(k, sd_logic(k), sd_latch(k), sd_mode(k))
                    B_8102_set_limit_mode(k, Limit_mode(k))
                    ' The soft limit is enabled only when the flag is exactly 1. Any other value
                    ' disables it.
                    If Soft_Limit_enable(k) = 1 Then
                        B_8102_enable_soft_limit(k, Soft_Limit_mode(k))
                    Else
                        B_8102_disable_soft_limit(k)
                    End If
                    B_8102_enable_sd(k, sd_enable(k))
                    B_8102_set_motion_int_factor(k, int_factor(k))

                Next k
                ' Interrupts are switched on per card, not per axis. The flag is stored in the
                ' slot of the card's first axis (slot 4 for card 2) and passed with the card index
                ' i to B_8102_int_control.
                INT_enable(2 * i) = 1
                B_8102_int_control(i, INT_enable(2 * i))
            End If
        Next i
        Finally
            Me.Cursor = savedCursor
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current arrays to the same sections and keys that Load_Config02 reads, in the
    ''' same two files, and does not change any card setting. WritePrivateProfileString creates the
    ''' file, section or key when it is absent. The wait cursor is put back by the final statement.
    ''' </summary>
    Sub Save_Config02()
        Dim str2write As String
		Dim drivercode As Integer, dllversion As Integer, firmware As Integer
		Dim i As Integer, k As Integer
		Dim myReturn As Long
		Dim savedCursor As System.Windows.Forms.Cursor = Me.Cursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		DesFile = WinDir & "\8102.ini"

		' The driver and DLL versions are read from the card at intChoiceCardNo. Each installed card
		' below is queried for its own firmware value, written as FIRMWARE_Ver.
		Call B_8102_get_version(intChoiceCardNo, firmware, drivercode, dllversion)
        ' MOTIONCREATOR_Ver is written as it stands, while the driver and DLL codes are written as
        ' decimal text from the version query above.
        myReturn = WritePrivateProfileString("System", "MOTIONCREATOR_Ver", MOTIONCREATOR_Ver, DesFile)
        str2write = CStr(drivercode)
        myReturn = WritePrivateProfileString("System", "DRVIER_Ver", str2write, DesFile)
        str2write = CStr(dllversion)
        myReturn = WritePrivateProfileString("System", "DLL_Ver", str2write, DesFile)

		' Only installed cards are written, so the sections of cards not present now keep whatever
		' the file already held rather than being removed.
		For i = 0 To MAX_CARDS_PCI_8102 - 1
			If CARDS_PCI_8102_Status(i) Then
				Dim iCardNo As String = "Card" & CStr(i)
				Call B_8102_get_version(i, firmware, drivercode, dllversion)
				str2write = CStr(firmware)
				myReturn = WritePrivateProfileString(iCardNo, "FIRMWARE_Ver", str2write, DesFile)
                str2write = CStr(PIN23(i))
                myReturn = WritePrivateProfileString(iCardNo, "PIN23", str2write, DesFile)
                str2write = CStr(PIN57(i))
                myReturn = WritePrivateProfileString(iCardNo, "PIN57", str2write, DesFile)

				For k = (2 * i) To ((2 * i) + 1)
					Dim iAxisNo As String = "Axis" & CStr(k)

					str2write = CStr(alm_logic(k))
					myReturn = WritePrivateProfileString(iAxisNo, "ALM_logic", str2write, DesFile)

					str2write = CStr(alm_mode(k))
					myReturn = WritePrivateProfileString(iAxisNo, "ALM_Mode", str2write, DesFile)

					str2write = CStr(inp_enable(k))
					myReturn = WritePrivateProfileString(iAxisNo, "INP_Enable", str2write, DesFile)

					str2write = CStr(inp_logic(k))
					myReturn = WritePrivateProfileString(iAxisNo, "INP_Logic", str2write, DesFile)

                    str2write = CStr(LIMIT_Logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "LIMIT_Logic", str2write, DesFile)
                    str2write = CStr(pcs_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "PCS_Logic", str2write, DesFile)
                    str2write = CStr(ltc_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "LTC_Logic", str2write, DesFile)
					str2write = CStr(erc_logic(k))
					myReturn = WritePrivateProfileString(iAxisNo, "ERC_Logic", str2write, DesFile)
					str2write = CStr(ERC_Pulse_Width(k))
					myReturn = WritePrivateProfileString(iAxisNo, "ERC_Pulse_Width", str2write, DesFile)
                    str2write = CStr(PLS_Iptmode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "PLS_Iptmode", str2write, DesFile)
                    str2write = CStr(PLS_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "PLS_logic", str2write, DesFile)
                    str2write = CStr(PLS_outmode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "PLS_outmode", str2write, DesFile)
                    ' Doubles are turned into text with CStr, which uses the current culture's
                    ' decimal separator; this matches the CDbl parse on load.
                    str2write = CStr(move_ratio(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Move_Ratio", str2write, DesFile)
                    str2write = CStr(ltc_src(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "LTC_Src", str2write, DesFile)
                    str2write = CStr(Feedback_Src(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Feedback_Src", str2write, DesFile)
                    str2write = CStr(Home_mode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Home_mode", str2write, DesFile)
                    str2write = CStr(org_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "ORG_Logic", str2write, DesFile)
                    str2write = CStr(ez_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "EZ_Logic", str2write, DesFile)
                    str2write = CStr(ez_count(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "EZ_Count", str2write, DesFile)
                    str2write = CStr(ERC_Out(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "ERC_Out", str2write, DesFile)
                    str2write = CStr(PLUS_Limit(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "PLUS_Limit", str2write, DesFile)
                    str2write = CStr(NEG_Limit(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "NEG_Limit", str2write, DesFile)
                    str2write = CStr(FA_Speed(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "FA_Speed", str2write, DesFile)
                    str2write = CStr(sd_mode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "SD_Mode", str2write, DesFile)
                    str2write = CStr(sd_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "SD_Logic", str2write, DesFile)
                    str2write = CStr(sd_latch(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "SD_Latch", str2write, DesFile)

                    str2write = CStr(SVON_logic(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "SVON_logic", str2write, DesFile)

                    str2write = CStr(Limit_mode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Limit_mode", str2write, DesFile)

                Next k
            End If
        Next i


        ' 8102MC.ini receives the remaining per-axis keys. Home_mode goes into both files, so the
        ' value Load_Config02 reads from this file, which is the one it applies, matches the
        ' 8102.ini copy.
        DesFile = WinDir & "\8102MC.ini"
		For i = 0 To MAX_CARDS_PCI_8102 - 1
			If CARDS_PCI_8102_Status(i) Then
				For k = (2 * i) To ((2 * i) + 1)
					Dim iAxisNo As String = "Axis" & CStr(k)

					str2write = CStr(int_factor(k))
					myReturn = WritePrivateProfileString(iAxisNo, "int_factor", str2write, DesFile)

                    str2write = CStr(Soft_Limit_enable(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Soft_Limit_enable", str2write, DesFile)

                    str2write = CStr(Soft_Limit_mode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Soft_Limit_mode", str2write, DesFile)

                    str2write = CStr(sd_enable(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "sd_enable", str2write, DesFile)

                    ' Speed_range is written as stored, so a value forced to 100000 on load is
                    ' saved as 100000 and no longer reads back as a missing key.
                    str2write = CStr(Speed_range(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Speed_range", str2write, DesFile)
                    str2write = CStr(Home_mode(k))
                    myReturn = WritePrivateProfileString(iAxisNo, "Home_mode", str2write, DesFile)
                Next k
            End If
        Next i
        Me.Cursor = savedCursor
    End Sub
End Class
