' Lets the user view and edit one axis's motion settings at a time. The settings live in shared
' per-axis arrays indexed by intChoiceAxisNo. DisplayData reads the selected axis's codes into
' radio buttons, check boxes and the scaling text box. Each radio button's CheckedChanged handler
' writes its code back into the matching array, and Save_Config packs the interrupt check boxes
' into a bitmask before calling Save_Config32. Every handler is gated on
' DefInstance.IsInitializing: Load raises it only after the first DisplayData, and Close lowers
' it, so control updates made while the gate is down never reach the arrays.
Option Strict Off
Option Explicit On
Partial Friend Class Config32
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Returns one shared form instance and builds a new one on first use or after the previous one
	''' was disposed. Every handler below reads its gate flag through this property rather than
	''' through Me, so the gate follows whichever instance DefInstance holds.
	''' </summary>
	Public Shared Property DefInstance() As Config32
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag is raised only for the duration of the constructor call on the next
				' line.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Config32()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
    ''' <summary>
    ''' Gate flag for all handlers in this form. Despite its name, True means the form is live and
    ''' edits are written to the arrays, and False means they are ignored.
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
    ''' Lowers the gate before closing, so any CheckedChanged or TextChanged events raised while the
    ''' form tears down cannot write into the per-axis arrays.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        bolConfig32a = False
        DefInstance.IsInitializing = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Advances the selected card, then refreshes the settings and card information. With the gate
    ''' open, DisplayData's control updates fire the handlers, but they only write back the codes
    ''' that were just read.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        NextChoiceCardNo(CARDS_PCI_8132_Status)
        DisplayData()
        DisplayCardInfo()
    End Sub

    ''' <summary>
    ''' Re-reads the arrays each time the form is activated, so values changed elsewhere while it
    ''' was in the background are shown again.
    ''' </summary>
    Private Sub Config32_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        DisplayData()
    End Sub

    ''' <summary>
    ''' Order matters: the arrays are loaded and shown before the gate is raised, so setting the
    ''' controls here fires handlers that exit at once instead of writing.
    ''' </summary>
    Private Sub Config32_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Load_Config32()
        DisplayData()
        DefInstance.IsInitializing = True
    End Sub
    ''' <summary>
    ''' Maps each stored code for the selected axis onto its group of controls. A code not listed in
    ''' a Select Case leaves that group exactly as it was. If the gate is open, setting Checked =
    ''' True fires that radio's handler, which stores the same code it represents, while setting a
    ''' radio to False fires a handler that does nothing because Checked is False. The net result is
    ''' that redisplaying does not change the data.
    ''' </summary>
    Private Sub DisplayData()
        ' Str puts a leading space before non-negative numbers, so card 2 is shown as "Card N0 :
        ' Card  2", with two spaces.
        Configurate_Card_Label.Text = "Card N0 : Card " & Str(intChoiceCardNo)
        Configurate_Axis_Label.Text = "Axis N0 : Axis " & Str(intChoiceAxisNo)

        Select Case PLS_outmode_320(intChoiceAxisNo)
            Case &H0 'A/B Phase Mode
                POM_CWCCW_Mode.Checked = False
                POMA_B_Phase_Mode.Checked = True
            Case &H1 'CW/CCW Mode 
                POM_CWCCW_Mode.Checked = True
                POMA_B_Phase_Mode.Checked = False
        End Select
        Select Case PLS_iptmode_320(intChoiceAxisNo)
            Case &H0
                PIM_1X_Phase_Mode.Checked = True
                PIM_2X_Phase_Mode.Checked = False
                PIM_4x_Phase_Mode.Checked = False
                PIM_CWCCW_Mode.Checked = False
            Case &H1
                PIM_1X_Phase_Mode.Checked = False
                PIM_2X_Phase_Mode.Checked = True
                PIM_4x_Phase_Mode.Checked = False
                PIM_CWCCW_Mode.Checked = False
            Case &H2
                PIM_1X_Phase_Mode.Checked = False
                PIM_2X_Phase_Mode.Checked = False
                PIM_4x_Phase_Mode.Checked = True
                PIM_CWCCW_Mode.Checked = False
            Case &H3 'CW/CCW Mode 
                PIM_1X_Phase_Mode.Checked = False
                PIM_2X_Phase_Mode.Checked = False
                PIM_4x_Phase_Mode.Checked = False
                PIM_CWCCW_Mode.Checked = True
        End Select
        Select Case CNT_src_320(intChoiceAxisNo)
            Case &H0 'Disable
                PIA_Disable.Checked = True
                PIA_Enable.Checked = False
            Case &H1 'Enable 
                PIA_Disable.Checked = False
                PIA_Enable.Checked = True
        End Select
        Select Case HOME_mode_320(intChoiceAxisNo)
            Case &H0 'ORG Mode
                HM_ORG.Checked = True
                HM_ORG_IHS.Checked = False
                HM_ORG_ILS.Checked = False
            Case &H1 'IHS Mode
                HM_ORG.Checked = False
                HM_ORG_IHS.Checked = True
                HM_ORG_ILS.Checked = False
            Case &H2 'ILS Mode
                HM_ORG.Checked = False
                HM_ORG_IHS.Checked = False
                HM_ORG_ILS.Checked = True
        End Select
        Select Case ORG_logic_320(intChoiceAxisNo)
            Case &H0 'Low Active
                ORG_Active_Low.Checked = True
                ORG_Active_High.Checked = False
            Case &H1 'High Active 
                ORG_Active_Low.Checked = False
                ORG_Active_High.Checked = True
        End Select
        Select Case ORG_Latch_320(intChoiceAxisNo)
            Case &H0
                ORG_Donot_Latch.Checked = True
                ORG_Latch.Checked = False
            Case &H1
                ORG_Donot_Latch.Checked = False
                ORG_Latch.Checked = True
        End Select
        Select Case EZ_logic_320(intChoiceAxisNo)
            Case &H0 'Low Active
                IS_Active_Low.Checked = True
                IS_Active_High.Checked = False
            Case &H1 'High Active 
                IS_Active_Low.Checked = False
                IS_Active_High.Checked = True
        End Select
        Select Case SD_logic_320(intChoiceAxisNo)
            Case &H0 'Low Active
                SD_Active_Low.Checked = True
                SD_Active_High.Checked = False
            Case &H1 'High Active 
                SD_Active_Low.Checked = False
                SD_Active_High.Checked = True
        End Select
        Select Case SD_Enable_320(intChoiceAxisNo)
            Case &H0 'Disable
                SD_Disable.Checked = True
                SD_Enable.Checked = False
            Case &H1 'Enable 
                SD_Disable.Checked = False
                SD_Enable.Checked = True
        End Select
        Select Case INP_logic_320(intChoiceAxisNo)
            Case &H0 'Low Active
                INP_Active_Low.Checked = True
                INP_Active_High.Checked = False
            Case &H1 'High Active 
                INP_Active_Low.Checked = False
                INP_Active_High.Checked = True
        End Select
        Select Case INP_Enable_320(intChoiceAxisNo)
            Case &H0 'Disable
                INP_Disable.Checked = True
                INP_Enable.Checked = False
            Case &H1 'Enable 
                INP_Disable.Checked = False
                INP_Enable.Checked = True
        End Select
        Select Case ALM_logic_320(intChoiceAxisNo)
            Case &H0 'Low Active
                ALM_Active_Low.Checked = True
                ALM_Active_High.Checked = False
            Case &H1 'High Active 
                ALM_Active_Low.Checked = False
                ALM_Active_High.Checked = True
        End Select
        Select Case ALM_mode_320(intChoiceAxisNo)
            Case &H0 'Immediately Stop
                ALM_Immed_Stop.Checked = True
                ALM_Decel_Then_Stop.Checked = False
            Case &H1 'Decelerate to Stop
                ALM_Immed_Stop.Checked = False
                ALM_Decel_Then_Stop.Checked = True
        End Select
        Select Case MANU_iptmode_320(intChoiceAxisNo)
            Case &H0 '1X AB-Phase mode
                MPIM_1X_AB_Phase_Mode.Checked = True
                MPIM_2X_AB_Phase_Mode.Checked = False
                MPIM_4X_AB_Phase_Mode.Checked = False
                MPIM_CWCCW_Mode.Checked = False
            Case &H01 '2X AB-Phase mode
                MPIM_1X_AB_Phase_Mode.Checked = False
                MPIM_2X_AB_Phase_Mode.Checked = True
                MPIM_4X_AB_Phase_Mode.Checked = False
                MPIM_CWCCW_Mode.Checked = False
            Case &H02 '4X AB-Phase mode
                MPIM_1X_AB_Phase_Mode.Checked = False
                MPIM_2X_AB_Phase_Mode.Checked = False
                MPIM_4X_AB_Phase_Mode.Checked = True
                MPIM_CWCCW_Mode.Checked = False
            Case &H3 'CW/CCW Mode  
                MPIM_1X_AB_Phase_Mode.Checked = False
                MPIM_2X_AB_Phase_Mode.Checked = False
                MPIM_4X_AB_Phase_Mode.Checked = False
                MPIM_CWCCW_Mode.Checked = True
        End Select
        ' Decodes the interrupt bitmask by testing thresholds from the largest bit down and
        ' subtracting each one found. For example, 8388677 passes 8388608 (rest 69), passes 64
        ' (rest 5), fails 32, passes 4 (rest 1) and passes 1, which checks RDY, OMF, ALM and IEL
        ' but not HMF. This relies on the value holding only these five bits, because any other
        ' set bit would be counted toward a lower threshold.
        Dim intFactorX As Integer
        intFactorX = INT_factor_320(intChoiceAxisNo)
        ' All five boxes are cleared first because the tests below only ever set boxes to Checked,
        ' and a box left over from the previous axis would otherwise stay ticked.
        INT_Factor_OMF.CheckState = System.Windows.Forms.CheckState.Unchecked
        INT_Factor_HMF.CheckState = System.Windows.Forms.CheckState.Unchecked
        INT_Factor_ALM.CheckState = System.Windows.Forms.CheckState.Unchecked
        INT_Factor_IEL.CheckState = System.Windows.Forms.CheckState.Unchecked
        INT_Factor_RDY.CheckState = System.Windows.Forms.CheckState.Unchecked
        If intFactorX >= 8388608 Then
            INT_Factor_RDY.CheckState = System.Windows.Forms.CheckState.Checked
            intFactorX = intFactorX - 8388608
        End If
        If intFactorX >= 64 Then
            INT_Factor_OMF.CheckState = System.Windows.Forms.CheckState.Checked
            intFactorX = intFactorX - 64
        End If
        If intFactorX >= 32 Then
            INT_Factor_HMF.CheckState = System.Windows.Forms.CheckState.Checked
            intFactorX = intFactorX - 32
        End If
        If intFactorX >= 4 Then
            INT_Factor_ALM.CheckState = System.Windows.Forms.CheckState.Checked
            intFactorX = intFactorX - 4
        End If
        If intFactorX >= 1 Then
            INT_Factor_IEL.CheckState = System.Windows.Forms.CheckState.Checked
            intFactorX = intFactorX - 1
        End If
        ' Setting the text raises Scaling_Factor_TextChanged. With the gate open, that handler
        ' writes the same ratio back if it parses as a non-zero number.
        Scaling_Factor.Text = Str(SCALING_factor_ratio_320(intChoiceAxisNo))
    End Sub
    ''' <summary>
    ''' Resets only the currently selected axis, leaving other axes and the config file untouched
    ''' until Save_Config is clicked. The pulse input and manual pulse input modes default to code
    ''' &amp;H2, which DisplayData shows as 4X, and the scaling ratio defaults to 1. OP_mode_320 is
    ''' reset as well, although DisplayData shows no control for it.
    ''' </summary>
    Private Sub Load_Default_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Load_Default.Click
        PLS_outmode_320(intChoiceAxisNo) = &H0
        PLS_iptmode_320(intChoiceAxisNo) = &H2
        CNT_src_320(intChoiceAxisNo) = &H0
        HOME_mode_320(intChoiceAxisNo) = &H0
        ORG_logic_320(intChoiceAxisNo) = &H0
        ORG_Latch_320(intChoiceAxisNo) = &H0
        EZ_logic_320(intChoiceAxisNo) = &H0
        SD_logic_320(intChoiceAxisNo) = &H0
        SD_Enable_320(intChoiceAxisNo) = &H0
        INP_logic_320(intChoiceAxisNo) = &H0
        INP_Enable_320(intChoiceAxisNo) = &H0
        ALM_logic_320(intChoiceAxisNo) = &H0
        ALM_mode_320(intChoiceAxisNo) = &H0
        MANU_iptmode_320(intChoiceAxisNo) = &H2
        OP_mode_320(intChoiceAxisNo) = &H0
        INT_factor_320(intChoiceAxisNo) = &H0
        SCALING_factor_ratio_320(intChoiceAxisNo) = 1
        DisplayData()
    End Sub
    ''' <summary>
    ''' Same sequence as Next_Card_Click, but it advances the selected axis, and the arrays are then
    ''' read at the new index.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
        NextCoiceAxisNo(CARDS_PCI_8132_Status)
        DisplayData()
        DisplayCardInfo()
    End Sub
    ''' <summary>
    ''' The interrupt check boxes have no change handlers, so this is the only place their state
    ''' reaches INT_factor_320. The mask is rebuilt from zero by adding one distinct bit per ticked
    ''' box. For example, ALM plus OMF gives 4 + 64 = 68, and adding RDY gives 68 + 8388608 =
    ''' 8388676, which DisplayData decodes back into the same three boxes.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        INT_factor_320(intChoiceAxisNo) = &H0
        If INT_Factor_ALM.CheckState = System.Windows.Forms.CheckState.Checked Then INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + &H4
        If INT_Factor_HMF.CheckState = System.Windows.Forms.CheckState.Checked Then INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + &H20
        If INT_Factor_IEL.CheckState = System.Windows.Forms.CheckState.Checked Then INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + &H1
        If INT_Factor_OMF.CheckState = System.Windows.Forms.CheckState.Checked Then INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + &H40
        If INT_Factor_RDY.CheckState = System.Windows.Forms.CheckState.Checked Then INT_factor_320(intChoiceAxisNo) = INT_factor_320(intChoiceAxisNo) + &H800000
        ' The in-memory mask has already been updated before this point, so a failed save still
        ' leaves the new value in the array. The exception text is shown instead of being raised
        ' further.
        Try
            Save_Config32()
            ' The message reports a file named 8132.cfg under WinDir.
            MsgBox("Save to " + WinDir + "\8132.cfg")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pattern shared by every radio handler below: it exits while the gate is down, and it acts
    ''' only for the radio that became checked. Without the Checked test, the radio being unchecked
    ''' in the same group would also raise CheckedChanged and overwrite the code. eventSender is
    ''' Object, and its Checked member is resolved late because Option Strict is Off.
    ''' </summary>
    Private Sub HM_ORG_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            HOME_mode_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' Home mode code 1, matching DisplayData's second case for HOME_mode_320.
    ''' </summary>
    Private Sub HM_ORG_IHS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG_IHS.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            HOME_mode_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    ''' <summary>
    ''' Home mode code 2, the last of the three codes DisplayData shows for HOME_mode_320.
    ''' </summary>
    Private Sub HM_ORG_ILS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG_ILS.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            HOME_mode_320(intChoiceAxisNo) = &H2
        End If
    End Sub

    ''' <summary>
    ''' INP_logic_320 uses 1 for the High radio and 0 for the Low radio, the same mapping
    ''' DisplayData reads back.
    ''' </summary>
    Private Sub INP_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Active_High.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            INP_logic_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub INP_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Active_Low.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            INP_logic_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' INP_Enable_320 uses 0 for Disable and 1 for Enable.
    ''' </summary>
    Private Sub INP_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Disable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            INP_Enable_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    Private Sub INP_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Enable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            INP_Enable_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    ''' <summary>
    ''' The IS radio pair writes EZ_logic_320, the same array DisplayData reads when setting
    ''' IS_Active_Low and IS_Active_High.
    ''' </summary>
    Private Sub IS_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IS_Active_High.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            EZ_logic_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub IS_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IS_Active_Low.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            EZ_logic_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' The manual pulse input codes run 0 to 3 for 1X, 2X, 4X and CW/CCW, so this radio stores 2,
    ''' the same value Load_Default assigns.
    ''' </summary>
    Private Sub MPIM_4X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_4X_AB_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            MANU_iptmode_320(intChoiceAxisNo) = &H2
        End If
    End Sub

    ''' <summary>
    ''' Code 1 for 2X manual pulse input.
    ''' </summary>
    Private Sub MPIM_2X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_2X_AB_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            MANU_iptmode_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    ''' <summary>
    ''' Code 0 for 1X manual pulse input.
    ''' </summary>
    Private Sub MPIM_1X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_1X_AB_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            MANU_iptmode_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' Code 3 for CW/CCW manual pulse input, the highest code DisplayData recognises for
    ''' MANU_iptmode_320.
    ''' </summary>
    Private Sub MPIM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_CWCCW_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            MANU_iptmode_320(intChoiceAxisNo) = &H3
        End If
    End Sub

    ''' <summary>
    ''' ORG_logic_320 uses 1 for the High radio and 0 for the Low radio.
    ''' </summary>
    Private Sub ORG_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Active_High.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ORG_logic_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub ORG_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Active_Low.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ORG_logic_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' ORG_Latch_320 uses 0 for the do-not-latch radio and 1 for the latch radio, matching
    ''' DisplayData.
    ''' </summary>
    Private Sub ORG_Donot_Latch_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Donot_Latch.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ORG_Latch_320(intChoiceAxisNo) = &H0 'DONT LATCH
        End If
    End Sub

    Private Sub ORG_Latch_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Latch.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ORG_Latch_320(intChoiceAxisNo) = &H1 '  LATCH
        End If
    End Sub


    ''' <summary>
    ''' The PIA radio pair writes CNT_src_320, with 0 for Disable and 1 for Enable, mirroring the
    ''' CNT_src_320 case in DisplayData.
    ''' </summary>
    Private Sub PIA_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIA_Disable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            CNT_src_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    Private Sub PIA_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIA_Enable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            CNT_src_320(intChoiceAxisNo) = &H1
        End If
    End Sub
    ''' <summary>
    ''' PLS_iptmode_320 uses codes 0 to 3 for 1X, 2X, 4X and CW/CCW. This radio stores 0.
    ''' </summary>
    Private Sub PIM_1X_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_1X_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_iptmode_320(intChoiceAxisNo) = &H0
        End If
    End Sub
    ''' <summary>
    ''' Code 1, shown by DisplayData as 2X.
    ''' </summary>
    Private Sub PIM_2X_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_2X_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_iptmode_320(intChoiceAxisNo) = &H1
        End If
    End Sub
    ''' <summary>
    ''' Code 2, shown by DisplayData as 4X and also the Load_Default value.
    ''' </summary>
    Private Sub PIM_4x_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_4x_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_iptmode_320(intChoiceAxisNo) = &H2
        End If
    End Sub
    Private Sub PIM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_CWCCW_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_iptmode_320(intChoiceAxisNo) = &H3 'CW/CCW Mode
        End If
    End Sub
    ''' <summary>
    ''' Pulse output mode uses two codes only: 1 here and 0 for the A/B phase radio.
    ''' </summary>
    Private Sub POM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POM_CWCCW_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_outmode_320(intChoiceAxisNo) = &H1 'CW/CCW Mode
        End If
    End Sub
    ''' <summary>
    ''' A right-click opens help text keyed by the control's own name. The gate check means help is
    ''' available only once Load has finished.
    ''' </summary>
    Private Sub POM_CWCCW_Mode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles POM_CWCCW_Mode.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("POM_CWCCW_Mode")
        End If
    End Sub

    Private Sub POMA_B_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POMA_B_Phase_Mode.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            PLS_outmode_320(intChoiceAxisNo) = &H0 'A/B phase
        End If
    End Sub

    ''' <summary>
    ''' Same help behaviour as the CW/CCW output radio, keyed by this control's name.
    ''' </summary>
    Private Sub POMA_B_Phase_Mode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles POMA_B_Phase_Mode.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("POMA_B_Phase_Mode")
        End If
    End Sub

    ''' <summary>
    ''' SD_logic_320 uses 1 for the High radio and 0 for the Low radio.
    ''' </summary>
    Private Sub SD_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Active_High.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            SD_logic_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub SD_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Active_Low.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            SD_logic_320(intChoiceAxisNo) = &H0
        End If
    End Sub


    ''' <summary>
    ''' SD_Enable_320 uses 0 for Disable and 1 for Enable.
    ''' </summary>
    Private Sub SD_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Disable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            SD_Enable_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    Private Sub SD_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Enable.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            SD_Enable_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    ''' <summary>
    ''' ALM_logic_320 uses 1 for the High radio and 0 for the Low radio.
    ''' </summary>
    Private Sub ALM_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Active_High.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ALM_logic_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub ALM_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Active_Low.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ALM_logic_320(intChoiceAxisNo) = &H0
        End If
    End Sub


    ''' <summary>
    ''' ALM_mode_320 uses 1 for decelerate-then-stop and 0 for immediate stop.
    ''' </summary>
    Private Sub ALM_Decel_Then_Stop_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Decel_Then_Stop.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ALM_mode_320(intChoiceAxisNo) = &H1
        End If
    End Sub

    Private Sub ALM_Immed_Stop_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Immed_Stop.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventSender.Checked Then
            ALM_mode_320(intChoiceAxisNo) = &H0
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so partial entries are filtered out. Text that is not numeric, or
    ''' that parses to zero, is ignored, and the array keeps its last accepted ratio. For example,
    ''' typing "0.5" passes through "0" and "0.", which both parse to zero and are skipped, before
    ''' "0.5" is stored. Negative numbers are not rejected.
    ''' </summary>
    Private Sub Scaling_Factor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Scaling_Factor.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        Dim scalingRatio As Double
        If IsNumeric(Scaling_Factor.Text) = False Then Exit Sub
        scalingRatio = CDbl(Scaling_Factor.Text)
        If scalingRatio = 0 Then Exit Sub
        SCALING_factor_ratio_320(intChoiceAxisNo) = scalingRatio

    End Sub


End Class
