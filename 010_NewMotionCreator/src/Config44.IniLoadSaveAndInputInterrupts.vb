' Loads per-card and per-axis motion settings from two INI files in the Windows directory, applies
' them through the B_8144_* routines, shows the selected axis's and card's values in radio buttons
' and check boxes, and writes them back on Save. All values live in shared arrays indexed by axis
' (four per card) or by card, so Load_Config44, Save_Config44, DisplayData and the check box
' handlers all read and write the same state. Config44_Load runs Load_Config44 and then
' DisplayData, and only then sets IsInitializing to True. The digital-input interrupt handlers act
' only while that flag is True and check1_flag is 0. Each handler updates one bit of the current
' card's di_int_factor and sends the whole mask to the driver at once.
Partial Friend Class Config44
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Returns one shared form instance. It creates a new one on first use or after the previous
    ''' one was disposed, so callers can reach the form without holding their own reference.
    ''' </summary>
    Public Shared Property DefInstance() As Config44
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' m_InitializingDefInstance stays True only while the constructor call below runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Config44
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Config44)
            ' Replaces the shared instance outright, and the getter returns whatever is stored
            ' here until it is disposed.
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' The backing field m_IsInitializing gates the digital-input interrupt handlers, which return
    ''' at once unless it is True. Config44_Load sets it True after the first load and display, and
    ''' closing the form sets it False again.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        ' Clears the shared open-state flag and the handler gate before closing. Config44_Closed
        ' does the same, so both paths leave the flags in the same state.
        bolConfig44a = False
        DefInstance.IsInitializing = False

        Me.Close()
    End Sub

    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData stays True for the whole save and until the confirmation box is dismissed,
        ' because MsgBox blocks until the user responds.
        bolInRWData = True
        Call Save_Config44()
        MsgBox("Save to " & WinDir & "\8144.ini & 8144MC.ini")
        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Reads each flagged card's settings from 8144.ini, then its interrupt factors from
    ''' 8144MC.ini, and applies all of them to the hardware in the second pass. A missing file,
    ''' section or key yields the default "0", so that value becomes 0 and is still sent to the
    ''' driver. Cards whose CARDS_PCI_8144_Status entry is False are neither read nor configured,
    ''' and their array entries keep what they held before.
    ''' </summary>
    Public Sub Load_Config44()
        Dim Read8144 As String
        Dim SectionName, KeyName As String
        Dim nSize As Long
        Dim uiCard, uiAxis As Integer

        Dim savedCursor As System.Windows.Forms.Cursor
        savedCursor = Me.Cursor
        ' Shows the wait cursor while loading. The Finally block restores the previous cursor even
        ' if a read, a conversion or a driver call throws.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

        DesFile = WinDir & "\8144.ini"

        ' Each read gets a fresh buffer of null characters, because GetPrivateProfileString writes
        ' its result into the string passed in.
        Read8144 = New String(Chr(0), 255I)

        SectionName = "System"
        KeyName = "MOTIONCREATOR_Ver"
        nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)

        Read8144 = New String(Chr(0), 255I)
        SectionName = "System"
        KeyName = "DRVIER_Ver"
        nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
        Read8144 = New String(Chr(0), 255I)
        SectionName = "System"
        KeyName = "DLL_Ver"
        nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
        Read8144 = New String(Chr(0), 255I)
        SectionName = "System"
        KeyName = "DLL_Ver2"
        nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)


        ' Cards are numbered 0 to MAX_CARDS_PCI_8144 - 1, and only cards flagged in
        ' CARDS_PCI_8144_Status are visited.
        For uiCard = 0I To MAX_CARDS_PCI_8144 - 1I
            If CARDS_PCI_8144_Status(uiCard) Then
                SectionName = "Card" & uiCard
                Read8144 = New String(Chr(0), 255I)
                KeyName = "FIRMWARE_Ver"
                nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)

                ' Each card owns four consecutive axis numbers, 4*card through 4*card + 3, so card
                ' 2 maps to axes 8, 9, 10 and 11. The Axis sections in the file use these global
                ' numbers, not per-card indices.
                For uiAxis = 4I * uiCard To 4I * uiCard + 3I
                    SectionName = "Axis" & uiAxis
                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "LIMIT_Logic"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    ' A key whose text is not a number makes CInt throw, which ends the load after
                    ' the cursor is restored.
                    LIMIT_Logic(uiAxis) = CInt(Read8144)

                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "IO_sensitivity"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    io_sensitivity(uiAxis) = CInt(Read8144)

                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "PLS_output_logic"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    PLS_output_logic(uiAxis) = CInt(Read8144)

                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "SD_Enable"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    sd_enable(uiAxis) = CInt(Read8144)

                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "ORG_Enable"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    org_enable(uiAxis) = CInt(Read8144)

                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "PLS_outmode"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    PLS_outmode(uiAxis) = CInt(Read8144)
                Next uiAxis

            End If
        Next uiCard

        ' This second pass reads the interrupt settings from 8144MC.ini and is where the hardware
        ' is configured. The per-axis values from the first pass must already be in their arrays
        ' by then.
        DesFile = WinDir & "\8144MC.ini"
        For uiCard = 0I To MAX_CARDS_PCI_8144 - 1I
            If CARDS_PCI_8144_Status(uiCard) Then
                SectionName = "Card" & uiCard
                Read8144 = New String(Chr(0), 255I)
                KeyName = "di_int_factor"
                nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                ' di_int_factor is indexed by card, not by axis. It is a bit mask whose bits 0
                ' through 15 DisplayData shows as the grp_di_int_factor_0 to _15 check boxes.
                di_int_factor(uiCard) = CInt(Read8144)

                For uiAxis = 4I * uiCard To 4I * uiCard + 3I
                    SectionName = "Axis" & uiAxis
                    Read8144 = New String(Chr(0), 255I)
                    KeyName = "int_factor"
                    nSize = GetPrivateProfileString(SectionName, KeyName, "0", Read8144, 256I, DesFile)
                    int_factor(uiAxis) = CInt(Read8144)
                    ' Each axis is configured only after its int_factor has been read, using the
                    ' values loaded from 8144.ini in the first pass.
                    Call B_8144_set_limit_logic(uiAxis, LIMIT_Logic(uiAxis))
                    Call B_8144_enable_org_stop(uiAxis, org_enable(uiAxis))
                    Call B_8144_set_mio_sensitivity(uiAxis, io_sensitivity(uiAxis))
                    Call B_8144_set_pls_outmode(uiAxis, PLS_output_logic(uiAxis))
                    Call B_8144_enable_sd_signal(uiAxis, sd_enable(uiAxis))
                    Call B_8144_set_motion_interrupt_factor(uiAxis, int_factor(uiAxis))

                    ' PLS_output_logic is passed again here together with PLS_outmode, after
                    ' B_8144_set_pls_outmode has already applied it alone above.
                    Call B_8144_set_pls_outmode2(uiAxis, PLS_outmode(uiAxis), PLS_output_logic(uiAxis))
                Next uiAxis
                ' The card's GPIO interrupt mask is set after all four of its axes have been
                ' configured.
                Call B_8144_set_gpio_interrupt_factor(uiCard, di_int_factor(uiCard))
            End If
        Next uiCard

        Finally
            Me.Cursor = savedCursor
        End Try
    End Sub

    ''' <summary>
    ''' Writes the in-memory arrays back to the two INI files under the same section and key names
    ''' Load_Config44 reads, so a later load restores them. Only cards flagged in
    ''' CARDS_PCI_8144_Status are written, and sections of other cards already in the files are left
    ''' as they are.
    ''' </summary>
    Public Sub Save_Config44()
        Dim SectionName, KeyName As String
        Dim uiCard, uiAxis As Integer
        Dim Status1 As Long
        Dim FirmwareVersion, udDllVersion, udDllVersion2, DriverVersion As Integer
        Dim tempstr As String
        Dim savedCursor As System.Windows.Forms.Cursor
        savedCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        DesFile = WinDir & "\8144.ini"

        ' These fills the four version variables that are both shown on frmTreeView0 and written
        ' to the System section below. Each card section gets its own card's firmware version.
        Call B_8144_get_version(intChoiceCardNo, udDllVersion, udDllVersion2, FirmwareVersion, DriverVersion)
        ' Str puts a leading space before non-negative numbers, so these labels read " 3" rather
        ' than "3".
        frmTreeView0.HV_Label.Text = Str(FirmwareVersion)
        frmTreeView0.SV_Label.Text = Str(udDllVersion)
        frmTreeView0.SV_Label3.Text = Str(udDllVersion2)
        frmTreeView0.DV_Label.Text = Str(DriverVersion)

        SectionName = "System"
        KeyName = "MOTIONCREATOR_Ver"
        ' MOTIONCREATOR_Ver is written as stored. The other System values come from the driver
        ' query above.
        Status1 = WritePrivateProfileString(SectionName, KeyName, MOTIONCREATOR_Ver, DesFile)

        ' Assigning an Integer to a String uses implicit conversion and gives plain digits with no
        ' leading space, unlike the Str calls above.
        tempstr = DriverVersion
        SectionName = "System"
        ' This key spelling must match the one Load_Config44 reads, or the value will not be found
        ' on load.
        KeyName = "DRVIER_Ver"
        Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

        tempstr = udDllVersion
        SectionName = "System"
        KeyName = "DLL_Ver"
        Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

        tempstr = udDllVersion2
        SectionName = "System"
        KeyName = "DLL_Ver2"
        Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

        For uiCard = 0I To MAX_CARDS_PCI_8144 - 1I
            If CARDS_PCI_8144_Status(uiCard) Then
                SectionName = "Card" & uiCard
                ' This call also overwrites the DLL and driver version variables, but the System
                ' section has already been written by this point.
                Call B_8144_get_version(uiCard, udDllVersion, udDllVersion2, FirmwareVersion, DriverVersion)
                tempstr = FirmwareVersion
                KeyName = "FIRMWARE_Ver"
                Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)
                For uiAxis = 4I * uiCard To 4I * uiCard + 3I
                    SectionName = "Axis" & uiAxis
                    ' Axis sections use the same global numbering as the load, 4*card through
                    ' 4*card + 3.
                    tempstr = LIMIT_Logic(uiAxis)
                    KeyName = "LIMIT_Logic"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                    tempstr = io_sensitivity(uiAxis)
                    KeyName = "IO_sensitivity"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                    tempstr = PLS_output_logic(uiAxis)
                    KeyName = "PLS_output_logic"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                    tempstr = org_enable(uiAxis)
                    KeyName = "ORG_Enable"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                    tempstr = sd_enable(uiAxis)
                    KeyName = "SD_Enable"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                    tempstr = PLS_outmode(uiAxis)
                    KeyName = "PLS_outmode"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                Next uiAxis

            End If
        Next uiCard

        ' Interrupt factors go to the second file: one di_int_factor per Card section and one
        ' int_factor per Axis section.
        DesFile = WinDir & "\8144MC.ini"
        For uiCard = 0I To MAX_CARDS_PCI_8144 - 1I
            If CARDS_PCI_8144_Status(uiCard) Then
                SectionName = "Card" & uiCard
                tempstr = di_int_factor(uiCard)
                KeyName = "di_int_factor"
                Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)

                For uiAxis = 4I * uiCard To 4I * uiCard + 3I
                    SectionName = "Axis" & uiAxis
                    tempstr = int_factor(uiAxis)
                    KeyName = "int_factor"
                    Status1 = WritePrivateProfileString(SectionName, KeyName, tempstr, DesFile)
                Next uiAxis
            End If
        Next uiCard

        Me.Cursor = savedCursor
    End Sub

    ''' <summary>
    ''' Copies the settings of axis intChoiceAxisNo and card intChoiceCardNo into the controls. Each
    ''' on/off setting drives a pair of radio buttons: any nonzero value checks the _1 button and
    ''' zero checks the _0 button, so a stored 2 displays the same as 1.
    ''' </summary>
    Private Sub DisplayData()

        grp_LIMIT_Logic_1.Checked = (LIMIT_Logic(intChoiceAxisNo) <> 0)

        grp_LIMIT_Logic_0.Checked = Not (LIMIT_Logic(intChoiceAxisNo) <> 0)

        grp_IO_Sensitivity_1.Checked = (io_sensitivity(intChoiceAxisNo) <> 0)

        grp_IO_Sensitivity_0.Checked = Not (io_sensitivity(intChoiceAxisNo) <> 0)

        grp_ORG_Stop_Enable_1.Checked = (org_enable(intChoiceAxisNo) <> 0)

        grp_ORG_Stop_Enable_0.Checked = Not (org_enable(intChoiceAxisNo) <> 0)

        grp_PulseLogic_1.Checked = (PLS_output_logic(intChoiceAxisNo) <> 0)

        grp_PulseLogic_0.Checked = Not (PLS_output_logic(intChoiceAxisNo) <> 0)

        grp_PLS_outmode_1.Checked = (PLS_outmode(intChoiceAxisNo) <> 0)

        grp_PLS_outmode_0.Checked = Not (PLS_outmode(intChoiceAxisNo) <> 0)

        grp_SD_Singal_Enable_1.Checked = (sd_enable(intChoiceAxisNo) <> 0)

        grp_SD_Singal_Enable_0.Checked = Not (sd_enable(intChoiceAxisNo) <> 0)

        ' Setting check1_flag to 1 makes the interrupt check box handlers return at once. Setting
        ' the boxes here therefore neither rewrites di_int_factor nor calls the driver, and the
        ' flag goes back to 0 after the last box.
        check1_flag = 1

        ' Only bit 0 of the axis's int_factor is shown, and no control here reflects its other
        ' bits.
        If (int_factor(intChoiceAxisNo) And 1I) Then
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Bits 0 to 15 of the card's di_int_factor map one to one onto grp_di_int_factor_0 through
        ' _15, each mask being 2 to the power of the box number. For example, a value of 5 (binary
        ' 101) checks boxes 0 and 2 and clears the rest.
        If (di_int_factor(intChoiceCardNo) And 1I) Then
            grp_di_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 2I) Then
            grp_di_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If


        If (di_int_factor(intChoiceCardNo) And 4I) Then
            grp_di_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 8I) Then
            grp_di_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 16I) Then
            grp_di_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 32I) Then
            grp_di_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 64I) Then
            grp_di_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 128I) Then
            grp_di_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 256I) Then
            grp_di_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 512I) Then
            grp_di_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 1024I) Then
            grp_di_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 2048I) Then
            grp_di_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 4096I) Then
            grp_di_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 8192I) Then
            grp_di_int_factor_13.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_13.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 16384I) Then
            grp_di_int_factor_14.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_14.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If (di_int_factor(intChoiceCardNo) And 32768I) Then
            grp_di_int_factor_15.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            grp_di_int_factor_15.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' From here on, clicking a check box changes the mask again.
        check1_flag = 0

        ' Str adds a leading space before the number, so the text reads "Card  1" with two spaces.
        Configurate_Card_Label.Text = "Card no : " & "Card " & Str(intChoiceCardNo)
        Configurate_Axis_Label.Text = "Axis no : " & "Axis " & Str(intChoiceAxisNo)

    End Sub

    ''' <summary>
    ''' Calls NextChoiceCardNo with the status array, then redisplays, so the controls follow
    ''' whatever card and axis selection it leaves.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click

        Call NextChoiceCardNo(CARDS_PCI_8144_Status)

        Call DisplayData()

        DisplayCardInfo()

    End Sub

    ''' <summary>
    ''' Calls NextCoiceAxisNo with the status array, then refreshes the controls in the same way as
    ''' the card button.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click

        Call NextCoiceAxisNo(CARDS_PCI_8144_Status)

        Call DisplayData()

        DisplayCardInfo()

    End Sub

    ''' <summary>
    ''' The order matters: settings are loaded and applied, then shown, and only then is
    ''' IsInitializing set True. Check box changes made by DisplayData are therefore also blocked by
    ''' the IsInitializing guard in the handlers.
    ''' </summary>
    Private Sub Config44_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Load_Config44()
        Call DisplayData()
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' Runs however the form is closed, so the flags are reset even when the window is closed
    ''' without the Close button.
    ''' </summary>
    Private Sub Config44_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        bolConfig44a = False
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Keeps bit 0 of the selected card's di_int_factor in step with its check box and sends the
    ''' whole mask to the driver immediately, without waiting for Save. It does nothing unless
    ''' IsInitializing is True and check1_flag is 0.
    ''' </summary>
    Private Sub grp_di_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_0.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 1I
        If grp_di_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Clearing subtracts only the bit that is set. With a mask of 13 (binary 1101) and
            ' bitMask 1 the result is 12, while a bit that is already clear subtracts 0 and leaves
            ' the value unchanged. An Indeterminate state changes nothing but still resends the
            ' mask.
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Or sets this bit without touching the others, and setting a bit that is already set
            ' leaves the value as it is.
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        ' The driver receives the full card mask, not a single bit, so every bit currently in
        ' di_int_factor is applied again.
        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Works like the bit 0 handler, for bit 1 (mask 2). A mask of 7 unchecked here becomes 7 - (7
    ''' And 2) = 5.
    ''' </summary>
    Private Sub grp_di_int_factor_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_1.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 2I
        If grp_di_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If
        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
    End Sub

    ''' <summary>
    ''' Bit 2 (mask 4). Checking it on a mask of 3 gives 3 Or 4 = 7.
    ''' </summary>
    Private Sub grp_di_int_factor_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_2.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 4I
        If grp_di_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If
        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
    End Sub

    ''' <summary>
    ''' Bit 3 (mask 8), with the same guards and immediate driver update as the bit 0 handler.
    ''' </summary>
    Private Sub grp_di_int_factor_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_3.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 8I
        If grp_di_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Bit 4 (mask 16). A mask of 31 unchecked here drops to 15.
    ''' </summary>
    Private Sub grp_di_int_factor_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_4.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 16I
        If grp_di_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' This handler is wired through its Handles clause, like the others.
    ''' </summary>
    Private Sub grp_di_int_factor_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_5.CheckedChanged
        ' Bit 5 (mask 32). The value of intChoiceCardNo at the moment of the click decides which
        ' card's mask changes.
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 32I
        If grp_di_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Bit 6 (mask 64). Checking it on a mask of 0 gives 64, and the driver then receives only this
    ''' bit.
    ''' </summary>
    Private Sub grp_di_int_factor_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_6.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 64I
        If grp_di_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
    End Sub

    ''' <summary>
    ''' Bit 7 (mask 128), the highest bit of the low byte. Checking it on 127 gives 255.
    ''' </summary>
    Private Sub grp_di_int_factor_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_7.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 128I
        If grp_di_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Bit 8 (mask 256). A mask of 300 (256 + 44) unchecked here drops to 44.
    ''' </summary>
    Private Sub grp_di_int_factor_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_8.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 256I
        If grp_di_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Bit 9 (mask 512), following the same clear-by-subtraction and set-by-Or steps.
    ''' </summary>
    Private Sub grp_di_int_factor_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_9.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 512I
        If grp_di_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If

        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))

    End Sub

    ''' <summary>
    ''' Bit 10 (mask 1024). Checking it on 1 gives 1025, so bits 0 and 10 are sent together.
    ''' </summary>
    Private Sub grp_di_int_factor_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_10.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 1024I
        If grp_di_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If
        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
    End Sub

    ''' <summary>
    ''' Bit 11 (mask 2048). With all of bits 0 to 11 set the mask is 4095, and clearing this box
    ''' gives 2047.
    ''' </summary>
    Private Sub grp_di_int_factor_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_di_int_factor_11.CheckedChanged
        Dim bitMask As Integer

        If Not DefInstance.IsInitializing Then Exit Sub

        If check1_flag = 1 Then Exit Sub

        bitMask = 2048I
        If grp_di_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) - (di_int_factor(intChoiceCardNo) And bitMask)
        ElseIf grp_di_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked Then
            di_int_factor(intChoiceCardNo) = di_int_factor(intChoiceCardNo) Or bitMask
        End If
        Call B_8144_set_gpio_interrupt_factor(intChoiceCardNo, di_int_factor(intChoiceCardNo))
    End Sub

End Class
