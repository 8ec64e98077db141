' Saves the per-axis motion settings kept in shared arrays to two INI files, and shows or edits
' the selected axis's single-axis move parameters on this form. Save_Config58 writes version data
' and one [AxisN] section per axis of each card whose status flag is set, first into 8158.ini and
' then into 8158MC.ini, both under WinDir. DisplayData copies the array entries for
' intChoiceAxisNo into the mode buttons and text boxes, then reads the buttons back to settle
' Single_axis_move_mode and the move button captions. The TextChanged handlers work the other way,
' parsing each box back into the same array slot. Those arrays are therefore the state that the
' file writer and the form share, so intChoiceAxisNo must be set before DisplayData runs.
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
	''' Writes the in-memory arrays as they stand. Only the version numbers are fetched from the
	''' card here. WritePrivateProfileString creates the file and section when needed and replaces
	''' an existing key's value, so saving twice still leaves one entry per key.
	''' </summary>
	Public Sub Save_Config58()
		Dim Data As String
		Dim Driver_Version, Firmware_Version As Integer
		Dim Dll_Version As Integer
        Dim SectionName, ItemName As String
        Dim ic, ir As Integer
		Dim lRet As Long
		Dim Oldcursor As System.Windows.Forms.Cursor
		' The wait cursor is shown for the whole save, and the cursor kept here is put back at the
		' end.
		Oldcursor = Me.Cursor
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '0f:Save Configuration For 8158 new method
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		DesFile = WinDir & "\8158.ini"

		' The [System] driver and DLL versions are the values these variables hold after this call
		' for the currently chosen card. The firmware version from this call is not written; each
		' card's firmware is fetched again inside the loop.
		B_8158_get_version(intChoiceCardNo, Firmware_Version, Driver_Version, Dll_Version)
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		' MOTIONCREATOR version
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		SectionName = "System"
		ItemName = "MOTIONCREATOR_Ver"
		' MOTIONCREATOR_Ver is passed as it is, with no conversion, as the value of the [System]
		' key.
		lRet = WritePrivateProfileString(SectionName, ItemName, MOTIONCREATOR_Ver, DesFile)
		SectionName = "System"
		ItemName = "DRVIER_Ver"
		' DRVIER_Ver holds Driver_Version, and the key is written with exactly this spelling.
		Data = CStr(Driver_Version)
		lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
		SectionName = "System"
		ItemName = "DLL_Ver"
		Data = CStr(Dll_Version)
		lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		'Firmware version
		'/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		For ic = 0 To MAX_CARDS_PCI_8158 - 1
			' Only cards flagged True get sections. Nothing is deleted, so the file keeps the
			' sections that an earlier save wrote for a card that is now absent.
			If CARDS_PCI_8158_Status(ic) = True Then
                ' The [CardN] section holds only the firmware version; every other setting is
                ' stored per axis.
                SectionName = "Card" & CStr(ic)
                ' This call also overwrites Driver_Version and Dll_Version, but [System] has
                ' already been written, so the file is unaffected.
                B_8158_get_version(ic, Firmware_Version, Driver_Version, Dll_Version)
                Data = CStr(Firmware_Version)
                ItemName = "FIRMWARE_Ver"
                ' The value stored under FIRMWARE_Ver is Firmware_Version from this card's own version
                ' call.
                lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                ' Each card owns eight consecutive axis indices. For example, card 2 covers ir =
                ' 16 to 23 and writes [Axis16] to [Axis23]. The per-axis arrays must hold at least
                ' 8 * MAX_CARDS_PCI_8158 entries.
                For ir = 8 * ic To 8 * ic + 7
                    SectionName = "Axis" & CStr(ir)
                    ' CStr turns each setting into text, so any code that reads these keys back
                    ' must parse them again.
                    Data = CStr(alm_logic(ir))
                    ItemName = "ALM_logic"
                    ' The axis name goes in as the section and the setting name as the key, so
                    ' each axis gets its own [AxisN] section with one key per setting.
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(alm_mode(ir))
                    ItemName = "ALM_Mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(inp_enable(ir))
                    ItemName = "INP_Enable"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(inp_logic(ir))
                    ItemName = "INP_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(LIMIT_Logic(ir))
                    ItemName = "LIMIT_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(pcs_logic(ir))
                    ItemName = "PCS_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(ltc_logic(ir))
                    ItemName = "LTC_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(erc_logic(ir))
                    ItemName = "ERC_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(ERC_Pulse_Width(ir))
                    ItemName = "ERC_Pulse_Width"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(erc_mode(ir))
                    ItemName = "ERC_Mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(PLS_Iptmode(ir))
                    ItemName = "PLS_Iptmode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(PLS_logic(ir))
                    ItemName = "PLS_logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(PLS_outmode(ir))
                    ItemName = "PLS_outmode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' CStr formats fractional values with the current culture's decimal separator,
                    ' so a file written under one regional setting may not parse under another.
                    Data = CStr(move_ratio(ir))
                    ItemName = "Move_Ratio"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(ltc_src(ir))
                    ItemName = "LTC_Src"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Feedback_Src(ir))
                    ItemName = "Feedback_Src"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Home_mode(ir))
                    ItemName = "Home_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(org_logic(ir))
                    ItemName = "ORG_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(ez_logic(ir))
                    ItemName = "EZ_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)

                    Data = CStr(ez_count(ir))
                    ItemName = "EZ_Count"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(ERC_Out(ir))
                    ItemName = "ERC_Out"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(PLUS_Limit(ir))
                    ItemName = "PLUS_Limit"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(NEG_Limit(ir))
                    ItemName = "NEG_Limit"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' This is the same FA_Speed entry that DisplayData puts into the Set_FA_Speed
                    ' box.
                    Data = CStr(FA_Speed(ir))
                    ItemName = "FA_Speed"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(sd_mode(ir))
                    ItemName = "SD_Mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(sd_logic(ir))
                    ItemName = "SD_Logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(sd_latch(ir))
                    ItemName = "SD_Latch"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' SVON_logic is also shown on the form through the grp_SVON_logic radio pair,
                    ' where any nonzero value counts as 1.
                    Data = CStr(SVON_logic(ir))
                    ItemName = "SVON_logic"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Limit_mode(ir))
                    ItemName = "Limit_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                Next ir
			End If
		Next ic
        ' The second file uses the same card filter and the same eight-axes-per-card numbering. It
        ' holds the move parameters that this form edits.
        DesFile = WinDir & "\8158MC.ini"
		For ic = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(ic) = True Then
                SectionName = "Card" & CStr(ic)
				For ir = 8 * ic To 8 * ic + 7
					SectionName = "Axis" & CStr(ir)
					' As in the first file, the axis name is the section, so [Axis9] in 8158MC.ini
					' belongs to card 1, axis slot 1.
					Data = CStr(int_factor(ir))
					ItemName = "int_factor"
					lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Soft_Limit_enable(ir))
                    ItemName = "Soft_Limit_enable"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Soft_Limit_mode(ir))
                    ItemName = "Soft_Limit_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(sd_enable(ir))
                    ItemName = "sd_enable"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Speed_range(ir))
                    ItemName = "Speed_range"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Fix_speed_flag(ir))
                    ItemName = "Fix_speed_flag"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' The profile, mode and repeat values are stored exactly as DisplayData and
                    ' the radio pairs leave them. For example, a mode of 4 means the home button
                    ' was selected.
                    Data = CStr(Single_axis_move_profile(ir))
                    ItemName = "Single_axis_move_profile"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_mode(ir))
                    ItemName = "Single_axis_move_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_repeat_mode(ir))
                    ItemName = "Single_axis_move_repeat_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' The positions and speeds are the Double values that the TextChanged handlers
                    ' parsed from the form.
                    Data = CStr(Single_axis_move_position_abs1(ir))
                    ItemName = "Single_axis_move_position_abs1"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_position_abs2(ir))
                    ItemName = "Single_axis_move_position_abs2"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_position_rel(ir))
                    ItemName = " Single_axis_move_position_rel"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_min(ir))
                    ItemName = "Single_axis_move_speed_min"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_speed_max(ir))
                    ItemName = "Single_axis_move_speed_max"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_time_acc(ir))
                    ItemName = "Single_axis_move_time_acc"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_time_dec(ir))
                    ItemName = "Single_axis_move_time_dec"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsacc(ir))
                    ItemName = "Single_axis_move_s_vsacc"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Single_axis_move_s_vsdec(ir))
                    ItemName = "Single_axis_move_s_vsdec"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' The delay is written as stored, which is 1000 times what the Move_Delay box
                    ' shows. A box value of 1.5 is saved as 1500.
                    Data = CStr(Single_axis_move_delay(ir))
                    ItemName = "Single_axis_move_delay"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Manual_Pulser_move_input_mode(ir))
                    ItemName = "Manual_Pulser_move_input_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    Data = CStr(Manual_Pulser_move_input_inverse(ir))
                    ItemName = "Manual_Pulser_move_input_inverse"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                    ' Home_mode is written to both files under the same key name, so both copies
                    ' hold the same value after a save.
                    Data = CStr(Home_mode(ir))
                    ItemName = "Home_mode"
                    lRet = WritePrivateProfileString(SectionName, ItemName, Data, DesFile)
                Next ir
			End If
		Next ic
		' This restores the cursor that was saved on entry.
		Me.Cursor = Oldcursor
	End Sub
	''' <summary>
	''' Syncs the form with the arrays for intChoiceAxisNo. It first lights the mode button that
	''' matches Single_axis_move_mode, then reads all five buttons back, and the reading can rewrite
	''' the mode and the captions. After that it fills the radio pairs and text boxes.
	''' </summary>
	Private Sub DisplayData()
		Dim pulserOn As Boolean
		Dim homeOn As Boolean
		Dim relativeOn As Boolean
		Dim velocityOn As Boolean
		Dim absoluteOn As Boolean

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)

		'set state of group for READ
		Select Case Single_axis_move_mode(intChoiceAxisNo)
			' The button index is 4 minus the mode, so mode 4 lights button 0 and mode 0 lights
			' button 4. A state of -1 is VB True. A mode outside 0 to 4 matches no case, and the
			' buttons keep their earlier states.
			Case 4
				DBoolean1.SetState(0, -1)
				DBoolean2.ControlMode = enumCtrlMode.dbControl
				'set back color for select
				DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
				' OLE colours pack red in the low byte, then green, then blue. The back colour is
				' therefore red 128, green 128, blue 255, and this top colour is red 192, green
				' 192, blue 255.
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
		homeOn = CBool(DBoolean1.GetState(0))
		' The read-back uses the inverse mapping, so button i gives mode 4 minus i.
		pulserOn = CBool(DBoolean1.GetState(1))
		velocityOn = CBool(DBoolean1.GetState(2))
		relativeOn = CBool(DBoolean1.GetState(3))
		absoluteOn = CBool(DBoolean1.GetState(4))

		' A branch runs only when exactly one button is on. With none or several on, the mode, the
		' captions and CMD_Speed_Profile are left unchanged. For example, mode 1 lit button 3, so
		' relativeOn is the only flag set and the relative branch stores 1 again.
		If homeOn = True And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = False Then
			Play_Key2.Text = "Home Move"
			Play_Key1.Text = "Home Move"
			Single_axis_move_mode(intChoiceAxisNo) = 4
			CMD_Speed_Profile.Enabled = False
		ElseIf homeOn = False And pulserOn = True And velocityOn = False And relativeOn = False And absoluteOn = False Then
			' The pulser branch leaves the Play_Key captions as the previous mode set them.
			Single_axis_move_mode(intChoiceAxisNo) = 3                  'use pulser to move
			CMD_Speed_Profile.Enabled = False
		ElseIf homeOn = False And pulserOn = False And velocityOn = True And relativeOn = False And absoluteOn = False Then
			' Velocity mode uses the same Forward/Backward captions as relative mode, but it keeps
			' CMD_Speed_Profile disabled.
			Single_axis_move_mode(intChoiceAxisNo) = 2
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			CMD_Speed_Profile.Enabled = False
		ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = True And absoluteOn = False Then
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
			Single_axis_move_mode(intChoiceAxisNo) = 1
			' CMD_Speed_Profile is enabled only in relative mode (1) and absolute mode (0).
			CMD_Speed_Profile.Enabled = True
		ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = True Then
			' The absolute captions refer to the Position1 and Position2 boxes, which hold
			' Single_axis_move_position_abs1 and abs2.
			Play_Key2.Text = "Move to Position2"
			Play_Key1.Text = "Move to Position1"
			Single_axis_move_mode(intChoiceAxisNo) = 0
			CMD_Speed_Profile.Enabled = True
		End If

		' Both groups end in control mode, so the mode can be picked on these buttons.
		DBoolean2.ControlMode = enumCtrlMode.dbControl
		DBoolean1.ControlMode = enumCtrlMode.dbControl
		' The colours are applied again to both groups after the branches, whichever mode won.
		DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
		DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)
		DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(128 + 256 * 128 + 256 * 256 * 255)
		DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(192 + 256 * 192 + 256 * 256 * 255)

		' Each radio pair checks _1 for any nonzero value and _0 for zero. For example, a repeat
		' mode of 2 checks grp_Single_axis_move_repeat_mode_1.
		grp_Single_axis_move_repeat_mode_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0
		grp_Single_axis_move_repeat_mode_0.Checked = Not (Single_axis_move_repeat_mode(intChoiceAxisNo) <> 0)
		grp_Single_axis_move_profile_1.Checked = Single_axis_move_profile(intChoiceAxisNo) <> 0
		grp_Single_axis_move_profile_0.Checked = Not (Single_axis_move_profile(intChoiceAxisNo) <> 0)
		grp_SVON_logic_1.Checked = SVON_logic(intChoiceAxisNo) <> 0
		grp_SVON_logic_0.Checked = Not (SVON_logic(intChoiceAxisNo) <> 0)
		' Str puts a leading space before non-negative numbers, so 100 shows as " 100", which
		' IsNumeric still accepts in the handlers. Each assignment raises TextChanged when the
		' text changes.
		Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
		Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))
		Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))
		Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
		Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
		T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
		T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))
		S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
		S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))
		' The stored delay is divided by 1000 for display, and Move_Delay_TextChanged multiplies
		' it back. A stored value of 2500 shows as " 2.5".
		Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)
		' FA_Speed is assigned without Str and converted implicitly under Option Strict Off, so it
		' gets no leading space.
		Set_FA_Speed.Text = FA_Speed(intChoiceAxisNo)

		' The S boxes are enabled only for a nonzero profile. When they are disabled, their values
		' stay in the arrays and are still written to the file.
		If Single_axis_move_profile(intChoiceAxisNo) = 0 Then
			S_Acceleration.Enabled = False
			S_Deceleration.Enabled = False
		Else
			S_Acceleration.Enabled = True
			S_Deceleration.Enabled = True
		End If

		' DBoolean2 buttons 0 and 1 are cleared on every display.
		DBoolean2.SetState(0, 0)
		DBoolean2.SetState(1, 0)
		' Because Str adds a leading space, card 0 displays as "Card no : Card  0" with two
		' spaces.
		Operate_Card_Label.Text = "Card no : Card " & Str(intChoiceCardNo)
		Operate_Axis_Label.Text = "Axis no : Axis " & Str(intChoiceAxisNo)
	End Sub
    ''' <summary>
    ''' Copies the first absolute target from its box into Single_axis_move_position_abs1 for the
    ''' current axis. Every box handler below follows the same pattern.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If Not DefInstance.IsInitializing Then Return
        ' If the conversion raises an error, control jumps to L0, the message box appears and the
        ' array keeps its old value.
        On Error GoTo L0
        ' When para_flag is 1, the text change is not stored. This covers text that the program
        ' sets itself.
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Text such as "12.5" or " 12.5" parses to 12.5 and is stored for intChoiceAxisNo.
        If IsNumeric(Position1.Text) Then
            Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            ' Non-numeric text such as "12a" is replaced by the stored number. That assignment
            ' raises TextChanged again, this time with numeric text, which stores the same value
            ' back.
            Position1.Text = Single_axis_move_position_abs1(intChoiceAxisNo)
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' Copies the second absolute target into Single_axis_move_position_abs2, the value behind the
    ''' "Move to Position2" caption.
    ''' </summary>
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
    ''' <summary>
    ''' Copies the relative distance into Single_axis_move_position_rel. Negative text such as "-50"
    ''' passes IsNumeric and is stored as -50.
    ''' </summary>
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
    ''' <summary>
    ''' Copies the start velocity into Single_axis_move_speed_min. Each box is parsed on its own,
    ''' and nothing here compares it with the maximum velocity.
    ''' </summary>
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
    ''' <summary>
    ''' Copies the maximum velocity into Single_axis_move_speed_max. The value reaches 8158MC.ini
    ''' only when Save_Config58 next runs.
    ''' </summary>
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
    ''' <summary>
    ''' Copies the acceleration time into Single_axis_move_time_acc, unscaled, unlike the move
    ''' delay.
    ''' </summary>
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
    ''' <summary>
    ''' Copies the deceleration time into Single_axis_move_time_dec, with the same
    ''' revert-on-bad-text behaviour as the other boxes.
    ''' </summary>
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
    ''' <summary>
    ''' Copies S_Acceleration into Single_axis_move_s_vsacc. The box is disabled for profile 0, but
    ''' text set by the program still reaches this handler.
    ''' </summary>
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
    ''' <summary>
    ''' Copies S_Deceleration into Single_axis_move_s_vsdec. Like S_Acceleration, its box is enabled
    ''' only when the profile is nonzero.
    ''' </summary>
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
    ''' <summary>
    ''' The box shows the delay divided by 1000, while the array holds the multiplied figure.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Return
        On Error GoTo L0
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Move_Delay.Text) Then
            ' Typing 0.25 stores 250. Fractions smaller than the scaling allows remain in the
            ' Double.
            Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000
        Else
            ' On a revert, the stored figure is divided by 1000 again, so 250 shows as 0.25 and
            ' the handler's second pass stores 250 unchanged.
            Move_Delay.Text = Single_axis_move_delay(intChoiceAxisNo) / 1000
        End If
        Exit Sub
L0:
        MsgBox("Float Number required ")
    End Sub

End Class
