Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports BelbeLia
Imports DBGRAPHLib
Imports System
Imports System.Math

Partial Friend Class Operate58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Writes the program and version entries, then every setting of each present card's eight
	''' axes, to two INI files under WinDir.
	''' </summary>
	Public Sub Save_Config58()
		Dim Data As String
		Dim VerNo, DrvNo As Integer
		Dim Dll_Version As Integer
        Dim SectionName, ItemName As String
        Dim ic, ir As Integer
		Dim lRet As Long
		Dim Oldcursor As System.Windows.Forms.Cursor
		Oldcursor = Me.Cursor
		' Every value is a separate profile write: 29 keys per axis in the first file and 22 in
		' the second, for eight axes per card. The wait cursor covers that time.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '0f:Save Configuration For 8158 new method
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		DesFile = WinDir & "\8158.ini"

		B_8158_get_version(intChoiceCardNo, DrvNo, VerNo, Dll_Version)
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		' MOTIONCREATOR version
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		SectionName = "System"
		ItemName = "MOTIONCREATOR_Ver"
		' MOTIONCREATOR_Ver is written as it stands, while the driver and DLL numbers are
		' converted with CStr first.
		lRet = WritePrivateProfileString(SectionName, ItemName, MOTIONCREATOR_Ver, DesFile)
		SectionName = "System"
		ItemName = "DRVIER_Ver"
		' DRVIER_Ver holds VerNo, and the key is written with exactly this spelling.
		Data = CStr(VerNo)
		lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
		SectionName = "System"
		ItemName = "DLL_Ver"
		Data = CStr(Dll_Version)
		lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		'Firmware version
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		For ic = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(ic) = True Then
                ' The CardN section only receives FIRMWARE_Ver. Every per-axis value goes into the
                ' AxisN sections.
                SectionName = "Card" & CStr(ic)
                B_8158_get_version(ic, DrvNo, VerNo, Dll_Version)
                Data = CStr(DrvNo)
                ItemName = "FIRMWARE_Ver"
                ' The value stored under FIRMWARE_Ver is DrvNo from this card's own version call.
                lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                ' Card ic owns the global axis numbers 8*ic to 8*ic+7, so card 2 writes sections
                ' Axis16 to Axis23. Only cards whose status is True are written. Entries already
                ' in the file for other cards stay as they were.
                For ir = 8 * ic To 8 * ic + 7
                    ItemName = "Axis" & CStr(ir)
                    Data = CStr(alm_logic(ir))
                    SectionName = "ALM_logic"
                    ' The axis name goes in as the section and the setting name as the key,
                    ' despite the variable names. So each axis gets its own [AxisN] section with
                    ' one key per setting.
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(alm_mode(ir))
                    SectionName = "ALM_Mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(inp_enable(ir))
                    SectionName = "INP_Enable"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(inp_logic(ir))
                    SectionName = "INP_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(LIMIT_Logic(ir))
                    SectionName = "LIMIT_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(pcs_logic(ir))
                    SectionName = "PCS_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(ltc_logic(ir))
                    SectionName = "LTC_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(erc_logic(ir))
                    SectionName = "ERC_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(ERC_Pulse_Width(ir))
                    SectionName = "ERC_Pulse_Width"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(erc_mode(ir))
                    SectionName = "ERC_Mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(PLS_Iptmode(ir))
                    SectionName = "PLS_Iptmode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(PLS_logic(ir))
                    SectionName = "PLS_logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(PLS_outmode(ir))
                    SectionName = "PLS_outmode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(move_ratio(ir))
                    SectionName = "Move_Ratio"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(ltc_src(ir))
                    SectionName = "LTC_Src"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Feedback_Src(ir))
                    SectionName = "Feedback_Src"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Home_mode(ir))
                    SectionName = "Home_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(org_logic(ir))
                    SectionName = "ORG_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(ez_logic(ir))
                    SectionName = "EZ_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)

                    Data = CStr(ez_count(ir))
                    SectionName = "EZ_Count"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(ERC_Out(ir))
                    SectionName = "ERC_Out"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(PLUS_Limit(ir))
                    SectionName = "PLUS_Limit"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(NEG_Limit(ir))
                    SectionName = "NEG_Limit"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(FA_Speed(ir))
                    SectionName = "FA_Speed"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(sd_mode(ir))
                    SectionName = "SD_Mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(sd_logic(ir))
                    SectionName = "SD_Logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(sd_latch(ir))
                    SectionName = "SD_Latch"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(SVON_logic(ir))
                    SectionName = "SVON_logic"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Limit_mode(ir))
                    SectionName = "Limit_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                Next ir
			End If
		Next ic
        ' The second pass writes 8158MC.ini with the same [AxisN] layout and the same card-to-axis
        ' rule. This file gets no CardN or System entries.
        DesFile = WinDir & "\8158MC.ini"
		For ic = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(ic) = True Then
                SectionName = "Card" & CStr(ic)
				For ir = 8 * ic To 8 * ic + 7
					ItemName = "Axis" & CStr(ir)
					Data = CStr(int_factor(ir))
					SectionName = "int_factor"
					lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Soft_Limit_enable(ir))
                    SectionName = "Soft_Limit_enable"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Soft_Limit_mode(ir))
                    SectionName = "Soft_Limit_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(sd_enable(ir))
                    SectionName = "sd_enable"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Speed_range(ir))
                    SectionName = "Speed_range"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Fix_speed_flag(ir))
                    SectionName = "Fix_speed_flag"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_profile(ir))
                    SectionName = "Single_axis_move_profile"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_mode(ir))
                    SectionName = "Single_axis_move_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_repeat_mode(ir))
                    SectionName = "Single_axis_move_repeat_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_position_abs1(ir))
                    SectionName = "Single_axis_move_position_abs1"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_position_abs2(ir))
                    SectionName = "Single_axis_move_position_abs2"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_position_rel(ir))
                    SectionName = " Single_axis_move_position_rel"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_min(ir))
                    SectionName = "Single_axis_move_speed_min"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_max(ir))
                    SectionName = "Single_axis_move_speed_max"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_time_acc(ir))
                    SectionName = "Single_axis_move_time_acc"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_time_dec(ir))
                    SectionName = "Single_axis_move_time_dec"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsacc(ir))
                    SectionName = "Single_axis_move_s_vsacc"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsdec(ir))
                    SectionName = "Single_axis_move_s_vsdec"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Single_axis_move_delay(ir))
                    SectionName = "Single_axis_move_delay"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Manual_Pulser_move_input_mode(ir))
                    SectionName = "Manual_Pulser_move_input_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    Data = CStr(Manual_Pulser_move_input_inverse(ir))
                    SectionName = "Manual_Pulser_move_input_inverse"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                    ' Home_mode is stored in both files, so the two copies agree only as of the
                    ' last save.
                    Data = CStr(Home_mode(ir))
                    SectionName = "Home_mode"
                    lRet = WritePrivateProfileString(ItemName, SectionName, Data, DesFile)
                Next ir
			End If
		Next ic
		' Puts back the cursor captured on entry.
		Me.Cursor = Oldcursor
	End Sub
	''' <summary>
	''' Loads the mode, radio choices and move fields for intChoiceAxisNo into the controls. As a
	''' side effect it can rewrite Single_axis_move_mode from the button states.
	''' </summary>
	Private Sub DisplayData()
		Dim FwdKey As Boolean
		Dim HmKey As Boolean
		Dim JgfKey As Boolean
		Dim BwdKey As Boolean
		Dim PTPKey As Boolean

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)

		'set state of group for READ
		Select Case Single_axis_move_mode(intChoiceAxisNo)
			' The button index is 4 minus the mode, so mode 4 selects index 0 and mode 0 selects
			' index 4. A mode outside 0 to 4 matches no case and leaves DBoolean1 as it was.
			Case 4
				DBoolean1.SetState(0, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				'set back color for select
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

			Case 3
                DBoolean1.SetState(1, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

			Case 2
                DBoolean1.SetState(2, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

			Case 1
                DBoolean1.SetState(3, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

			Case 0
                DBoolean1.SetState(4, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)
		End Select

		'set mode for WRITE
		HmKey = CBool(DBoolean1.GetState(0))
		FwdKey = CBool(DBoolean1.GetState(1))
		BwdKey = CBool(DBoolean1.GetState(2))
		JgfKey = CBool(DBoolean1.GetState(3))
		PTPKey = CBool(DBoolean1.GetState(4))

		' The mode is read back from the buttons and stored again: button index k gives mode 4
		' minus k. A branch matches only when exactly one button is lit. With none or several lit,
		' the mode and the button captions are left unchanged.
		If HmKey = True And FwdKey = False And BwdKey = False And JgfKey = False And PTPKey = False Then
			Play_Key2.Text = "Home Move"
			Play_Key1.Text = "Home Move"
			Single_axis_move_mode(intChoiceAxisNo) = 4
			' CMD_Speed_Profile ends enabled only for modes 0 and 1.
			CMD_Speed_Profile.Enabled = False
		ElseIf HmKey = False And FwdKey = True And BwdKey = False And JgfKey = False And PTPKey = False Then
			' This branch leaves the Play_Key captions with whatever text they had before.
			Single_axis_move_mode(intChoiceAxisNo) = 3                  'use pulser to move
			CMD_Speed_Profile.Enabled = False
		ElseIf HmKey = False And FwdKey = False And BwdKey = True And JgfKey = False And PTPKey = False Then
			Single_axis_move_mode(intChoiceAxisNo) = 2
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			CMD_Speed_Profile.Enabled = False
		ElseIf HmKey = False And FwdKey = False And BwdKey = False And JgfKey = True And PTPKey = False Then
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			Single_axis_move_mode(intChoiceAxisNo) = 1
			CMD_Speed_Profile.Enabled = True
		ElseIf HmKey = False And FwdKey = False And BwdKey = False And JgfKey = False And PTPKey = True Then
			Play_Key2.Text = "Move to Position2"
			Play_Key1.Text = "Move to Position1"
			Single_axis_move_mode(intChoiceAxisNo) = 0
			CMD_Speed_Profile.Enabled = True
		End If

		' Both groups end in control mode, so the mode can be picked on these buttons.
		DBoolean2.ControlMode = enumCtrlMode.dbControl
		DBoolean1.ControlMode = enumCtrlMode.dbControl
		' An OLE colour is R + 256*G + 65536*B, so the back colour is RGB(128,128,255) and the top
		' colour is RGB(192,192,255).
		DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
		DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)
		DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
		DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

		' Any nonzero stored value checks the _1 button and only 0 checks _0, so exactly one
		' button of each pair is on.
		grp_Single_axis_move_repeat_mode_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0
		grp_Single_axis_move_repeat_mode_0.Checked = Not (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)
		grp_Single_axis_move_profile_1.Checked = Single_axis_move_profile(intChoiceAxisNo) <> 0
		grp_Single_axis_move_profile_0.Checked = Not (Single_axis_move_profile(intChoiceAxisNo) <> 0)
		grp_SVON_logic_1.Checked = SVON_logic(intChoiceAxisNo) <> 0
		grp_SVON_logic_0.Checked = Not (SVON_logic(intChoiceAxisNo) <> 0)
		' Str adds a leading space to non-negative numbers, so 5 shows as " 5". IsNumeric still
		' accepts that text when the TextChanged handler runs.
		Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
		Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))
		Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))
		Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
		Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
		T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
		T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))
		' The delay is stored at 1000 times the shown value, so a stored 1500 shows as 1.5.
		Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)
		Set_FA_Speed.Text = FA_Speed(intChoiceAxisNo)

		' Profile 0 only disables the S fields. Their stored values are still shown and are still
		' saved.
		If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
			S_Acceleration.Enabled = False
			S_Deceleration.Enabled = False
		Else
			S_Acceleration.Enabled = True
			S_Deceleration.Enabled = True
		End If

		DBoolean2.SetState(0, 0)
		DBoolean2.SetState(1, 0)
		Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
		Operate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
	End Sub
    ''' <summary>
    ''' Each move field uses this same pattern. Numeric text is stored as a Double for
    ''' intChoiceAxisNo, and any other text is replaced by the stored value.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If Not DefInstance.IsInitializing Then Return
        ' Any runtime error in the rest of the handler, not only a bad number, ends in this same
        ' message.
        On Error GoTo L0
        ' With para_flag at 1 the text stays in the box and the array keeps its old value.
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Empty or partial text such as "" or "-" is not numeric, so the box snaps back to the
        ' stored value at once. That reassignment raises TextChanged again, which then stores the
        ' same value and stops.
        If IsNumeric(Position1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            Position1.Text = Single_axis_move_position_abs1(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Position2.Text) Then
            Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)
        Else
            Position2.Text = Single_axis_move_position_abs2(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Distance.Text) Then
            Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            Distance.Text = Single_axis_move_position_rel(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Start_Velocity.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)
        Else
            Start_Velocity.Text = Single_axis_move_speed_min(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Maximum_Velocity.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)
        Else
            Maximum_Velocity.Text = Single_axis_move_speed_max(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Acceleration.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)
        Else
            T_Acceleration.Text = Single_axis_move_time_acc(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Deceleration.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)
        Else
            T_Deceleration.Text = Single_axis_move_time_dec(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(S_Acceleration.Text) Then
            Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)
        Else
            S_Acceleration.Text = Single_axis_move_s_vsacc(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(S_Deceleration.Text) Then
            Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)
        Else
            S_Deceleration.Text = Single_axis_move_s_vsdec(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Move_Delay.Text) Then
            ' Entering 0.25 stores 250. The revert branch divides by 1000 again, so the box keeps
            ' the same scale.
            Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000
        Else
            Move_Delay.Text = Single_axis_move_delay(intChoiceAxisNo) / 1000
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub

End Class
