#Region "Option Statements"
Option Strict Off
Option Explicit On
#End Region
Partial Friend Class Config74
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Shared accessor that hands every caller the same Config74 form. Code in this class reaches
	''' its own flag through it. After a shown form is closed and disposed, the next use of
	''' DefInstance builds a new form. Once that form is shown, its Load event again reads both INI
	''' files and reconfigures every installed card.
	''' </summary>
	Public Shared Property DefInstance() As Config74
		Get
			' A new form is built when none exists or the previous one has been disposed, for
			' example after the user closed it. m_InitializingDefInstance is True only while that
			' constructor runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Config74()
				m_InitializingDefInstance = False
			End If
			' Returning the stored field rather than a new object means repeated calls give back
			' one and the same form until it is disposed or the setter replaces it.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			' Assigning replaces the shared instance. Assigning Nothing makes the next Get build a
			' fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' Per-form flag backed by m_IsInitializing. The Load and Close handlers in this class set it
	''' through DefInstance rather than Me, so it lands on whatever form DefInstance returns at that
	''' moment. That is this form only when it was created through DefInstance and has not been
	''' disposed.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set
			m_IsInitializing = Value
		End Set
	End Property
#End Region
	'----- ltc- ------
	'------------

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Calls only DisplayData, so this redraws the form from the shared arrays as they stand.
		' Unlike the Load handler, it neither rereads the INI files nor sends anything to the
		' cards.
		DisplayData()
	End Sub

	''' <summary>
	''' Runs when the form is first shown. Because Load_Config74 applies settings to the hardware,
	''' every fresh form instance reconfigures all installed cards from the files before anything is
	''' displayed. If a conversion inside Load_Config74 throws, the exception leaves this handler
	''' before DisplayData runs and before IsInitializing is set.
	''' </summary>
	Private Sub Config74_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Load_Config74 both reads the files and pushes the values to the cards, so DisplayData
		' shows what was just applied.
		Load_Config74()
		DisplayData()
		' IsInitializing becomes True only after loading and display have finished.
		' Close_Renamed_Click sets it back to False before closing.
		DefInstance.IsInitializing = True
	End Sub
	''' <summary>
	''' Both flags are reset before Close, so they already read False while the form shuts down.
	''' bolConfig74a is a shared flag that this file only ever clears.
	''' </summary>
	Private Sub Close_Renamed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		bolConfig74a = False
		DefInstance.IsInitializing = False
		' For a form shown modelessly, Close also disposes it. That is what makes the next
		' DefInstance Get build a new form instead of returning this one.
		Close()
	End Sub
	''' <summary>
	''' Writes the in-memory settings to disk but sends nothing to the cards. In this file, settings
	''' reach the cards only through Load_Config74.
	''' </summary>
	Private Sub Save_Config_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		' The flag stays set through the message box and is cleared only after the user dismisses
		' it.
		bolInRWData = True
		' Save_Config74 writes the shared arrays as they currently stand, plus version numbers it
		' queries from the cards. Any edit must therefore already be in the arrays before this
		' click. If it throws, neither the message nor the reset below runs, and bolInRWData stays
		' True.
		Save_Config74()
		' The path is built from WinDir just as DesFile is inside Save_Config74, so the message
		' names the same two files that were written.
		MsgBox("Save to " & WinDir & "\8174.ini & 8174MC.ini")
		bolInRWData = False
	End Sub

    ''' <summary>
    ''' Reads every installed card's axis settings from 8174.ini, then from 8174MC.ini, and applies
    ''' them to the cards axis by axis. The wait cursor shows until the last axis is done.
    ''' </summary>
    Public Sub Load_Config74()
        ' One string is reused for every key. Refilling it with 255 nul characters before each
        ' read gives every lookup a fresh buffer, so text left from a longer earlier value is not
        ' carried into the next conversion.
        Dim buffer As String
        Dim Result As Long
        Dim k As Integer
        Dim crad_sn As Integer
        Dim Application_Name As String
        Dim Application_Title As String
        Dim Default_value As String

        ' The caller's cursor is saved so the Finally block can put it back however the method
        ' ends.
        Dim OldCursor As System.Windows.Forms.Cursor
        OldCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Nothing is caught here. A key holding text that CInt or CDbl cannot convert, for example
        ' "abc", throws; the Finally restores the cursor, and the exception goes on to the caller.
        ' Axes configured before that point keep their new settings, while the remaining ones are
        ' left as they were.
        Try
        ' DesFile is shared and switched between the two INI files. Each loop has to run while it
        ' names the file that its keys belong to.
        DesFile = WinDir & "\8174.ini"
        buffer = New String(Chr(0), 255)

        ' The System section is read first. When a key or the whole file is missing, the API
        ' copies Default_value "0" into buffer. A missing file therefore yields zeros for every
        ' key in both loops rather than an error, apart from the two values corrected further
        ' down.
        Application_Title = "System"
        Application_Name = "MOTIONCREATOR_Ver"
        Default_value = "0"
        Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)

        buffer = New String(Chr(0), 255)
        Application_Title = "System"
        Application_Name = "DRVIER_Ver"
        Default_value = "0"
        Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)

        buffer = New String(Chr(0), 255)
        Application_Title = "System"
        Application_Name = "DLL_Ver"
        Default_value = "0"
        Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)

        ' Walks card slots 0 through MAX_CARDS_PCI_8174 - 1. CARDS_PCI_8174_Status must already be
        ' filled in before this runs, since it alone decides which sections are read and which
        ' cards are configured.
        For crad_sn = 0 To MAX_CARDS_PCI_8174 - 1
            ' Only cards marked present are read and configured. Axis entries of absent cards keep
            ' whatever the arrays already held and are sent to no card.
            If CARDS_PCI_8174_Status(crad_sn) = True Then
                ' Section names are built from the slot index, so card 1 reads the section
                ' "Card1".
                Application_Title = "Card" & crad_sn
                buffer = New String(Chr(0), 255)
                Application_Name = "FIRMWARE_Ver"
                Default_value = "0"
                Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)

                ' Each card owns four consecutive axis numbers: card 0 covers Axis0..Axis3 and
                ' card 2 covers Axis8..Axis11. The save loops use the same mapping, so sections
                ' line up between read and write.
                For k = 4 * crad_sn To 4 * crad_sn + 3
                    ' The axis section is named after the global axis number, not the position on
                    ' the card: the second axis of card 1 is k = 5 and reads "Axis5". Every
                    ' per-axis array must therefore reach index 4 * MAX_CARDS_PCI_8174 - 1 for the
                    ' last card's axes to fit.
                    Application_Title = "Axis" & k
                    buffer = New String(Chr(0), 255)
                    Application_Name = "ALM_logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' CInt rounds rather than truncates, taking halves to the even neighbour, so a
                    ' stored 2.5 becomes 2 and 3.5 becomes 4. Every integer setting below converts
                    ' the same way.
                    alm_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ALM_Mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    alm_mode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "INP_Enable"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    inp_enable(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "INP_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    inp_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "LIMIT_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    LIMIT_Logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PCS_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    pcs_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "LTC_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ltc_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ERC_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    erc_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ERC_Pulse_Width"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ERC_Pulse_Width(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ERC_Mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    erc_mode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PLS_Iptmode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    PLS_Iptmode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PLS_logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    PLS_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PLS_outmode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    PLS_outmode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Move_Ratio"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' Move_Ratio is converted with CDbl, as are PLUS_Limit, NEG_Limit, FA_Speed
                    ' and later Speed_range, so fractional values are kept. Every other per-axis
                    ' key passes through CInt.
                    move_ratio(k) = CDbl(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "LTC_Src"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ltc_src(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Feedback_Src"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    Feedback_Src(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Home_mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    Home_mode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ORG_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    org_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "EZ_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ez_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "EZ_Count"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ez_count(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "ERC_Out"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ERC_Out(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PLUS_Limit"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' PLUS_Limit and NEG_Limit wait in their arrays until the second loop passes
                    ' them to B_8174_set_soft_limit. Whether those bounds act at all depends on
                    ' Soft_Limit_enable, which comes from the other file.
                    PLUS_Limit(k) = CDbl(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "NEG_Limit"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    NEG_Limit(k) = CDbl(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "FA_Speed"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    FA_Speed(k) = CDbl(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "SD_Mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    sd_mode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "SD_Logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    sd_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "SD_Latch"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    sd_latch(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "SVON_logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    SVON_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "gpio_logic"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    gpio_logic(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "PIN23"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' PIN23 is applied together with gpio_logic in a single gpio call in the
                    ' second loop.
                    PIN23(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Limit_mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' Limit_mode goes to the card through its own call, separate from the
                    ' LIMIT_Logic call that opens the configuration sequence.
                    Limit_mode(k) = CInt(buffer)

                    ' A missing Move_Ratio key comes back as the default "0". A zero ratio is
                    ' replaced by 1 before B_8174_set_move_ratio receives it.
                    If move_ratio(k) = 0 Then
                        move_ratio(k) = 1
                    End If

                Next k
            End If
        Next crad_sn


        '-------------------------------------------
        '*******************************************
        DesFile = WinDir & "\8174MC.ini"
        ' The second pass repeats the card test and the axis mapping with DesFile now naming
        ' 8174MC.ini. When an axis is reached here, its 8174.ini values are already in the arrays,
        ' which is why the card can be configured inside this loop.
        For crad_sn = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(crad_sn) = True Then
                Application_Title = "Card" & crad_sn

                For k = 4 * crad_sn To 4 * crad_sn + 3

                    Application_Title = "Axis" & k
                    buffer = New String(Chr(0), 255)
                    Application_Name = "int_factor"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' int_factor, Soft_Limit_mode and sd_enable exist only in this file. A missing
                    ' 8174MC.ini leaves them at the default 0, so soft limits end up disabled and
                    ' sd_enable is sent as 0.
                    int_factor(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Soft_Limit_enable"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    Soft_Limit_enable(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Soft_Limit_mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    Soft_Limit_mode(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "sd_enable"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    sd_enable(k) = CInt(buffer)

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Speed_range"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    Speed_range(k) = CDbl(buffer)
                    ' A zero range becomes 100000, and that includes a missing key. An absent key
                    ' reads "0", CDbl gives 0, and the axis then holds 100000.
                    If Speed_range(k) = 0 Then
                        Speed_range(k) = 100000
                    End If

                    buffer = New String(Chr(0), 255)
                    Application_Name = "Home_mode"
                    Default_value = "0"
                    Result = GetPrivateProfileString(Application_Title, Application_Name, Default_value, buffer, 256, DesFile)
                    ' This Home_mode from 8174MC.ini replaces the one read from 8174.ini earlier.
                    ' When the two files disagree, the 8174MC.ini value is what reaches
                    ' B_8174_set_home_config.
                    Home_mode(k) = CInt(buffer)


                    ' Settings reach the card only here, after both files have been read for this
                    ' axis, so values from either file are applied together.
                    Call B_8174_set_limit_logic(k, LIMIT_Logic(k))
                    Call B_8174_set_pcs_logic(k, pcs_logic(k))
                    Call B_8174_set_ltc_logic(k, ltc_logic(k))
                    Call B_8174_set_inp(k, inp_enable(k), inp_logic(k))
                    ' ERC takes its logic, pulse width and mode in one call, and all three came
                    ' from 8174.ini.
                    Call B_8174_set_erc(k, erc_logic(k), ERC_Pulse_Width(k), erc_mode(k))
                    Call B_8174_set_alm(k, alm_logic(k), alm_mode(k))
                    Call B_8174_set_pls_iptmode(k, PLS_Iptmode(k), PLS_logic(k))
                    Call B_8174_set_pls_outmode(k, PLS_outmode(k))
                    ' move_ratio(k) cannot be zero here. Both loops test the same cards, so the
                    ' first loop has already swapped any zero for 1.
                    Call B_8174_set_move_ratio(k, move_ratio(k))
                    Call B_8174_set_latch_source(k, ltc_src(k))
                    Call B_8174_set_feedback_src(k, Feedback_Src(k))
                    ' Home configuration mixes sources: Home_mode from 8174MC.ini with ORG_Logic,
                    ' EZ_Logic, EZ_Count and ERC_Out from 8174.ini.
                    Call B_8174_set_home_config(k, Home_mode(k), org_logic(k), ez_logic(k), ez_count(k), ERC_Out(k))
                    ' The bounds are sent for every configured axis, whether or not the soft
                    ' limits end up enabled further down.
                    Call B_8174_set_soft_limit(k, PLUS_Limit(k), NEG_Limit(k))
                    Call B_8174_set_fa_speed(k, FA_Speed(k))
                    Call B_8174_set_sd(k, sd_logic(k), sd_latch(k), sd_mode(k))
                    ' Unlike the other calls, this one takes the card number as well as the axis
                    ' number.
                    Call B_8174_set_gpio_input_function(crad_sn, k, PIN23(k), gpio_logic(k)) 'pin 23
                    Call B_8174_set_limit_mode(k, Limit_mode(k))
                    ' Soft limits are enabled only when the flag is exactly 1, and only after
                    ' B_8174_set_soft_limit has set the bounds. Any other value disables them.
                    If Soft_Limit_enable(k) = 1 Then Call B_8174_enable_soft_limit(k, Soft_Limit_mode(k)) Else Call B_8174_disable_soft_limit(k)

                    ' This runs after B_8174_set_sd, so the slow-down settings are in place before
                    ' the enable call. It is made for every axis whatever sd_enable holds.
                    Call B_8174_enable_sd(k, sd_enable(k))

                Next k
            End If
        Next crad_sn

        Finally
            ' Restores the saved cursor whether the loops finished or a conversion threw.
            Me.Cursor = OldCursor
        End Try
	End Sub

    ''' <summary>
    ''' Writes the current values back to both INI files for installed cards only, together with
    ''' version numbers read from the chosen card. The wait cursor shows while the files are
    ''' written.
    ''' </summary>
    Public Sub Save_Config74()
        ' Holds the text form of each value. Here it is replaced by CStr output rather than padded
        ' with nul characters as in the load path.
        Dim buffer As String
        Dim Result As Long
        Dim k As Integer
        Dim crad_sn As Integer
        Dim Application_Name As String
        Dim Application_Title As String
        ' The three revision numbers are filled in by B_8174_get_version through its arguments.
        Dim Firmware_Rev As Integer, Driver_Rev As Integer, DLL_Rev As Integer

        Dim OldCursor As System.Windows.Forms.Cursor
        OldCursor = Me.Cursor
        ' The cursor is put back by the last line of the method.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        '---------------------------
        DesFile = WinDir & "\8174.ini"
        ' The driver and DLL versions come from the card intChoiceCardNo. Firmware_Rev is queried
        ' per installed card below and written as FIRMWARE_Ver under that card's section.
        Call B_8174_get_version(intChoiceCardNo, Firmware_Rev, Driver_Rev, DLL_Rev)
        '--------------write 8174.ini---------------------

        Application_Title = "System"
        Application_Name = "MOTIONCREATOR_Ver"
        ' MOTIONCREATOR_Ver is written from the shared value as it stands, not from a card query.
        Result = WritePrivateProfileString(Application_Title, Application_Name, MOTIONCREATOR_Ver, DesFile)

        ' Driver_Rev and DLL_Rev still hold the intChoiceCardNo query at this point. They are
        ' written before the card loop because the loop's own B_8174_get_version calls overwrite
        ' them.
        buffer = CStr(Driver_Rev)
        Application_Title = "System"
        Application_Name = "DRVIER_Ver"
        Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

        buffer = CStr(DLL_Rev)
        Application_Title = "System"
        Application_Name = "DLL_Ver"
        Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

        ' Only installed cards are written. WritePrivateProfileString changes just the keys it is
        ' given, so sections of absent cards left by an earlier save stay in the file unchanged.
        For crad_sn = 0 To MAX_CARDS_PCI_8174 - 1
            If CARDS_PCI_8174_Status(crad_sn) = True Then
                Application_Title = "Card" & crad_sn
                ' Queries each installed card in turn, so FIRMWARE_Ver under "Card2" is card 2's
                ' own revision and not the chosen card's.
                Call B_8174_get_version(crad_sn, Firmware_Rev, Driver_Rev, DLL_Rev)
                buffer = CStr(Firmware_Rev)
                Application_Name = "FIRMWARE_Ver"
                Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                ' Same four-axis mapping as Load, so card 1 writes the sections Axis4 to Axis7
                ' that Load reads back for that card.
                For k = 4 * crad_sn To 4 * crad_sn + 3
                    Application_Title = "Axis" & k
                    ' Integer values go out through CStr, so 1 becomes "1", which CInt on load
                    ' turns back into the same number.
                    buffer = CStr(alm_logic(k))
                    Application_Name = "ALM_logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(alm_mode(k))
                    Application_Name = "ALM_Mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(inp_enable(k))
                    Application_Name = "INP_Enable"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(inp_logic(k))
                    Application_Name = "INP_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(LIMIT_Logic(k))
                    Application_Name = "LIMIT_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(pcs_logic(k))
                    Application_Name = "PCS_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ltc_logic(k))
                    Application_Name = "LTC_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(erc_logic(k))
                    Application_Name = "ERC_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ERC_Pulse_Width(k))
                    Application_Name = "ERC_Pulse_Width"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(erc_mode(k))
                    Application_Name = "ERC_Mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(PLS_Iptmode(k))
                    Application_Name = "PLS_Iptmode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(PLS_logic(k))
                    Application_Name = "PLS_logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(PLS_outmode(k))
                    Application_Name = "PLS_outmode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    ' CStr here and CDbl on load both follow the current culture. A Double written
                    ' under a comma decimal separator reads back as the same number only under
                    ' that same setting.
                    buffer = CStr(move_ratio(k))
                    Application_Name = "Move_Ratio"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ltc_src(k))
                    Application_Name = "LTC_Src"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(Feedback_Src(k))
                    Application_Name = "Feedback_Src"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    ' After a save the two Home_mode copies match, because a single array value
                    ' feeds both writes.
                    buffer = CStr(Home_mode(k))
                    Application_Name = "Home_mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(org_logic(k))
                    Application_Name = "ORG_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ez_logic(k))
                    Application_Name = "EZ_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ez_count(k))
                    Application_Name = "EZ_Count"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(ERC_Out(k))
                    Application_Name = "ERC_Out"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(PLUS_Limit(k))
                    Application_Name = "PLUS_Limit"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(NEG_Limit(k))
                    Application_Name = "NEG_Limit"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(FA_Speed(k))
                    Application_Name = "FA_Speed"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)
                    buffer = CStr(sd_mode(k))

                    Application_Name = "SD_Mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(sd_logic(k))
                    Application_Name = "SD_Logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(sd_latch(k))
                    Application_Name = "SD_Latch"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    ' SVON_logic is written from the same array Load filled, so a value read from
                    ' the file comes back out unchanged when nothing else has altered it.
                    buffer = CStr(SVON_logic(k))
                    Application_Name = "SVON_logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(gpio_logic(k))
                    Application_Name = "gpio_logic"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(PIN23(k))
                    Application_Name = "PIN23"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(Limit_mode(k))
                    Application_Name = "Limit_mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                Next k
            End If
        Next crad_sn


        '******************************
        DesFile = WinDir & "\8174MC.ini"
        '--------------write 8174MC.ini---------------------

        For crad_sn = 0 To MAX_CARDS_PCI_8174 - 1
            ' The 8174MC.ini pass uses the same installed-card test as the 8174.ini pass, so both
            ' files cover the same axes after a save.
            If CARDS_PCI_8174_Status(crad_sn) = True Then
                Application_Title = "Card" & crad_sn

                For k = 4 * crad_sn To 4 * crad_sn + 3

                    Application_Title = "Axis" & k

                    ' 8174MC.ini holds only these six keys per axis; every other axis key lives in
                    ' 8174.ini.
                    buffer = CStr(int_factor(k))
                    Application_Name = "int_factor"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(Soft_Limit_enable(k))
                    Application_Name = "Soft_Limit_enable"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(Soft_Limit_mode(k))
                    Application_Name = "Soft_Limit_mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    buffer = CStr(sd_enable(k))
                    Application_Name = "sd_enable"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    ' An axis that Load had defaulted to 100000 now gets 100000 stored explicitly,
                    ' so later loads no longer rely on the zero replacement.
                    buffer = CStr(Speed_range(k))
                    Application_Name = "Speed_range"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                    ' Home_mode is written to both files, and on load the copy in 8174MC.ini is
                    ' the one that takes effect.
                    buffer = CStr(Home_mode(k))
                    Application_Name = "Home_mode"
                    Result = WritePrivateProfileString(Application_Title, Application_Name, buffer, DesFile)

                Next k

            End If
        Next crad_sn
        ' Puts back the cursor that was saved at the start of the method.
        Me.Cursor = OldCursor
    End Sub

End Class
