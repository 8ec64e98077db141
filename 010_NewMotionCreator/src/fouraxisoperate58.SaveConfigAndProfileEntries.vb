' Saves motion settings to two INI files and handles a form with four axis slots, each with its
' own card and axis choice. Save_Config58 writes the per-axis arrays, indexed by global axis
' number, through WritePrivateProfileString: signal settings go to 8158.ini and single-axis move
' settings to 8158MC.ini. The text and curve handlers store edits in those arrays at their slot's
' axis, so the next save writes them. The next card and next axis buttons change slot 1 while
' para_flag is 1, which stops the value handlers from storing text while DisplayData refreshes the
' controls.
Partial Friend Class fouraxisoperate58
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Builds both files from the arrays in memory and never reads them back. A key is written only
	''' for a card whose CARDS_PCI_8158_Status entry is True. The Win32 call creates the file,
	''' section or key if it is missing, and replaces the value if the key exists. Each return value
	''' is kept in wLen, and nothing in this method reads it.
	''' </summary>
	Sub Save_Config58()
		Dim strTemp As String
		Dim Section As String
		Dim KeyName As String
		Dim driverVer As Integer
		Dim firmwareVer, dllVer As Integer
		Dim n, m As Integer
		Dim wLen As Long
		Dim Cursor_Save As System.Windows.Forms.Cursor
		
		' The current cursor is saved so that the wait cursor can be swapped back once both files
		' are written.
		Cursor_Save = Me.Cursor
		Me.Cursor = Cursors.WaitCursor
		
		' DesFile is shared state outside this method and points at the Windows directory. It is
		' reassigned to the second file before the second loop, so every write goes to whichever
		' file was set last.
		DesFile = WinDir & "\8158.ini"
		' The version call fills firmwareVer, driverVer and dllVer. driverVer and dllVer are written
		' below; firmwareVer is read again for each card in the loop.
		Call PCI_8158.B_8158_get_version(intChoiceCardNo, firmwareVer, driverVer, dllVer)
		Section = "System"
		KeyName = "MOTIONCREATOR_Ver"
		' The program's own version string is written unchanged under [System], ahead of the
		' driver and library numbers.
		wLen = WritePrivateProfileString(Section, KeyName, MOTIONCREATOR_Ver, DesFile)
		
		
		' Assigning the Integer to a String converts it to its decimal text, and that text is what
		' gets written.
		strTemp = driverVer
		Section = "System"
		KeyName = "DRVIER_Ver"
		wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
		strTemp = dllVer
		Section = "System"
		KeyName = "DLL_Ver"
		wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
		
		' Each present card gets a [CardN] section holding its firmware version and eight [AxisM]
		' sections. Cards whose status is False add nothing, and their old sections, if any, stay
		' in the file.
		For n = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(n) = True Then
				Section = "Card" & CStr(n)
				KeyName = "FIRMWARE_Ver"
				' This call asks card n for its own firmware version. It also overwrites driverVer
				' and dllVer, but those values were already written to [System].
				Call PCI_8158.B_8158_get_version(n, firmwareVer, driverVer, dllVer)
				strTemp = CStr(firmwareVer)
				wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
				' Card n owns global axes 8n through 8n+7. For example, card 2 writes sections
				' Axis16 to Axis23, and the same m indexes every settings array below.
				For m = 8 * n To (8 * n + 7)
					Section = "Axis" & CStr(m)
					' Each value is converted to text when it is assigned to strTemp, and the key
					' names are written exactly as given here. Any loader that reads these keys
					' must spell them the same way.
					strTemp = alm_logic(m)
					KeyName = "ALM_logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = alm_mode(m)
					KeyName = "ALM_Mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = inp_enable(m)
					KeyName = "INP_Enable"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = inp_logic(m)
					KeyName = "INP_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = LIMIT_Logic(m)
					KeyName = "LIMIT_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = pcs_logic(m)
					KeyName = "PCS_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ltc_logic(m)
					KeyName = "LTC_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = erc_logic(m)
					KeyName = "ERC_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ERC_Pulse_Width(m)
					KeyName = "ERC_Pulse_Width"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = erc_mode(m)
					KeyName = "ERC_Mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = PLS_Iptmode(m)
					KeyName = "PLS_Iptmode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = PLS_logic(m)
					KeyName = "PLS_logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = PLS_outmode(m)
					KeyName = "PLS_outmode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = move_ratio(m)
					KeyName = "Move_Ratio"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ltc_src(m)
					KeyName = "LTC_Src"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Feedback_Src(m)
					KeyName = "Feedback_Src"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Home_mode(m)
					KeyName = "Home_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = org_logic(m)
					KeyName = "ORG_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ez_logic(m)
					KeyName = "EZ_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ez_count(m)
					KeyName = "EZ_Count"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = ERC_Out(m)
					KeyName = "ERC_Out"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = PLUS_Limit(m)
					KeyName = "PLUS_Limit"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = NEG_Limit(m)
					KeyName = "NEG_Limit"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = FA_Speed(m)
					KeyName = "FA_Speed"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = sd_mode(m)
					KeyName = "SD_Mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = sd_logic(m)
					KeyName = "SD_Logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = sd_latch(m)
					KeyName = "SD_Latch"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					
					' The servo-on logic and limit mode are written last in each axis section of
					' 8158.ini.
					strTemp = SVON_logic(m)
					KeyName = "SVON_logic"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Limit_mode(m)
					KeyName = "Limit_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
				Next 
			End If
		Next 
		
		' The second pass writes the motion-profile settings to a separate file and uses the same
		' card filter and axis numbering.
		DesFile = WinDir & "\8158MC.ini"
		
		For n = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(n) = True Then
				Section = "Card" & CStr(n)
				For m = 8 * n To (8 * n + 7)
					' The section name is built from the global axis number. That lets [Axis16] in
					' both files refer to the same axis.
					Section = "Axis" & CStr(m)
					strTemp = int_factor(m)
					KeyName = "int_factor"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Soft_Limit_enable(m)
					KeyName = "Soft_Limit_enable"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Soft_Limit_mode(m)
					KeyName = "Soft_Limit_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = sd_enable(m)
					KeyName = "sd_enable"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Speed_range(m)
					KeyName = "Speed_range"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Fix_speed_flag(m)
					KeyName = "Fix_speed_flag"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_profile(m)
					KeyName = "Single_axis_move_profile"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_mode(m)
					KeyName = "Single_axis_move_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_repeat_mode(m)
					KeyName = "Single_axis_move_repeat_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					' Two absolute target positions and one relative distance are stored for each
					' axis. The TextChanged handlers below keep the relative distance up to date.
					strTemp = Single_axis_move_position_abs1(m)
					KeyName = "Single_axis_move_position_abs1"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_position_abs2(m)
					KeyName = "Single_axis_move_position_abs2"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_position_rel(m)
					' The key text is written exactly as this string stands, including its first
					' character.
					KeyName = " Single_axis_move_position_rel"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_speed_min(m)
					KeyName = "Single_axis_move_speed_min"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_speed_max(m)
					KeyName = "Single_axis_move_speed_max"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_time_acc(m)
					KeyName = "Single_axis_move_time_acc"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_time_dec(m)
					KeyName = "Single_axis_move_time_dec"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_s_vsacc(m)
					KeyName = "Single_axis_move_s_vsacc"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					strTemp = Single_axis_move_s_vsdec(m)
					KeyName = "Single_axis_move_s_vsdec"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					' This value is stored as it sits in the array, which is the box's number
					' multiplied by 1000 by the Move_Delay handlers.
					strTemp = Single_axis_move_delay(m)
					KeyName = "Single_axis_move_delay"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					' Home_mode is also written to 8158.ini above, so both files hold the same
					' value for each axis.
					strTemp = Home_mode(m)
					KeyName = "Home_mode"
					wLen = WritePrivateProfileString(Section, KeyName, strTemp, DesFile)
					
				Next 
			End If
		Next 
		' The saved cursor is put back only when the method reaches its end.
		Me.Cursor = Cursor_Save
	End Sub

	''' <summary>
	''' bolInRWData is True only while the save runs. The message is shown before the flag is
	''' cleared, so it stays True until the user closes the message box.
	''' </summary>
	Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		bolInRWData = True
		Save_Config58()
		MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")
		bolInRWData = False
	End Sub

	''' <summary>
	''' Clearing IsInitializing before the close makes every handler guarded by it return at once,
	''' including any TextChanged events raised while the form is torn down.
	''' </summary>
	Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		bolfouraxisoperate58a = False
		DefInstance.IsInitializing = False
		Me.Close()
	End Sub

	''' <summary>
	''' A relative distance typed into slot 1's box is stored for the axis chosen in that slot. The
	''' handler does nothing while para_flag is 1, because then the text is being loaded from the
	''' arrays rather than typed.
	''' </summary>
	Private Sub Distance1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance1.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Distance1.Text) Then
			Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)
		Else
			' Text that is not numeric is replaced with the stored value. That raises this event
			' again with numeric text, which stores the same value back, so the array keeps its
			' last good value.
			Distance1.Text = Me.Single_axis_move_position_rel(intChoiceAxisNo1)
		End If
		Exit Sub
' This is reached when conversion or the array access throws. The array is left unchanged, and
' only a message is shown.
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Slot 2's copy of the Distance1 logic, which stores into the axis chosen in slot 2.
	''' </summary>
	Private Sub Distance2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Distance2.Text) Then
			Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)
		Else
			Distance2.Text = Me.Single_axis_move_position_rel(intChoiceAxisNo2)
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Clears the chart and sets a Y range that is symmetric about zero from the magnitude of its
	''' argument. For example, -300 or 300 both give a maximum of 300 and a minimum of -300. Both
	''' branches set the same range, whatever value Fix_speed_flag has.
	''' </summary>
	Private Sub DChartMaxMin(ByVal DChartMax As Double)
		DChart1.ClearPlots()
		
		
		If Operate58a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
			DChart1.YAxis.Maximum = Math.Abs(DChartMax)
			DChart1.YAxis.Minimum = (-1.0#) * (Math.Abs(DChartMax))
		Else
			DChart1.YAxis.Maximum = Math.Abs(DChartMax)
			DChart1.YAxis.Minimum = (-1.0#) * (Math.Abs(DChartMax))
		End If
		
	End Sub

	''' <summary>
	''' Returns Nothing for Nothing. Otherwise it returns Array.Clone, which is a shallow copy: the
	''' new array is separate, but reference elements still point at the same objects.
	''' </summary>
	Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
		If src Is Nothing Then Return Nothing
		Return DirectCast(src.Clone(), System.Array)
	End Function

	Private Sub btnClearPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPlots.Click
		DChart1.ClearPlots()
	End Sub

	''' <summary>
	''' The delay box's number is stored multiplied by 1000. For example, 0.5 is stored as 500, and
	''' a stored 1500 shows as 1.5. The factor must match the division in the Else branch, or text
	''' that is refused would not show the stored value.
	''' </summary>
	Private Sub Move_Delay_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Delay_1.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Move_Delay_1.Text) Then
			Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
		Else
			Move_Delay_1.Text = CStr(Me.Single_axis_move_delay(intChoiceAxisNo1) / 1000)
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Slot 2's copy of the Move_Delay_1 handler, using the same factor of 1000.
	''' </summary>
	Private Sub Move_Delay_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Delay_2.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Move_Delay_2.Text) Then
			Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
		Else
			Move_Delay_2.Text = CStr(Me.Single_axis_move_delay(intChoiceAxisNo2) / 1000)
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Both radio buttons are bound late through sender.Checked on an Object. The profile changes
	''' only for the button that became checked, not for the one that was unchecked.
	''' </summary>
	Private Sub Vel_T_Curve_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo1) = 0
			' Setting profile 0 makes this test take the first branch, so choosing the T curve
			' always disables slot 1's S-curve boxes.
			If Single_axis_move_profile(Me.intChoiceAxisNo1) = 0 Then
				S_Deceleration_1.Enabled = False
				S_Acceleration_1.Enabled = False
			Else
				S_Deceleration_1.Enabled = True
				S_Acceleration_1.Enabled = True
			End If
		End If
	End Sub

	Private Sub Vel_T_Curve_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo2) = 0
			If Single_axis_move_profile(Me.intChoiceAxisNo2) = 0 Then
				S_Acceleration_2.Enabled = False
				S_Deceleration_2.Enabled = False
			Else
				S_Acceleration_2.Enabled = True
				S_Deceleration_2.Enabled = True
			End If
		End If
	End Sub

	Private Sub Vel_S_Curve_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			' Profile 1 means S curve. Setting it here makes the Else branch run, which enables
			' slot 1's S acceleration and deceleration boxes.
			Single_axis_move_profile(Me.intChoiceAxisNo1) = 1
			If Single_axis_move_profile(Me.intChoiceAxisNo1) = 0 Then
				S_Deceleration_1.Enabled = False
				S_Acceleration_1.Enabled = False
			Else
				S_Deceleration_1.Enabled = True
				S_Acceleration_1.Enabled = True
			End If
		End If
	End Sub

	Private Sub Vel_S_Curve_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo2) = 1
			If Single_axis_move_profile(Me.intChoiceAxisNo2) = 0 Then
				S_Acceleration_2.Enabled = False
				S_Deceleration_2.Enabled = False
			Else
				S_Acceleration_2.Enabled = True
				S_Deceleration_2.Enabled = True
			End If
		End If
	End Sub


	''' <summary>
	''' Slot 4 has the same distance handling as slots 1 and 2, keyed to intChoiceAxisNo4.
	''' </summary>
	Private Sub Distance4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Distance4.Text) Then
			Single_axis_move_position_rel(intChoiceAxisNo4) = CDbl(Distance4.Text)
		Else
			Distance4.Text = Me.Single_axis_move_position_rel(intChoiceAxisNo4)
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Slot 4's delay uses the same factor of 1000 as slots 1 and 2. For example, 2 is stored as
	''' 2000.
	''' </summary>
	Private Sub Move_Delay_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Delay_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(Move_Delay_4.Text) Then
			Single_axis_move_delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000
		Else
			Move_Delay_4.Text = CStr(Me.Single_axis_move_delay(intChoiceAxisNo4) / 1000)
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' The S acceleration value is stored as typed, with no scaling, for the axis in slot 4. Text
	''' that is not numeric is refused by writing the stored value back.
	''' </summary>
	Private Sub S_Acceleration_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Acceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(S_Acceleration_4.Text) Then
			Single_axis_move_s_vsacc(intChoiceAxisNo4) = CDbl(S_Acceleration_4.Text)
		Else
			S_Acceleration_4.Text = CStr(Me.Single_axis_move_s_vsacc(intChoiceAxisNo4))
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	''' <summary>
	''' Slot 4's S deceleration box uses the same store-or-refuse pattern as its acceleration box.
	''' </summary>
	Private Sub S_Deceleration_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Deceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo ErrHandler
		If para_flag = 1 Then
			Exit Sub
		End If
		If IsNumeric(S_Deceleration_4.Text) Then
			Single_axis_move_s_vsdec(intChoiceAxisNo4) = CDbl(S_Deceleration_4.Text)
		Else
			S_Deceleration_4.Text = CStr(Me.Single_axis_move_s_vsdec(intChoiceAxisNo4))
		End If
		Exit Sub
ErrHandler: 
		MsgBox("Float Number required ")
	End Sub

	Private Sub Vel_T_Curve_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo4) = 0
			If Single_axis_move_profile(Me.intChoiceAxisNo4) = 0 Then
				S_Acceleration_4.Enabled = False
				S_Deceleration_4.Enabled = False
			Else
				S_Acceleration_4.Enabled = True
				S_Deceleration_4.Enabled = True
			End If
		End If
	End Sub

	Private Sub Vel_S_Curve_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo4) = 1
			If Single_axis_move_profile(Me.intChoiceAxisNo4) = 0 Then
				S_Acceleration_4.Enabled = False
				S_Deceleration_4.Enabled = False
			Else
				S_Acceleration_4.Enabled = True
				S_Deceleration_4.Enabled = True
			End If
		End If
	End Sub
	''' <summary>
	''' Slot 3's T and S curve buttons, as Vel_T_Curve_4 and Vel_S_Curve_4 do for slot 4: the newly
	''' checked one sets the profile (0 for T, 1 for S), and the S boxes are enabled for profile 1.
	''' </summary>
	Private Sub Vel_Curve_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_3.CheckedChanged, Vel_S_Curve_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If sender.Checked Then
			Single_axis_move_profile(Me.intChoiceAxisNo3) = If(sender Is Vel_S_Curve_3, 1, 0)
			S_Acceleration_3.Enabled = Single_axis_move_profile(Me.intChoiceAxisNo3) <> 0
			' The deceleration box follows the acceleration box, so the two are always enabled or
			' disabled together.
			S_Deceleration_3.Enabled = S_Acceleration_3.Enabled
		End If
	End Sub

	Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub

	''' <summary>
	''' Moves slot 1 to another card. The shared intChoiceCardNo and intChoiceAxisNo are loaded from
	''' slot 1 first because NextChoiceCardNo works on them, and the result is read back from them
	''' afterwards.
	''' </summary>
	Private Sub Next_Card_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card_1.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		Dim i As Integer
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo1
		intChoiceAxisNo = intChoiceAxisNo1
		NextChoiceCardNo(CARDS_PCI_8158_Status)
		' There are three passes, one for each other slot. Each pass advances once more if the
		' current pick matches the card and axis of slot 2, 3 or 4. For example, if the first
		' advance lands on slot 3's pair, the next pass moves past it.
		For i = 0 To 2
			If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
				NextChoiceCardNo(CARDS_PCI_8158_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then 
				NextChoiceCardNo(CARDS_PCI_8158_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then 
				NextChoiceCardNo(CARDS_PCI_8158_Status)
			End If
		Next 
		
		' The result is copied back to slot 1 before DisplayData. para_flag stays 1 during the
		' refresh, so the TextChanged handlers do not store the loaded text into the arrays.
		intChoiceCardNo1 = intChoiceCardNo
		intChoiceAxisNo1 = intChoiceAxisNo
		Call DisplayData()
		para_flag = 0
	End Sub

	''' <summary>
	''' Works the same way as Next_Card_1_Click but steps the axis with NextCoiceAxisNo, and it
	''' keeps slot 1 off any card and axis pair held by slots 2 to 4.
	''' </summary>
	Private Sub Next_Axis_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis_1.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		Dim i As Integer
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo1
		intChoiceAxisNo = intChoiceAxisNo1
		' NextCoiceAxisNo moves the shared selection, which the loop then compares with the other
		' three slots.
		NextCoiceAxisNo(CARDS_PCI_8158_Status)
		
		For i = 0 To 2
			If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
				NextCoiceAxisNo(CARDS_PCI_8158_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo) And (intChoiceAxisNo3 = intChoiceAxisNo) Then
				NextCoiceAxisNo(CARDS_PCI_8158_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo) And (intChoiceAxisNo4 = intChoiceAxisNo) Then
				NextCoiceAxisNo(CARDS_PCI_8158_Status)
			End If
		Next 
		
		intChoiceCardNo1 = intChoiceCardNo
		intChoiceAxisNo1 = intChoiceAxisNo
		DisplayData()
		para_flag = 0
	End Sub

	''' <summary>
	''' A right-click on a slot 1 control opens help keyed by that control's name. The string passed
	''' must match the help entry, so renaming a control does not change which help is shown.
	''' </summary>
	Private Sub Start_Velocity_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Start_Velocity_1")
		End If
	End Sub

	Private Sub Maximum_Velocity_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Maximum_Velocity_1")
		End If
	End Sub

	Private Sub Move_Delay_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Move_Delay_1")
		End If
	End Sub

	''' <summary>
	''' This help handler, like the others, runs only while the form is initialised and ignores
	''' every button except the right one.
	''' </summary>
	Private Sub T_Acceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("T_Acceleration_1")
		End If
	End Sub

	Private Sub T_Deceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("T_Deceleration_1")
		End If
	End Sub

	Private Sub S_Acceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("S_Acceleration_1")
		End If
	End Sub

	Private Sub S_Deceleration_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("S_Deceleration_1")
		End If
	End Sub

	Private Sub Distance1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Distance1")
		End If
	End Sub

	''' <summary>
	''' The help key is the button's name, as it is for the text boxes.
	''' </summary>
	Private Sub Next_Card_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Next_Card_1")
		End If
	End Sub

	Private Sub Next_Axis_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Next_Axis_1")
		End If
	End Sub

	Private Sub Repeat_Mode_OFF_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Repeat_Mode_OFF_1")
		End If
	End Sub

	Private Sub Repeat_Mode_ON_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Repeat_Mode_ON_1")
		End If
	End Sub

	''' <summary>
	''' The T and S curve buttons get help by right-click as well. The right-click does not change
	''' the profile itself, because that happens only in CheckedChanged.
	''' </summary>
	Private Sub Vel_T_Curve_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Vel_T_Curve_1")
		End If
	End Sub

	Private Sub Vel_S_Curve_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Vel_S_Curve_1")
		End If
	End Sub

	''' <summary>
	''' Slot 2's help handlers repeat slot 1's, with keys that end in _2.
	''' </summary>
	Private Sub Start_Velocity_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Start_Velocity_2")
		End If
	End Sub

	Private Sub Maximum_Velocity_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Maximum_Velocity_2")
		End If
	End Sub

	Private Sub Move_Delay_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Move_Delay_2")
		End If
	End Sub

	Private Sub T_Acceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("T_Acceleration_2")
		End If
	End Sub

	Private Sub T_Deceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("T_Deceleration_2")
		End If
	End Sub

	''' <summary>
	''' The help key must match the entry name exactly, including the slot suffix.
	''' </summary>
	Private Sub S_Acceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("S_Acceleration_2")
		End If
	End Sub
End Class
