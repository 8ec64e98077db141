' Handles edits on the third and fourth axis panels of a four-axis motion form. Each numeric text
' box is copied into a per-axis parameter array, indexed by the axis chosen for that panel
' (intChoiceAxisNo3 or intChoiceAxisNo4), and radio buttons set mode and servo-on state arrays.
' Non-numeric text is replaced with the stored value, and conversion errors end in a message box.
' The next-card and next-axis buttons choose a new card and axis for a panel while para_flag is 1,
' so the text rewritten by ConfigurateData3, ConfigurateData4 and DisplayData is not stored back;
' they clear the flag afterwards. The go-up buttons lock the panel's selection controls and the
' shared save and close buttons, then call stratmove.
Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Stores panel 4's maximum velocity, then rescales the chart to the largest maximum velocity
	''' among the four panels.
	''' </summary>
	Private Sub Maximum_Velocity_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_4.TextChanged
		' Every handler here goes on only while DefInstance.IsInitializing is True; otherwise the
		' event is ignored.
		If Not DefInstance.IsInitializing Then Exit Sub
		
		' Any conversion error below, including one in the four-way comparison, jumps to the
		' message box at Data_error and leaves the arrays as they stood when it was raised.
		On Error GoTo Data_error
		
		' para_flag is 1 while the next-card and next-axis handlers refill the panels, so their
		' text assignments return here without storing anything.
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Maximum_Velocity_4.Text) Then
			MP_Max_vel(intChoiceAxisNo4) = CDbl(Maximum_Velocity_4.Text)
		Else
			' Rejected text is replaced by the stored value, and that assignment raises
			' TextChanged again with numeric text, which stores the same value back.
			Maximum_Velocity_4.Text = MP_Max_vel(intChoiceAxisNo4)
		End If
		
		' The comparison reads all four text boxes, so an empty or non-numeric box on any panel
		' raises an error here. Ties go to the lower-numbered panel: with 100, 250, 250 and 80,
		' panel 2 passes all three of its tests and is chosen. The chart receives the stored array
		' value for the chosen panel's axis, not the text itself.
		If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
		ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then 
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
		ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then 
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo3))
		Else
			DChartMaxMin(MP_Max_vel(intChoiceAxisNo4))
		End If
		
		' Keeps the normal path from falling into the error label below.
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Same pattern as the velocity handler minus the chart update: numeric text goes to
	''' MP_Acceleration for panel 3's axis, and any other text is reset from it.
	''' </summary>
	Private Sub T_Acceleration_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		
		If IsNumeric(T_Acceleration_3.Text) Then
			MP_Acceleration(intChoiceAxisNo3) = CDbl(T_Acceleration_3.Text)
		Else
			T_Acceleration_3.Text = MP_Acceleration(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 4 counterpart of the handler above, writing MP_Acceleration at intChoiceAxisNo4.
	''' </summary>
	Private Sub T_Acceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_Acceleration_4.Text) Then
			MP_Acceleration(intChoiceAxisNo4) = CDbl(T_Acceleration_4.Text)
		Else
			T_Acceleration_4.Text = MP_Acceleration(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Stores panel 3's deceleration in MP_Deceleration, with the same numeric check and reset.
	''' </summary>
	Private Sub T_Deceleration_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_Deceleration_3.Text) Then
			MP_Deceleration(intChoiceAxisNo3) = CDbl(T_Deceleration_3.Text)
		Else
			T_Deceleration_3.Text = MP_Deceleration(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 4 counterpart, keyed by intChoiceAxisNo4.
	''' </summary>
	Private Sub T_Deceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(T_Deceleration_4.Text) Then
			MP_Deceleration(intChoiceAxisNo4) = CDbl(T_Deceleration_4.Text)
		Else
			T_Deceleration_4.Text = MP_Deceleration(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' The delay box and MP_Delay use different scales: the box value is multiplied by 1000 when
	''' stored.
	''' </summary>
	Private Sub Move_Delay_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Move_Delay_3.Text) Then
			' For example, typing 0.5 stores 500.
			MP_Delay(intChoiceAxisNo3) = CDbl(Move_Delay_3.Text) * 1000
		Else
			' The reset divides by 1000, so a stored 500 shows as 0.5, and the TextChanged this
			' raises stores 500 again.
			Move_Delay_3.Text = MP_Delay(intChoiceAxisNo3) / 1000
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 4 delay, with the same factor of 1000 between the text and MP_Delay.
	''' </summary>
	Private Sub Move_Delay_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Move_Delay_4.Text) Then
			MP_Delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000
		Else
			Move_Delay_4.Text = MP_Delay(intChoiceAxisNo4) / 1000
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Stores panel 3's distance in OM_Distance for its selected axis.
	''' </summary>
	Private Sub Distance3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Distance3.Text) Then
			OM_Distance(intChoiceAxisNo3) = CDbl(Distance3.Text)
		Else
			Distance3.Text = OM_Distance(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 4 counterpart, writing OM_Distance at intChoiceAxisNo4.
	''' </summary>
	Private Sub Distance4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Distance4.Text) Then
			OM_Distance(intChoiceAxisNo4) = CDbl(Distance4.Text)
		Else
			Distance4.Text = OM_Distance(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Position3_1 and Position3_2 feed OM_Position1 and OM_Position2 for panel 3's axis; the
	''' Position4 boxes do the same for panel 4.
	''' </summary>
	Private Sub Position3_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position3_1.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Position3_1.Text) Then
			OM_Position1(intChoiceAxisNo3) = CDbl(Position3_1.Text)
		Else
			Position3_1.Text = OM_Position1(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	Private Sub Position4_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position4_1.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Position4_1.Text) Then
			OM_Position1(intChoiceAxisNo4) = CDbl(Position4_1.Text)
		Else
			Position4_1.Text = OM_Position1(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	Private Sub Position3_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position3_2.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Position3_2.Text) Then
			OM_Position2(intChoiceAxisNo3) = CDbl(Position3_2.Text)
		Else
			Position3_2.Text = OM_Position2(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	Private Sub Position4_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position4_2.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Position4_2.Text) Then
			OM_Position2(intChoiceAxisNo4) = CDbl(Position4_2.Text)
		Else
			Position4_2.Text = OM_Position2(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' S-curve acceleration for panel 3 goes to MP_S_Acceleration. The curve handlers below enable
	''' this box for the S curve and disable it for the T curve.
	''' </summary>
	Private Sub S_Acceleration_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(S_Acceleration_3.Text) Then
			MP_S_Acceleration(intChoiceAxisNo3) = CDbl(S_Acceleration_3.Text)
		Else
			S_Acceleration_3.Text = MP_S_Acceleration(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	Private Sub S_Acceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(S_Acceleration_4.Text) Then
			MP_S_Acceleration(intChoiceAxisNo4) = CDbl(S_Acceleration_4.Text)
		Else
			S_Acceleration_4.Text = MP_S_Acceleration(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 3 S-curve deceleration, stored in MP_S_Deceleration.
	''' </summary>
	Private Sub S_Deceleration_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_3.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(S_Deceleration_3.Text) Then
			MP_S_Deceleration(intChoiceAxisNo3) = CDbl(S_Deceleration_3.Text)
		Else
			S_Deceleration_3.Text = MP_S_Deceleration(intChoiceAxisNo3)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' Panel 4 counterpart, writing MP_S_Deceleration at intChoiceAxisNo4.
	''' </summary>
	Private Sub S_Deceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_4.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		
		On Error GoTo Data_error
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(S_Deceleration_4.Text) Then
			MP_S_Deceleration(intChoiceAxisNo4) = CDbl(S_Deceleration_4.Text)
		Else
			S_Deceleration_4.Text = MP_S_Deceleration(intChoiceAxisNo4)
		End If
		
		Exit Sub
Data_error: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	''' <summary>
	''' A radio button raises CheckedChanged both when it is checked and when it is cleared, so each
	''' of these handlers acts only for the button being checked. OFF writes 0 and ON writes 1 into
	''' Repeat_Mode for the panel's axis.
	''' </summary>
	Private Sub Repeat_Mode_OFF_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Repeat_Mode(intChoiceAxisNo3) = 0
		End If
	End Sub
	Private Sub Repeat_Mode_OFF_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Repeat_Mode(intChoiceAxisNo4) = 0
		End If
	End Sub
	Private Sub Repeat_Mode_ON_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Repeat_Mode(intChoiceAxisNo3) = 1
		End If
	End Sub
	Private Sub Repeat_Mode_ON_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Repeat_Mode(intChoiceAxisNo4) = 1
		End If
	End Sub
	''' <summary>
	''' Curve_Mode is set to 0 just before the test, so this handler always takes the first branch
	''' and disables both S-curve boxes.
	''' </summary>
	Private Sub Vel_T_Curve_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Curve_Mode(intChoiceAxisNo3) = 0
			If Curve_Mode(intChoiceAxisNo3) = 0 Then
				S_Deceleration_3.Enabled = False ' S curve disable
				S_Acceleration_3.Enabled = False
			Else
				S_Deceleration_3.Enabled = True ' S curve enable
				S_Acceleration_3.Enabled = True
			End If
		End If
	End Sub
	Private Sub Vel_T_Curve_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Curve_Mode(intChoiceAxisNo4) = 0
			If Curve_Mode(intChoiceAxisNo4) = 0 Then
				S_Deceleration_4.Enabled = False ' S curve disable
				S_Acceleration_4.Enabled = False
			Else
				S_Deceleration_4.Enabled = True ' S curve enable
				S_Acceleration_4.Enabled = True
			End If
		End If
	End Sub
	''' <summary>
	''' Here Curve_Mode is set to 1, so the test always takes the second branch and enables the
	''' S-curve boxes.
	''' </summary>
	Private Sub Vel_S_Curve_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_3.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Curve_Mode(intChoiceAxisNo3) = 1
			If Curve_Mode(intChoiceAxisNo3) = 0 Then
				S_Deceleration_3.Enabled = False ' S curve disable
				S_Acceleration_3.Enabled = False
			Else
				S_Deceleration_3.Enabled = True ' S curve enable
				S_Acceleration_3.Enabled = True
			End If
		End If
	End Sub
	Private Sub Vel_S_Curve_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_4.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			Curve_Mode(intChoiceAxisNo4) = 1
			If Curve_Mode(intChoiceAxisNo4) = 0 Then
				S_Deceleration_4.Enabled = False ' S curve disable
				S_Acceleration_4.Enabled = False
			Else
				S_Deceleration_4.Enabled = True ' S curve enable
				S_Acceleration_4.Enabled = True
			End If
		End If
	End Sub
	''' <summary>
	''' Group C acts on panel 3's axis and group D on panel 4's. The value stored in SVON_State is
	''' the same one passed to W_8134_Set_SVON, so the array mirrors what was last sent for that
	''' axis.
	''' </summary>
	Private Sub grp_SVON_logic_C_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_C_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_State(intChoiceAxisNo3) = 1 ' SVON logic = LOW ACTIVE
			Call Pci_8134.W_8134_Set_SVON(intChoiceAxisNo3, 1)
		End If
	End Sub
	Private Sub grp_SVON_logic_D_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_D_0.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_State(intChoiceAxisNo4) = 1 ' SVON logic = LOW ACTIVE
			Call Pci_8134.W_8134_Set_SVON(intChoiceAxisNo4, 1)
		End If
	End Sub
	''' <summary>
	''' The _1 buttons send 0 where the _0 buttons send 1.
	''' </summary>
	Private Sub grp_SVON_logic_C_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_C_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_State(intChoiceAxisNo3) = 0 ' SVON logic = HIGH ACTIVE
			Call Pci_8134.W_8134_Set_SVON(intChoiceAxisNo3, 0)
		End If
	End Sub
	Private Sub grp_SVON_logic_D_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_SVON_logic_D_1.CheckedChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			SVON_State(intChoiceAxisNo4) = 0 ' SVON logic = HIGH ACTIVE
			Call Pci_8134.W_8134_Set_SVON(intChoiceAxisNo4, 0)
		End If
	End Sub
	''' <summary>
	''' Chooses the next card for panel 3 while skipping any card and axis pair already held by
	''' panels 1, 2 or 4.
	''' </summary>
	Private Sub Next_Card_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_3.Click
		Dim n As Integer
		If Not DefInstance.IsInitializing Then Exit Sub
		
		' Set before the refresh so that the text boxes rewritten by ConfigurateData3 and
		' DisplayData reach the para_flag check and return without storing.
		para_flag = 1 ' disable data updata
		' The shared intChoiceCardNo and intChoiceAxisNo pair is loaded with panel 3's choice
		' before the step. The loop compares that shared pair, and it is copied back into panel
		' 3's pair afterwards.
		intChoiceCardNo = intChoiceCardNo3
		intChoiceAxisNo = intChoiceAxisNo3
		Call NextChoiceCardNo(CARDS_PCI_8134_Status)
		' Each of the three passes checks the pair against panels 1, 2 and 4 and steps once more
		' on a match. If the first step lands on panel 1's pair, another step is taken and the
		' next pass checks the new pair. After the third pass, the result is kept without a
		' further check.
		For n = 0 To 2 ' auto avoid same axis be operated 
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then 
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then 
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			End If
		Next n
		intChoiceCardNo3 = intChoiceCardNo
		intChoiceAxisNo3 = intChoiceAxisNo
		' ConfigurateData3 runs before DisplayData, and both run while para_flag is still 1.
		Call ConfigurateData3()
		Call DisplayData()
		' Clearing the flag turns storing from the text boxes back on.
		para_flag = 0 ' enable data updata
	End Sub
	''' <summary>
	''' Panel 4 version; its collision checks compare against panels 1, 2 and 3.
	''' </summary>
	Private Sub Next_Card_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_4.Click
		Dim n As Integer
		If Not DefInstance.IsInitializing Then Exit Sub
		
		para_flag = 1 ' disable data updata
		intChoiceCardNo = intChoiceCardNo4
		intChoiceAxisNo = intChoiceAxisNo4
		Call NextChoiceCardNo(CARDS_PCI_8134_Status)
		For n = 0 To 2 ' auto avoid same axis be operated 
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then 
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then 
				Call NextChoiceCardNo(CARDS_PCI_8134_Status)
			End If
		Next n
		intChoiceCardNo4 = intChoiceCardNo
		intChoiceAxisNo4 = intChoiceAxisNo
		Call ConfigurateData4()
		Call DisplayData()
		para_flag = 0 ' enable data updata
	End Sub
	''' <summary>
	''' Same flow as Next_Card_3_Click, but each step calls NextCoiceAxisNo instead of
	''' NextChoiceCardNo.
	''' </summary>
	Private Sub Next_Axis_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_3.Click
		Dim n As Integer
		If Not DefInstance.IsInitializing Then Exit Sub
		
		para_flag = 1 ' disable data updata
		intChoiceCardNo = intChoiceCardNo3
		intChoiceAxisNo = intChoiceAxisNo3
		Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
		For n = 0 To 2 ' auto avoid same axis be operated
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then 
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo Then 
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			End If
		Next n
		intChoiceCardNo3 = intChoiceCardNo
		intChoiceAxisNo3 = intChoiceAxisNo
		Call ConfigurateData3()
		Call DisplayData()
		para_flag = 0 ' enable data updata
	End Sub
	''' <summary>
	''' Panel 4 axis stepping, checking against panels 1, 2 and 3.
	''' </summary>
	Private Sub Next_Axis_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_4.Click
		Dim n As Integer
		If Not DefInstance.IsInitializing Then Exit Sub
		
		para_flag = 1 ' disable data updata
		intChoiceCardNo = intChoiceCardNo4
		intChoiceAxisNo = intChoiceAxisNo4
		Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
		For n = 0 To 2 ' auto avoid same axis be operated
			If intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo Then
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then 
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo Then 
				Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
			End If
		Next n
		intChoiceCardNo4 = intChoiceCardNo
		intChoiceAxisNo4 = intChoiceAxisNo
		Call ConfigurateData4()
		Call DisplayData()
		para_flag = 0 ' enable data updata
	End Sub
	''' <summary>
	''' Disables panel 3's selection buttons, Frame10, both go buttons and the shared Save_Config
	''' and Close_Renamed, then starts the move.
	''' </summary>
	Private Sub cmd_GO_UP_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_3.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		Next_Card_3.Enabled = False
		Next_Axis_3.Enabled = False
		Frame10.Enabled = False
		cmd_GO_UP_3.Enabled = False
		cmd_GO_DOWN_3.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		' The panel 4 handler passes 3 as the first argument, so this value follows the panel and
		' is one less than its number.
		Call stratmove(2, 1)
	End Sub
	''' <summary>
	''' Panel 4 version: it locks Frame12 and its own buttons, then calls stratmove(3, 1).
	''' </summary>
	Private Sub cmd_GO_UP_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_GO_UP_4.Click
		If Not DefInstance.IsInitializing Then Exit Sub
		Next_Card_4.Enabled = False
		Next_Axis_4.Enabled = False
		Frame12.Enabled = False
		cmd_GO_UP_4.Enabled = False
		cmd_GO_DOWN_4.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		Call stratmove(3, 1)
	End Sub
End Class
