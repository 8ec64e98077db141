Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config58
	Inherits System.Windows.Forms.Form
	'**********************************************
	'Motion IO's Constant Variables
	'**********************************************

	''' <summary>
	''' Returns the shared form instance. A new one is created when none exists or the previous one
	''' was disposed.
	''' </summary>
	Public Shared Property DefInstance() As Config58
		Get
			' The getter builds a new form only when the field is empty or the held form has been
			' disposed, for example after the user closed it. In every other case it hands back
			' the form already stored, so repeated reads return the same object.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag is True only while the constructor runs inside this getter.
				m_InitializingDefInstance = True
				' The flag is set before New runs, so any code that executes during construction
				' sees it as True.
				m_vb6FormDefInstance = New Config58()
				' The flag is cleared as soon as the constructor returns, so later reads see False
				' even though the same form stays cached.
				m_InitializingDefInstance = False
			End If
			' Assigning to the property name is the VB6-style way of setting the getter's return
			' value. The cached form is returned whether it was just built or already existed.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Config58)
			' Replaces the shared instance without disposing the previous one.
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' IsInitializing only reads and writes m_IsInitializing. Within this file, only
	''' Close_Renamed_Click assigns it, setting it to False on the shared instance.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	''' <summary>
	''' No Handles clause is attached to this handler, so this declaration does not bind it to a
	''' control. When it is invoked, it only calls DisplayData.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		DisplayData()
	End Sub
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' bolConfig58a is cleared before the form closes, so the flag is already False by the time
		' the close starts.
		bolConfig58a = False
		' The flag is set through Config58.DefInstance rather than Me. That is the same object
		' only when this form is the shared one. If the stored form had been disposed, the getter
		' would build a new form first and set the flag on it.
		Config58.DefInstance.IsInitializing = False
		' Closing disposes this form, so the next DefInstance read builds a fresh one.
		Me.Close()
	End Sub
	
	Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        ' True only while the save is in progress.
        bolInRWData = True
        ' Both ini files are written before the message appears. bolInRWData is still True while
        ' the modal message box is open.
        Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")  '將變更存入8158.ini 	
		' The flag drops back to False only after the user dismisses the message box.
		bolInRWData = False
	End Sub
	
	''' <summary>
	''' Loads the per-axis settings of every present card from 8158.ini and then 8158MC.ini in
	''' WinDir. It then applies them to the driver and enables interrupts per card. Any key that is
	''' missing reads as "0".
	''' </summary>
	Public Sub Load_Config58()
        ' lpAllData is the buffer GetPrivateProfileString fills. Every read below first replaces
        ' it with a new string of 255 NUL characters.
        Dim lpAllData As String
        Dim ini_entry As String
        Dim ini_item As String
        Dim ini_default As String
        ' ini_result receives the count that GetPrivateProfileString returns. The stored values
        ' are converted from lpAllData, not from this count.
        Dim ini_result As Long
        Dim i, j As Integer

        ' The previous cursor is restored at the end of the load.
        Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor
        ' The wait cursor is set before the Try block. If a conversion error aborts the load
        ' partway, the Finally block still puts the old cursor back.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
        ' DesFile is shared state. It is pointed at 8158.ini here and at 8158MC.ini for the second
        ' pass, and Save_Config58 sets it the same way.
        DesFile = WinDir & "\8158.ini"
        lpAllData = New String(Chr(0), 255)
        ' The System section holds the three version keys that Save_Config58 writes with
        ' WritePrivateProfileString.
        ini_entry = "System"
        ini_item = "MOTIONCREATOR_Ver"
        ini_default = "0"
        ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
            lpAllData, 256, DesFile)
        lpAllData = New String(Chr(0), 255)
        ini_entry = "System"
        ini_item = "DRVIER_Ver"
        ini_default = "0"
        ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
            lpAllData, 256, DesFile)

        lpAllData = New String(Chr(0), 255)
        ini_entry = "System"
        ini_item = "DLL_Ver"
        ini_default = "0"
        ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
            lpAllData, 256, DesFile)

        '每卡最多8軸
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            ' Only cards whose status is True are read. Slots of other cards keep whatever they
            ' held before.
            If CARDS_PCI_8158_Status(i) = True Then
                ' The card section is used only for FIRMWARE_Ver. The axis keys below live in
                ' per-axis sections named "Axis" and the global axis number.
                ini_entry = "Card" & i
                ' A new buffer of NUL characters is made for each key, so text from the previous,
                ' longer value cannot remain after a shorter one.
                lpAllData = New String(Chr(0), 255)
                ini_item = "FIRMWARE_Ver"
                ini_default = "0"
                ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                    lpAllData, 256, DesFile)
                ' Axes are numbered across cards, eight per card. Card i owns axes 8 * i to 8 * i
                ' + 7, so card 2 holds Axis16 to Axis23.
                For j = (8 * i) To (8 * i + 7)
                    ' The section name changes with each axis. For card 1, j runs from 8 to 15 and
                    ' the sections read are Axis8 through Axis15.
                    ini_entry = "Axis" & j

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ALM_logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' CInt raises an exception on text that is not numeric, and the rest of the
                    ' load is then skipped.
                    alm_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ALM_Mode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' ALM_logic and ALM_Mode are passed together to B_8158_set_alm in the second
                    ' pass, with the logic value first.
                    alm_mode(j) = CInt(lpAllData)  '** scale 


                    lpAllData = New String(Chr(0), 255)
                    ini_item = "INP_Enable"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' INP_Enable and INP_Logic are applied together through B_8158_set_inp, in
                    ' that argument order.
                    inp_enable(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "INP_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    inp_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "LIMIT_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' LIMIT_Logic goes to B_8158_set_limit_logic, which is the first driver call
                    ' made for each axis.
                    LIMIT_Logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PCS_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    pcs_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "LTC_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ltc_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ERC_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' ERC_Logic, ERC_Pulse_Width and ERC_Mode are applied together through
                    ' B_8158_set_erc, in that order.
                    erc_logic(j) = CInt(lpAllData)  '** scale

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ERC_Pulse_Width"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ERC_Pulse_Width(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ERC_Mode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    erc_mode(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PLS_Iptmode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' PLS_Iptmode and PLS_logic are paired in B_8158_set_pls_iptmode. PLS_outmode
                    ' has its own call.
                    PLS_Iptmode(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PLS_logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    PLS_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PLS_outmode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    PLS_outmode(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "Move_Ratio"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' Move_Ratio is read with CDbl, so fractional text such as "0.5" is kept. The
                    ' integer keys use CInt, which rounds half to even, so "2.5" becomes 2 and
                    ' "3.5" becomes 4.
                    move_ratio(j) = CDbl(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "LTC_Src"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' LTC_Src is applied through B_8158_set_latch_source, while LTC_Logic goes
                    ' separately to B_8158_set_ltc_logic.
                    ltc_src(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "Feedback_Src"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' Feedback_Src is passed unchanged to B_8158_set_feedback_src.
                    Feedback_Src(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "Home_mode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' This Home_mode value lasts only until the second pass reads the same key
                    ' from 8158MC.ini.
                    Home_mode(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ORG_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' ORG_Logic, EZ_Logic, EZ_Count and ERC_Out are applied with Home_mode in one
                    ' B_8158_set_home_config call.
                    org_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "EZ_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ez_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "EZ_Count"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' EZ_Count is parsed with CInt, so a value outside the Integer range raises an
                    ' overflow. That aborts the load in the same way as non-numeric text.
                    ez_count(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "ERC_Out"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ERC_Out(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PLUS_Limit"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' PLUS_Limit and NEG_Limit are Doubles passed to B_8158_set_soft_limit.
                    ' Whether the limit is switched on depends on Soft_Limit_enable from the
                    ' second file.
                    PLUS_Limit(j) = CDbl(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "NEG_Limit"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    NEG_Limit(j) = CDbl(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "FA_Speed"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' FA_Speed is parsed as a Double and applied through B_8158_set_fa_speed.
                    FA_Speed(j) = CDbl(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "SD_Mode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' SD_Mode, SD_Logic and SD_Latch are read in that order, but B_8158_set_sd
                    ' takes them as logic, latch, then mode.
                    sd_mode(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "SD_Logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    sd_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "SD_Latch"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    sd_latch(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "SVON_logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    SVON_logic(j) = CInt(lpAllData)  '** scale 

                    lpAllData = New String(Chr(0), 255)
                    ini_item = "gpio_logic"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' gpio_logic and PIN23 feed B_8158_set_gpio_input_function, with PIN23 given
                    ' before gpio_logic.
                    gpio_logic(j) = CInt(lpAllData)  '** scale 
                    lpAllData = New String(Chr(0), 255)
                    ini_item = "PIN23"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    PIN23(j) = CInt(lpAllData)  '** scale 
                    lpAllData = New String(Chr(0), 255)
                    ini_item = "Limit_mode"
                    ini_default = "0"
                    ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
                        lpAllData, 256, DesFile)
                    ' Limit_mode is applied by B_8158_set_limit_mode. That call comes after the
                    ' gpio function is set and before the soft limit is enabled or disabled.
                    Limit_mode(j) = CInt(lpAllData)  '** scale 	
					
					' A missing key comes back as the default "0". A move ratio of 0 is therefore
					' replaced by 1 before B_8158_set_move_ratio receives it.
					If move_ratio(j) = 0 Then move_ratio(j) = 1
				Next
			End If
		Next
		
		' The second file holds the soft-limit, slow-down enable, interrupt-factor, speed-range
		' and homing-mode values. It is read after 8158.ini, so its Home_mode wins.
		DesFile = WinDir & "\8158MC.ini"
		' The second pass uses the same card filter as the first, so an absent card is neither
		' read from nor configured in either file.
		For i = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(i) = True Then
				ini_entry = "Card" & i
				For j = (8 * i) To (8 * i + 7)
					' The driver calls below run inside this second pass. By then an axis has its
					' values from both files, and each present axis is configured once per load.
					ini_entry = "Axis" & j
					
					lpAllData = New String(Chr(0), 255)
					ini_item = "int_factor"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					' int_factor is handed to B_8158_set_motion_int_factor as the last per-axis
					' call, after the limits and slow-down are in place.
					int_factor(j) = CInt(lpAllData) 
					
					lpAllData = New String(Chr(0), 255)
					ini_item = "Soft_Limit_enable"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					' When the key is missing, Soft_Limit_enable reads as 0, and the axis then
					' takes the disable branch.
					Soft_Limit_enable(j) = CInt(lpAllData) 
					
					lpAllData = New String(Chr(0), 255)
					ini_item = "Soft_Limit_mode"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					Soft_Limit_mode(j) = CInt(lpAllData) 
					
					lpAllData = New String(Chr(0), 255)
					ini_item = "sd_enable"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					' sd_enable is passed straight to B_8158_enable_sd with no test, unlike the
					' soft-limit flag, which chooses between two calls.
					sd_enable(j) = CInt(lpAllData) 					
					
					lpAllData = New String(Chr(0), 255)
					ini_item = "Speed_range"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					Speed_range(j) = CDbl(lpAllData) '** scale 
					' A missing key gives "0", which converts to 0.0 and is then replaced with
					' 100000. A stored value of 250000 passes through unchanged.
					If Speed_range(j) = 0 Then Speed_range(j) = 100000
					
					lpAllData = New String(Chr(0), 255)
					' Home_mode is read a second time here, so the 8158MC.ini value replaces the
					' one just read from 8158.ini. It is this value that reaches
					' B_8158_set_home_config below.
					ini_item = "Home_mode"
					ini_default = "0"
					ini_result = GetPrivateProfileString(ini_entry, ini_item, ini_default, _
						lpAllData, 256, DesFile)
					Home_mode(j) = CInt(lpAllData) '** scale 
					
					'====================================================================
					'------ tune motion io
					'====================================================================
                    B_8158_set_limit_logic(j, LIMIT_Logic(j))
                    ' The order of driver calls follows the input sequence below for every present
                    ' axis, one axis at a time, before the card's interrupt control is set.
                    B_8158_set_pcs_logic(j, pcs_logic(j))
                    B_8158_set_ltc_logic(j, ltc_logic(j))
                    B_8158_set_inp(j, inp_enable(j), inp_logic(j))
                    B_8158_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))
                    B_8158_set_alm(j, alm_logic(j), alm_mode(j))

                    B_8158_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
                    B_8158_set_pls_outmode(j, PLS_outmode(j))
                    ' Because of the earlier replacement, move_ratio(j) is never 0 at this call. A
                    ' stored 0 or a missing key reaches the driver as 1.
                    B_8158_set_move_ratio(j, move_ratio(j))
                    B_8158_set_latch_source(j, ltc_src(j))

                    B_8158_set_feedback_src(j, Feedback_Src(j))
                    ' Home_mode here holds the 8158MC.ini value, or 0 if that file lacks the key,
                    ' even when 8158.ini held a different value.
                    B_8158_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))
                    B_8158_set_soft_limit(j, PLUS_Limit(j), NEG_Limit(j))
                    B_8158_set_fa_speed(j, FA_Speed(j))
                    B_8158_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))
                    ' This is the only driver call here that takes the card number as well as the
                    ' axis number.
                    B_8158_set_gpio_input_function(i, j, PIN23(j), gpio_logic(j))
                    ' Limit_mode reaches the driver after B_8158_set_gpio_input_function and
                    ' before the soft-limit decision.
                    B_8158_set_limit_mode(j, Limit_mode(j))

                    ' Only a value of exactly 1 calls B_8158_enable_soft_limit. Any other value
                    ' disables the soft limit for this axis.
                    If Soft_Limit_enable(j) = 1 Then B_8158_enable_soft_limit(j, Soft_Limit_mode(j)) Else B_8158_disable_soft_limit(j)
                    ' Slow-down is enabled only after B_8158_set_sd has set its logic, latch and
                    ' mode for this axis.
                    B_8158_enable_sd(j, sd_enable(j))
                    B_8158_set_motion_int_factor(j, int_factor(j))
                    '====================================================================
                Next
				' The interrupt flag is kept in the slot of the card's first axis, index 8 * i
				' (card 1 uses slot 8). It is set and applied once per card, after all eight of
				' its axes.
				INT_enable(8 * i) = 1
                ' INT_enable(8 * i) was set to 1 just above, so this call gets 1 for every present
                ' card on each load.
                B_8158_int_control(i, INT_enable(8 * i))
            End If
        Next
        Finally
            ' The Finally block restores the cursor on both a normal finish and an exception from
            ' any conversion above.
            Me.Cursor = oldCursor
        End Try
    End Sub
	
	''' <summary>
	''' Writes the version numbers and every present card's axis settings back to 8158.ini and
	''' 8158MC.ini. The keys and sections match those Load_Config58 reads.
	''' </summary>
	Public Sub Save_Config58()
        Dim ReturnedString As String
        ' These three Integers are filled by B_8158_get_version, and the later per-card query
        ' overwrites all three.
        Dim DRVIER_Ver, DLL_Ver, Firmware_Ver As Integer
        Dim i, j As Integer
        Dim ini_entry As String
        Dim ini_item As String
        Dim ini_result As Long

        ' The previous cursor is restored once both files are written.
        Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor
        ' The wait cursor stays up for both files and is restored at the end of the method.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        DesFile = WinDir & "\8158.ini"
        ' The driver and DLL versions come from a query of card intChoiceCardNo. Each present
        ' card's section below is written with its own card's firmware number.
        B_8158_get_version(intChoiceCardNo, Firmware_Ver, DRVIER_Ver, DLL_Ver)
		
        ' MOTIONCREATOR_Ver is written as it stands. Unlike the driver and DLL numbers, it does
        ' not come from the B_8158_get_version query.
        ini_entry = "System"
        ini_item = "MOTIONCREATOR_Ver"
        ini_result = WritePrivateProfileString(ini_entry, ini_item, _
            MOTIONCREATOR_Ver, DesFile)
		
		' CStr turns the Integer into plain digits. A driver version of 3 is stored as "3", which
		' Load_Config58 reads back as text.
		ReturnedString = CStr(DRVIER_Ver)
        ini_entry = "System"
        ini_item = "DRVIER_Ver"
        ini_result = WritePrivateProfileString(ini_entry, ini_item, _
            ReturnedString, DesFile)
		
		ReturnedString = CStr(DLL_Ver)
        ini_entry = "System"
        ini_item = "DLL_Ver"
        ini_result = WritePrivateProfileString(ini_entry, ini_item, _
            ReturnedString, DesFile)		

        ' The card loop and its status test match Load_Config58, so only present cards have their
        ' sections rewritten.
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) = True Then
                ini_entry = "Card" & i
                ' The version is queried again for card i. Only Firmware_Ver is written here, so
                ' each Card section records that card's own firmware.
                B_8158_get_version(i, Firmware_Ver, DRVIER_Ver, DLL_Ver)
                ReturnedString = CStr(Firmware_Ver)
                ini_item = "FIRMWARE_Ver"
                ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)
                For j = (8 * i) To (8 * i + 7)
                    ' Section names use the global axis number, matching the sections
                    ' Load_Config58 reads.
                    ini_entry = "Axis" & j
                    ' Every key below is written under the Axis section of global axis j, matching
                    ' the name Load_Config58 reads. For j = 17, the section is Axis17.
                    ReturnedString = CStr(alm_logic(j))
                    ini_item = "ALM_logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(alm_mode(j))
                    ini_item = "ALM_Mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(inp_enable(j))
                    ini_item = "INP_Enable"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(inp_logic(j))
                    ini_item = "INP_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(LIMIT_Logic(j))
                    ini_item = "LIMIT_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(pcs_logic(j))
                    ini_item = "PCS_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ltc_logic(j))
                    ini_item = "LTC_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(erc_logic(j))
                    ini_item = "ERC_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ERC_Pulse_Width(j))
                    ini_item = "ERC_Pulse_Width"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(erc_mode(j))
                    ini_item = "ERC_Mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(PLS_Iptmode(j))
                    ini_item = "PLS_Iptmode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(PLS_logic(j))
                    ini_item = "PLS_logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(PLS_outmode(j))
                    ini_item = "PLS_outmode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' The CStr here and the CDbl in Load_Config58 both follow the current culture,
                    ' so a ratio of 0.5 round-trips while the number settings stay the same.
                    ReturnedString = CStr(move_ratio(j))
                    ini_item = "Move_Ratio"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ltc_src(j))
                    ini_item = "LTC_Src"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(Feedback_Src(j))
                    ini_item = "Feedback_Src"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' Home_mode is also written to 8158.ini, but on load the 8158MC.ini copy
                    ' replaces it.
                    ReturnedString = CStr(Home_mode(j))
                    ini_item = "Home_mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(org_logic(j))
                    ini_item = "ORG_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ez_logic(j))
                    ini_item = "EZ_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ez_count(j))
                    ini_item = "EZ_Count"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(ERC_Out(j))
                    ini_item = "ERC_Out"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' The soft-limit positions go to 8158.ini, while their enable flag and mode
                    ' are saved in the 8158MC.ini pass below.
                    ReturnedString = CStr(PLUS_Limit(j))
                    ini_item = "PLUS_Limit"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(NEG_Limit(j))
                    ini_item = "NEG_Limit"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(FA_Speed(j))
                    ini_item = "FA_Speed"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(sd_mode(j))
                    ini_item = "SD_Mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(sd_logic(j))
                    ini_item = "SD_Logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(sd_latch(j))
                    ini_item = "SD_Latch"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' SVON_logic is saved with the other axis keys under the same section and key
                    ' name that Load_Config58 reads.
                    ReturnedString = CStr(SVON_logic(j))
                    ini_item = "SVON_logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(gpio_logic(j))
                    ini_item = "gpio_logic"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(PIN23(j))
                    ini_item = "PIN23"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)
                    ' Limit_mode is the last key written per axis in 8158.ini, matching the last
                    ' key read in the first load pass.
                    ReturnedString = CStr(Limit_mode(j))
                    ini_item = "Limit_mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)
                Next
            End If
        Next

        ' These keys must stay in the same file and sections that Load_Config58 reads them from.
        DesFile = WinDir & "\8158MC.ini"


        ' The second file is written card by card under the same presence test, so its Axis
        ' sections line up with those in 8158.ini.
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) = True Then
                ini_entry = "Card" & i

                For j = (8 * i) To (8 * i + 7)
                    ini_entry = "Axis" & j

                    ' int_factor, Soft_Limit_enable, Soft_Limit_mode and sd_enable are written
                    ' only to 8158MC.ini, which is where the second load pass looks for them.
                    ReturnedString = CStr(int_factor(j))
                    ini_item = "int_factor"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(Soft_Limit_enable(j))
                    ini_item = "Soft_Limit_enable"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(Soft_Limit_mode(j))
                    ini_item = "Soft_Limit_mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ReturnedString = CStr(sd_enable(j))
                    ini_item = "sd_enable"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' Speed_range is saved only to 8158MC.ini, the file Load_Config58 reads it
                    ' from.
                    ReturnedString = CStr(Speed_range(j))
                    ini_item = "Speed_range"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)

                    ' Home_mode is written to both files. On load the 8158MC.ini value is read
                    ' last and takes effect.
                    ReturnedString = CStr(Home_mode(j))
                    ini_item = "Home_mode"
                    ini_result = WritePrivateProfileString(ini_entry, ini_item, ReturnedString, DesFile)
                Next
            End If
        Next
        ' The cursor is restored only after both files have been written.
        Me.Cursor = oldCursor

    End Sub
End Class
