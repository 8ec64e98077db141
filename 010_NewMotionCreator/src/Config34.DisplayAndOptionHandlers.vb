Option Strict Off
Option Explicit On
Partial Friend Class Config34
	Inherits System.Windows.Forms.Form
	
	Public Shared Property DefInstance() As Config34
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Config34()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Config34)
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
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		
		bolConfig34a = False
		DefInstance.IsInitializing = False
		Close()
		
	End Sub
	Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
		
		NextChoiceCardNo(CARDS_PCI_8134_Status)
		Call DisplayData()
		Call DisplayCardInfo()
		
	End Sub
	Private Sub Config34_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		
		Call DisplayData()
		
	End Sub
	
	Private Sub Config34_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call Load_Config34()
		
		Call DisplayData()
		DefInstance.IsInitializing = True
		
	End Sub
	Private Sub DisplayData()
		
		Dim intFactorX As Integer
		
		
		Configurate_Card_Label.Text = "Card N0 : Card " & Str(intChoiceCardNo)
		Configurate_Axis_Label.Text = "Axis N0 : Axis " & Str(intChoiceAxisNo)
		
		
		
		
		Select Case PLS_outmode_340(intChoiceAxisNo)
			Case 0 'CW/CCW
				POM_CWCCW_Mode.Checked = False
				POMA_B_Phase_Mode.Checked = True
			Case 1 ' Phase-A/B
				POM_CWCCW_Mode.Checked = True
				POMA_B_Phase_Mode.Checked = False
		End Select
		
		
		
		Select Case PLS_iptmode_340(intChoiceAxisNo)
			Case 0 ' 1X AB - PHASE
				PIM_1X_Phase_Mode.Checked = True
				PIM_2X_Phase_Mode.Checked = False
				PIM_4x_Phase_Mode.Checked = False
				PIM_CWCCW_Mode.Checked = False
			Case 1 ' 2X AB PHASE
				PIM_1X_Phase_Mode.Checked = False
				PIM_2X_Phase_Mode.Checked = True
				PIM_4x_Phase_Mode.Checked = False
				PIM_CWCCW_Mode.Checked = False
			Case 2 ' 4X AB PHASE
				PIM_1X_Phase_Mode.Checked = False
				PIM_2X_Phase_Mode.Checked = False
				PIM_4x_Phase_Mode.Checked = True
				PIM_CWCCW_Mode.Checked = False
			Case 3 ' CW/CCW
				PIM_1X_Phase_Mode.Checked = False
				PIM_2X_Phase_Mode.Checked = False
				PIM_4x_Phase_Mode.Checked = False
				PIM_CWCCW_Mode.Checked = True
		End Select
		
		
		
		
		Select Case CNT_src_340(intChoiceAxisNo)
			Case 0
				PIA_Disable.Checked = True
				PIA_Enable.Checked = False
			Case 1
				PIA_Disable.Checked = False
				PIA_Enable.Checked = True
		End Select
		
		
		Select Case HOME_mode_340(intChoiceAxisNo)
			Case 0 ' HM_STOP_AT_ORG
				HM_ORG.Checked = True
				HM_ORG_IHS.Checked = False
				HM_ORG_ILS.Checked = False
			Case 1 ' HM_STOP_AT_ORG_and_INDEX
				HM_ORG.Checked = False
				HM_ORG_IHS.Checked = True
				HM_ORG_ILS.Checked = False
			Case 2 ' HM_STOP_AT_ORG_with_out_INDEX
				HM_ORG.Checked = False
				HM_ORG_IHS.Checked = False
				HM_ORG_ILS.Checked = True
		End Select
		
		
		Select Case ORG_logic_340(intChoiceAxisNo)
			Case 0 ' ORG AL
				ORG_Active_Low.Checked = True
				ORG_Active_High.Checked = False
			Case 1 ' ORG AH
				ORG_Active_Low.Checked = False
				ORG_Active_High.Checked = True
		End Select
		
		Select Case ORG_Latch_340(intChoiceAxisNo)
			Case 0 ' ORG_Not_Latch
				ORG_Donot_Latch.Checked = True
				ORG_Latch.Checked = False
			Case 1 ' ORG_Latch
				ORG_Donot_Latch.Checked = False
				ORG_Latch.Checked = True
		End Select
		
		Select Case EZ_logic_340(intChoiceAxisNo)
			Case 0 ' EZ_IS AL
				IS_Active_Low.Checked = True
				IS_Active_High.Checked = False
			Case 1 ' EZ_IS AH
				IS_Active_Low.Checked = False
				IS_Active_High.Checked = True
		End Select
		
		Select Case SD_logic_340(intChoiceAxisNo)
			Case 0 ' SD_AL
				SD_Active_Low.Checked = True
				SD_Active_High.Checked = False
			Case 1 ' SD_AH
				SD_Active_Low.Checked = False
				SD_Active_High.Checked = True
		End Select
		
		
		Select Case SD_Enable_340(intChoiceAxisNo)
			Case 0 ' SD_Disable
				SD_Disable.Checked = True
				SD_Enable.Checked = False
			Case 1 ' SD_Enable
				SD_Disable.Checked = False
				SD_Enable.Checked = True
		End Select
		
		
		Select Case INP_logic_340(intChoiceAxisNo)
			Case 0 ' INP_AL
				INP_Active_Low.Checked = True
				INP_Active_High.Checked = False
			Case 1 ' INP_AH
				INP_Active_Low.Checked = False
				INP_Active_High.Checked = True
		End Select
		
		
		Select Case INP_Enable_340(intChoiceAxisNo)
			Case 0 ' INP_Disable
				INP_Disable.Checked = True
				INP_Enable.Checked = False
			Case 1 ' INP_Enable
				INP_Disable.Checked = False
				INP_Enable.Checked = True
		End Select
		
		Select Case ALM_logic_340(intChoiceAxisNo)
			Case 0 ' ALM_AL
				ALM_Active_Low.Checked = True
				ALM_Active_High.Checked = False
			Case 1 ' ALM_AH
				ALM_Active_Low.Checked = False
				ALM_Active_High.Checked = True
		End Select
		
		
		Select Case ALM_mode_340(intChoiceAxisNo)
			Case 0 ' ALM_IMMI
				ALM_Immed_Stop.Checked = True
				ALM_Decel_Then_Stop.Checked = False
			Case 1 ' ALM_DEGS
				ALM_Immed_Stop.Checked = False
				ALM_Decel_Then_Stop.Checked = True
		End Select
		
		
		Select Case MANU_iptmode_340(intChoiceAxisNo)
			Case 0 ' 1X AB - PHASE
				MPIM_1X_AB_Phase_Mode.Checked = True
				MPIM_2X_AB_Phase_Mode.Checked = False
				MPIM_4X_AB_Phase_Mode.Checked = False
				MPIM_CWCCW_Mode.Checked = False
			Case 1 ' 2X AB PHASE
				MPIM_1X_AB_Phase_Mode.Checked = False
				MPIM_2X_AB_Phase_Mode.Checked = True
				MPIM_4X_AB_Phase_Mode.Checked = False
				MPIM_CWCCW_Mode.Checked = False
			Case 2 ' 4X AB PHASE
				MPIM_1X_AB_Phase_Mode.Checked = False
				MPIM_2X_AB_Phase_Mode.Checked = False
				MPIM_4X_AB_Phase_Mode.Checked = True
				MPIM_CWCCW_Mode.Checked = False
			Case 3 ' CW/CCW
				MPIM_1X_AB_Phase_Mode.Checked = False
				MPIM_2X_AB_Phase_Mode.Checked = False
				MPIM_4X_AB_Phase_Mode.Checked = False
				MPIM_CWCCW_Mode.Checked = True
		End Select
		
		
		
		
		'UPGRADE_WARNING: Couldn't resolve default property of object intFactorX. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		intFactorX = INT_factor_340(intChoiceAxisNo)
		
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
		
		Scaling_Factor.Text = Str(SCALING_factor_ratio_340(intChoiceAxisNo))
		
	End Sub
	
	
	
	Private Sub Load_Default_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Load_Default.Click
		
		
		PLS_outmode_340(intChoiceAxisNo) = 0
		PLS_iptmode_340(intChoiceAxisNo) = 2
		CNT_src_340(intChoiceAxisNo) = 0
		HOME_mode_340(intChoiceAxisNo) = 0
		ORG_logic_340(intChoiceAxisNo) = 0
		ORG_Latch_340(intChoiceAxisNo) = 0
		EZ_logic_340(intChoiceAxisNo) = 0
		SD_logic_340(intChoiceAxisNo) = 0
		SD_Enable_340(intChoiceAxisNo) = 0
		INP_logic_340(intChoiceAxisNo) = 0
		INP_Enable_340(intChoiceAxisNo) = 0
		ALM_logic_340(intChoiceAxisNo) = 0
		ALM_mode_340(intChoiceAxisNo) = 0
		MANU_iptmode_340(intChoiceAxisNo) = 2
		OP_mode_340(intChoiceAxisNo) = 0
		INT_factor_340(intChoiceAxisNo) = 0
		SCALING_factor_ratio_340(intChoiceAxisNo) = 1
		Call DisplayData()
		
	End Sub
	
	Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
		
		NextCoiceAxisNo(CARDS_PCI_8134_Status)
		Call DisplayData()
		Call DisplayCardInfo()
		
	End Sub
	
	Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
		
		INT_factor_340(intChoiceAxisNo) = 0
		If INT_Factor_ALM.CheckState = System.Windows.Forms.CheckState.Checked Then
			INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 4
		End If
		If INT_Factor_HMF.CheckState = System.Windows.Forms.CheckState.Checked Then
			INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 32
		End If
		If INT_Factor_IEL.CheckState = System.Windows.Forms.CheckState.Checked Then
			INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 1
		End If
		If INT_Factor_OMF.CheckState = System.Windows.Forms.CheckState.Checked Then
			INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 64
		End If
		If INT_Factor_RDY.CheckState = System.Windows.Forms.CheckState.Checked Then
			INT_factor_340(intChoiceAxisNo) = INT_factor_340(intChoiceAxisNo) + 8388608
		End If
		
		Try
			Save_Config34()
			MsgBox("Save to " & WinDir & "\8134.cfg")
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
		
	End Sub
	Private Sub HM_ORG_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' HM_STOP_AT_ORG
			HOME_mode_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub HM_ORG_IHS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG_IHS.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' HM_STOP_AT_ORG_and_INDEX
			HOME_mode_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub HM_ORG_ILS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HM_ORG_ILS.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' HM_STOP_AT_ORG_with_out_INDEX
			HOME_mode_340(intChoiceAxisNo) = 2
		End If
	End Sub
	Private Sub INP_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Active_High.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'INP_AH
			INP_logic_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub INP_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Active_Low.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'INP_AL
			INP_logic_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub INP_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Disable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'INP_DISABLE
			INP_Enable_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub INP_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INP_Enable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'INP_ENABLE
			INP_Enable_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub IS_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IS_Active_High.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'EZ_AH
			EZ_logic_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub IS_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IS_Active_Low.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'EZ_AL
			EZ_logic_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub MPIM_4X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_4X_AB_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 4X AB PHASE
			MANU_iptmode_340(intChoiceAxisNo) = 2
		End If
	End Sub
	Private Sub MPIM_2X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_2X_AB_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 2X AB PHASE
			MANU_iptmode_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub MPIM_1X_AB_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_1X_AB_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 1X AB - PHASE
			MANU_iptmode_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub MPIM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MPIM_CWCCW_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' CW/CCW
			MANU_iptmode_340(intChoiceAxisNo) = 3
		End If
	End Sub
	Private Sub ORG_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Active_High.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ORG AH
			ORG_logic_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub ORG_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Active_Low.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ORG AL
			ORG_logic_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub ORG_Donot_Latch_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Donot_Latch.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ORG_Not_Latch
			ORG_Latch_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub ORG_Latch_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ORG_Latch.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ORG_Latch
			ORG_Latch_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub PIA_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIA_Disable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'PIA_Disable
			CNT_src_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub PIA_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIA_Enable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			'PIA_Enable
			CNT_src_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub PIM_1X_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_1X_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 1X AB - PHASE
			PLS_iptmode_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub PIM_2X_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_2X_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 2X AB PHASE
			PLS_iptmode_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub PIM_4x_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_4x_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' 4X AB PHASE
			PLS_iptmode_340(intChoiceAxisNo) = 2
		End If
	End Sub
	Private Sub PIM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PIM_CWCCW_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' CW/CCW
			PLS_iptmode_340(intChoiceAxisNo) = 3
		End If
	End Sub
	Private Sub POM_CWCCW_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POM_CWCCW_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' DIR/PULSE
			PLS_outmode_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub POMA_B_Phase_Mode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POMA_B_Phase_Mode.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' CW/CCW
			PLS_outmode_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub SD_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Active_High.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' SD_AH
			SD_logic_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub SD_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Active_Low.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' SD_AL
			SD_logic_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub SD_Disable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Disable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' SD_Disable
			SD_Enable_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub SD_Enable_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SD_Enable.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' SD_Enable
			SD_Enable_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub ALM_Active_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Active_High.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ALM_AH
			ALM_logic_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub ALM_Active_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Active_Low.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ALM_AL
			ALM_logic_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub ALM_Decel_Then_Stop_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Decel_Then_Stop.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ALM_DEGS
			ALM_mode_340(intChoiceAxisNo) = 1
		End If
	End Sub
	Private Sub ALM_Immed_Stop_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ALM_Immed_Stop.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If eventSender.Checked Then
			' ALM_IMMI
			ALM_mode_340(intChoiceAxisNo) = 0
		End If
	End Sub
	Private Sub Scaling_Factor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Scaling_Factor.TextChanged
		
		Dim scalingRatio As Double
		
		If Not DefInstance.IsInitializing Then Exit Sub
		If Not IsNumeric(Scaling_Factor.Text) Then Exit Sub
		
		scalingRatio = CDbl(Scaling_Factor.Text)
		If scalingRatio = 0 Then Exit Sub
		
		SCALING_factor_ratio_340(intChoiceAxisNo) = scalingRatio
		
	End Sub
End Class
