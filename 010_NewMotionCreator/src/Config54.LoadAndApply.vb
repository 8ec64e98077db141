' Reads per-axis motion settings for each active PCI_8154 card from two INI files in the Windows
' directory, stores them in shared arrays and pushes them to the hardware through PCI_8154 calls.
' The form is reached through a lazily created default instance. Its Load event runs Load_Config54
' and then DisplayData, so the screen shows values that are already applied. Load_Config54 reads
' 8154.ini for all active cards first, then reads 8154MC.ini and programs each axis. Config8154
' re-sends the current array values for one chosen axis without reading any file.
Option Strict Off
Option Explicit On


Partial Friend Class Config54
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Backing field for DefInstance; it is replaced with a new form whenever the current one is
    ''' Nothing or disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Config54
    ''' <summary>
    ''' True only while the DefInstance getter is running the constructor, and False again once the
    ''' new form exists.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public Shared Property DefInstance() As Config54
        Get
            ' A closed form is disposed, so the next access after closing builds a fresh form, and
            ' that form reloads its settings when it is shown.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Config54()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Config54)
            ' Replaces the stored reference only; the previous form is neither closed nor disposed
            ' here.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to True at the end of Config54_Load and back to False by the Close button.
    ''' </summary>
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


    ''' <summary>
    ''' Load_Config54 runs before DisplayData, so the controls show values that have been read from
    ''' the files and already applied to the cards.
    ''' </summary>
    Private Sub Config54_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Config54()
        DisplayData()
        ' Goes through DefInstance rather than Me, so the flag lands on the shared default
        ' instance, which the getter creates if none exists yet.
        DefInstance.IsInitializing = True
    End Sub


    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        ' Clears bolConfig54a and the initializing flag before the form closes.
        bolConfig54a = False
        DefInstance.IsInitializing = False
        Me.Close()
    End Sub


    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData stays True for the whole time Save_Config54 is writing.
        bolInRWData = True

        Save_Config54()
        ' The message names both INI files, because Save_Config54 is expected to write the same
        ' pair that Load_Config54 reads.
        MsgBox("Save to " & WinDir & "\8154.ini & 8154MC.ini")
        bolInRWData = False

    End Sub
    ''' <summary>
    ''' Loads every axis of every card marked active in CARDS_PCI_8154_Status from 8154.ini and
    ''' 8154MC.ini into the shared arrays, then programs each of those axes and enables interrupts
    ''' per card; a wait cursor is shown throughout.
    ''' </summary>
    Public Sub Load_Config54()
        Dim RESULT As Long
        Dim Section As String
        Dim Entry As String
        Dim rtnStr As String
        Dim i, j As Integer
        Dim savedCursor As System.Windows.Forms.Cursor

        ' The current cursor is saved before the wait cursor is shown, so the Finally block can
        ' put it back.
        savedCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

        ' First pass: 8154.ini holds the signal logic, mode, limit and speed settings for each
        ' axis.
        DesFile = WinDir & "\8154.ini"
        ' The buffer is pre-filled with null characters for GetPrivateProfileString to write into;
        ' a key that is missing from the file comes back as the default "0".
        rtnStr = New String(Chr(0), 255)
        'Make the API call
        RESULT = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", rtnStr, 256, DesFile)
        rtnStr = New String(Chr(0), 255)
        'Make the API call
        RESULT = GetPrivateProfileString("System", "DRVIER_Ver", "0", rtnStr, 256, DesFile)
        rtnStr = New String(Chr(0), 255)
        'Make the API call
        RESULT = GetPrivateProfileString("System", "DLL_Ver", "0", rtnStr, 256, DesFile)
        ' Cards whose status entry is False are skipped, so their axis array slots keep whatever
        ' values they held before.
        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) = True Then
                Section = "Card" & i
                rtnStr = New String(Chr(0), 255)
                'Make the API call
                RESULT = GetPrivateProfileString(Section, "FIRMWARE_Ver", "0", rtnStr, 256, DesFile)
                ' Axes are numbered globally as four per card: card 0 owns axes 0 to 3, and card 1
                ' owns axes 4 to 7, so with i = 1 the sections read are Axis4 to Axis7.
                For j = 4 * i To 4 * i + 3    'Max 4 axis for one PCI-8154 Master Card
                    Section = "Axis" & j
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ALM_logic", "0", rtnStr, 256, DesFile)
                    ' Each value is converted straight from the returned text; with the "0"
                    ' default, a key that is absent gives 0 for that setting.
                    alm_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ALM_Mode", "0", rtnStr, 256, DesFile)
                    alm_mode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "INP_Enable", "0", rtnStr, 256, DesFile)
                    inp_enable(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "INP_Logic", "0", rtnStr, 256, DesFile)
                    inp_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "LIMIT_Logic", "0", rtnStr, 256, DesFile)
                    LIMIT_Logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "PCS_Logic", "0", rtnStr, 256, DesFile)
                    pcs_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "LTC_Logic", "0", rtnStr, 256, DesFile)
                    ltc_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ERC_Logic", "0", rtnStr, 256, DesFile)
                    erc_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ERC_Pulse_Width", "0", rtnStr, 256, DesFile)
                    ERC_Pulse_Width(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ERC_Mode", "0", rtnStr, 256, DesFile)
                    erc_mode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "PLS_Iptmode", "0", rtnStr, 256, DesFile)
                    PLS_Iptmode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "PLS_logic", "0", rtnStr, 256, DesFile)
                    PLS_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "PLS_outmode", "0", rtnStr, 256, DesFile)
                    PLS_outmode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "Move_Ratio", "0", rtnStr, 256, DesFile)
                    ' Move_Ratio, PLUS_Limit, NEG_Limit, FA_Speed and Speed_range are read with
                    ' CDbl and may be fractional; the other keys become integers.
                    move_ratio(j) = CDbl(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "LTC_Src", "0", rtnStr, 256, DesFile)
                    ltc_src(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "Feedback_Src", "0", rtnStr, 256, DesFile)
                    Feedback_Src(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "Home_mode", "0", rtnStr, 256, DesFile)
                    Home_mode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "ORG_Logic", "0", rtnStr, 256, DesFile)
                    org_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "EZ_Logic", "0", rtnStr, 256, DesFile)
                    ez_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "EZ_Count", "0", rtnStr, 256, DesFile)
                    ez_count(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, "ERC_Out", "0", rtnStr, 256, DesFile)
                    ERC_Out(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "PLUS_Limit", "0", rtnStr, 256, DesFile)
                    PLUS_Limit(j) = CDbl(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "NEG_Limit", "0", rtnStr, 256, DesFile)
                    NEG_Limit(j) = CDbl(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "FA_Speed", "0", rtnStr, 256, DesFile)
                    FA_Speed(j) = CDbl(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "SD_Mode", "0", rtnStr, 256, DesFile)
                    sd_mode(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "SD_Logic", "0", rtnStr, 256, DesFile)
                    sd_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "SD_Latch", "0", rtnStr, 256, DesFile)
                    sd_latch(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "SVON_logic", "0", rtnStr, 256, DesFile)
                    SVON_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "gpio_logic", "0", rtnStr, 256, DesFile)
                    gpio_logic(j) = CInt(rtnStr)
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, "PIN23", "0", rtnStr, 256, DesFile)
                    PIN23(j) = CInt(rtnStr)


                    Entry = "Limit_mode"
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    Limit_mode(j) = CInt(rtnStr)
                    ' A stored or missing ratio of 0 becomes 1, so an axis without a Move_Ratio
                    ' entry is programmed with a ratio of 1 instead of 0.
                    If move_ratio(j) = 0 Then
                        move_ratio(j) = 1
                    End If

                Next j
            End If
        Next i
        ' Second pass: it starts only after the first pass has finished for every card, and it
        ' reads the same Axis sections from 8154MC.ini.
        DesFile = WinDir & "\8154MC.ini"
        For i = 0 To MAX_CARDS_PCI_8154 - 1
            If CARDS_PCI_8154_Status(i) Then
                Section = "Card" & i

                For j = 4 * i To 4 * i + 3    'Max 4 axis for one PCI-8154 Master Card

                    Section = "Axis" & j
                    Entry = "int_factor"
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    ' int_factor comes only from 8154MC.ini and is later passed to
                    ' B_8154_set_motion_int_factor.
                    int_factor(j) = CInt(rtnStr)

                    Entry = "Soft_Limit_enable"
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    Soft_Limit_enable(j) = CInt(rtnStr)


                    Entry = "Soft_Limit_mode"
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    Soft_Limit_mode(j) = CInt(rtnStr)
                    Entry = "sd_enable"
                    rtnStr = New String(Chr(0), 255)
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    sd_enable(j) = CInt(rtnStr)
                    Entry = "Speed_range"
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    Speed_range(j) = CDbl(rtnStr)
                    ' A missing or zero speed range falls back to 100000.
                    If Speed_range(j) = 0 Then
                        Speed_range(j) = 100000
                    End If
                    Entry = "Home_mode"
                    rtnStr = New String(Chr(0), 255)
                    'Make the API call
                    RESULT = GetPrivateProfileString(Section, Entry, "0", rtnStr, 256, DesFile)
                    ' This overwrites the Home_mode read from 8154.ini, so 8154MC.ini takes
                    ' precedence; if the key is missing there, Home_mode becomes 0 even when
                    ' 8154.ini set another value.
                    Home_mode(j) = CInt(rtnStr)


                    ' The hardware is programmed only here, once both files have been read for
                    ' this axis, so every call below uses the final values, including the
                    ' Home_mode just read.
                    Call PCI_8154.B_8154_set_limit_logic(j, LIMIT_Logic(j))
                    Call PCI_8154.B_8154_set_pcs_logic(j, pcs_logic(j))
                    Call PCI_8154.B_8154_set_ltc_logic(j, ltc_logic(j))
                    Call PCI_8154.B_8154_set_inp(j, inp_enable(j), inp_logic(j))

                    Call PCI_8154.B_8154_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))


                    Call PCI_8154.B_8154_set_alm(j, alm_logic(j), alm_mode(j))

                    Call PCI_8154.B_8154_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
                    Call PCI_8154.B_8154_set_pls_outmode(j, PLS_outmode(j))
                    Call PCI_8154.B_8154_set_move_ratio(j, move_ratio(j))
                    Call PCI_8154.B_8154_set_latch_source(j, ltc_src(j))
                    Call PCI_8154.B_8154_set_feedback_src(j, Feedback_Src(j))
                    ' Home configuration takes the mode from 8154MC.ini and the ORG/EZ logic, EZ
                    ' count and ERC output settings from 8154.ini.
                    Call PCI_8154.B_8154_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))

                    Call PCI_8154.B_8154_set_soft_limit(j, PLUS_Limit(j), NEG_Limit(j))
                    Call PCI_8154.B_8154_set_fa_speed(j, FA_Speed(j))

                    Call PCI_8154.B_8154_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))
                    ' This call receives the card number i and the global axis number j; for card
                    ' 1, j runs from 4 to 7.
                    Call PCI_8154.B_8154_set_gpio_input_function(i, j, PIN23(j), gpio_logic(j))
                    Call PCI_8154.B_8154_set_limit_mode(j, Limit_mode(j))    'SW+- Stop Mode 0: ALL 1:DEC
                    ' Only a value of exactly 1 enables the soft limit here. Any other value
                    ' disables it.
                    If Soft_Limit_enable(j) = 1 Then    'Enable Soft Limit PLIMIT NLIMIT
                        Call PCI_8154.B_8154_enable_soft_limit(j, Soft_Limit_mode(j))
                    Else
                        Call PCI_8154.B_8154_disable_soft_limit(j)
                    End If
                    ' sd_enable is passed through as read, with no check on its value.
                    Call PCI_8154.B_8154_enable_sd(j, sd_enable(j))
                    ' Interrupt factors are set per axis before the card-level interrupt switch
                    ' that follows the axis loop.
                    Call PCI_8154.B_8154_set_motion_int_factor(j, int_factor(j))


                Next j
                ' The card's interrupt flag is kept in the slot of its first axis: card 2 uses
                ' INT_enable(8), which is then passed to B_8154_int_control for card 2.
                INT_enable(4 * i) = 1
                Call PCI_8154.B_8154_int_control(i, INT_enable(4 * i))
            End If
        Next i
        Finally
            ' Restores the cursor saved at entry, also when an exception ends the load.
            Me.Cursor = savedCursor
        End Try
    End Sub
    ''' <summary>
    ''' Re-sends the current array values for the axis intChoiceAxisNo on card intChoiceCardNo to
    ''' the hardware, for example after the user changes a setting; no INI file is read, and
    ''' interrupt control and FA speed are left as they are.
    ''' </summary>
    Public Sub Config8154()
        Call PCI_8154.B_8154_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        Call PCI_8154.B_8154_enable_sd(intChoiceAxisNo, sd_enable(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        ' Unlike the load path, the second argument here is the axis number Mod 8: axis 9 gives 1,
        ' and axis 3 stays 3.
        Call PCI_8154.B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_alm(intChoiceAxisNo, alm_logic(intChoiceAxisNo), alm_mode(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_inp(intChoiceAxisNo, inp_enable(intChoiceAxisNo), inp_logic(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        Call PCI_8154.B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
        ' The Integer value is tested as a Boolean, so any nonzero value enables the soft limit: a
        ' stored 2 enables it here, while the load path enables it only for exactly 1.
        If Soft_Limit_enable(intChoiceAxisNo) Then
            Call PCI_8154.B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        Else
            Call PCI_8154.B_8154_disable_soft_limit(intChoiceAxisNo)
        End If

    End Sub
End Class
