' Part of a form for operating two motion axes at once: the text boxes and radio buttons in each
' of two panels write motion parameters into shared per-axis arrays, indexed by the axis chosen
' for that panel (intChoiceAxisNo1 or intChoiceAxisNo2). Every handler runs only while
' DefInstance.IsInitializing is True, and the text handlers also ignore changes while para_flag is
' 1, which the axis-selection buttons set while they refresh the panel. Load_Config34 fills
' per-axis hardware settings from 8134.cfg in the Windows directory or sets defaults.
' Save_Config34 writes the motion parameters, four axes per line, to 8134.par. Right-clicking a
' control shows help text keyed by the control's name, and DChartMaxMin resets the chart to a
' range symmetric around zero.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DBGRAPHLib

Partial Friend Class twoaxisoperate34
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Stores the panel-2 T deceleration for the selected axis. Numeric text is converted and kept;
	''' other text is replaced by the stored value, so a bad entry is undone rather than saved.
	''' </summary>
	Private Sub T_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_2.TextChanged
		
        ' IsInitializing stays True while the form is open and is set False by the close button,
        ' so after closing, any change to the text is ignored.
        If Not DefInstance.IsInitializing Then Return
		
		On Error GoTo errHandler
		' para_flag is 1 while Next_Card_1 or Next_Axis_1 refreshes the boxes, so the values they
		' display are not written back into the arrays.
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(T_Deceleration_2.Text) = True Then
			MP_Deceleration(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
		Else
			' Setting Text raises TextChanged again. The restored text is numeric, so the second
			' pass only stores the same value back.
			T_Deceleration_2.Text = CStr(MP_Deceleration(intChoiceAxisNo2))
		End If
		Exit Sub
		
' Any runtime error in the block above ends up here, for example an axis index outside the array,
' and shows the same message.
errHandler: 
		MsgBox("Float Number required ")
		Exit Sub
	End Sub
	
''' <summary>
''' Radio handler for repeat mode off on axis 2. Only the button that became checked writes
''' Repeat_Mode, so the uncheck event from the paired button changes nothing.
''' </summary>
Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    ' eventSender is typed Object, so reading Checked is a late-bound call that relies on Option
    ' Strict Off.
    If eventSender.Checked Then
        Repeat_Mode(intChoiceAxisNo2) = 0
    End If
End Sub

	
Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventSender.Checked Then
        Repeat_Mode(intChoiceAxisNo2) = 1
    End If
End Sub


    ''' <summary>
    ''' Loads the per-axis hardware settings from 8134.cfg in the Windows directory when Dir finds
    ''' the file, and otherwise fills defaults. Uses file number 1, so that number must not already
    ''' be open.
    ''' </summary>
    Sub Load_Config34()
        DesFile = WinDir & "\8134.cfg"
        If Dir(DesFile) <> "" Then
            FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
            Try
            Dim z As Byte
            ' Each array receives exactly 48 values, one array after another in the order below.
            ' That order is the file layout, so reordering these loops shifts every value into the
            ' wrong array.
            For z = 0 To 47
                Input(1, PLS_outmode_340(z))
            Next z

            For z = 0 To 47
                Input(1, PLS_iptmode_340(z))
            Next z

            For z = 0 To 47
                Input(1, CNT_src_340(z))
            Next z

            For z = 0 To 47
                Input(1, HOME_mode_340(z))
            Next z

            For z = 0 To 47
                Input(1, ORG_logic_340(z))
            Next z

            For z = 0 To 47
                Input(1, ORG_Latch_340(z))
            Next z

            For z = 0 To 47
                Input(1, EZ_logic_340(z))
            Next z
            For z = 0 To 47
                Input(1, SD_logic_340(z))
            Next z
            For z = 0 To 47
                Input(1, SD_Enable_340(z))
            Next z
            For z = 0 To 47
                Input(1, INP_logic_340(z))
            Next z
            For z = 0 To 47
                Input(1, INP_Enable_340(z))
            Next z
            For z = 0 To 47
                Input(1, ALM_logic_340(z))
            Next z
            For z = 0 To 47
                Input(1, ALM_mode_340(z))
            Next z
            For z = 0 To 47
                Input(1, MANU_iptmode_340(z))
            Next z
            For z = 0 To 47
                Input(1, OP_mode_340(z))
            Next z
            For z = 0 To 47
                Input(1, INT_factor_340(z))
            Next z
            For z = 0 To 47
                Input(1, SCALING_factor_ratio_340(z))
            Next z
            Finally
            ' Runs even when Input fails on a short or malformed file, so file number 1 is
            ' released. The exception still propagates to the caller.
            FileClose(1)
            End Try
        Else
            'Setup base value
            Dim i, j As Byte
            ' Defaults cover MAX_PCI_CARDS cards of four axes each, with axis j of card i at index
            ' i*4+j. For example, card 2 axis 3 is index 11.
            For i = 0 To MAX_PCI_CARDS - 1
                For j = 0 To 3
                    PLS_outmode_340(i * 4 + j) = 0
                    ' All settings default to 0 except the input mode, which is 2, and the scaling
                    ' ratio, which is 1.
                    PLS_iptmode_340(i * 4 + j) = 2
                    CNT_src_340(i * 4 + j) = 0
                    HOME_mode_340(i * 4 + j) = 0
                    ORG_logic_340(i * 4 + j) = 0
                    ORG_Latch_340(i * 4 + j) = 0
                    EZ_logic_340(i * 4 + j) = 0
                    SD_logic_340(i * 4 + j) = 0
                    SD_Enable_340(i * 4 + j) = 0
                    INP_logic_340(i * 4 + j) = 0
                    INP_Enable_340(i * 4 + j) = 0
                    ALM_logic_340(i * 4 + j) = 0
                    ALM_mode_340(i * 4 + j) = 0
                    MANU_iptmode_340(i * 4 + j) = 0
                    OP_mode_340(i * 4 + j) = 0
                    INT_factor_340(i * 4 + j) = 0
                    SCALING_factor_ratio_340(i * 4 + j) = 1
                Next j
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Writes the motion parameters of every card to 8134.par in the Windows directory, using file
    ''' number 2. OpenMode.Output replaces any existing file.
    ''' </summary>
    Sub Save_Config34()
        DesFile = WinDir & "\8134.par"
        FileOpen(2, DesFile, OpenMode.Output)
        Dim i As Integer

        For i = 0 To MAX_PCI_CARDS - 1
            ' Each card gets 15 lines, one per parameter array, and each line holds the card's
            ' four axis values. For example, card 1 uses indices 4 to 7, and its first line is
            ' Pos_Err_Range(4) through Pos_Err_Range(7).
            PrintLine(2, Pos_Err_Range(i * 4 + 0), Pos_Err_Range(i * 4 + 1), Pos_Err_Range(i * 4 + 2), Pos_Err_Range(i * 4 + 3))
            PrintLine(2, Move_Mode(i * 4 + 0), Move_Mode(i * 4 + 1), Move_Mode(i * 4 + 2), Move_Mode(i * 4 + 3))
            PrintLine(2, Repeat_Mode(i * 4 + 0), Repeat_Mode(i * 4 + 1), Repeat_Mode(i * 4 + 2), Repeat_Mode(i * 4 + 3))
            PrintLine(2, Curve_Mode(i * 4 + 0), Curve_Mode(i * 4 + 1), Curve_Mode(i * 4 + 2), Curve_Mode(i * 4 + 3))
            PrintLine(2, SVON_State(i * 4 + 0), SVON_State(i * 4 + 1), SVON_State(i * 4 + 2), SVON_State(i * 4 + 3))
            PrintLine(2, OM_Position1(i * 4 + 0), OM_Position1(i * 4 + 1), OM_Position1(i * 4 + 2), OM_Position1(i * 4 + 3))
            PrintLine(2, OM_Position2(i * 4 + 0), OM_Position2(i * 4 + 1), OM_Position2(i * 4 + 2), OM_Position2(i * 4 + 3))
            PrintLine(2, OM_Distance(i * 4 + 0), OM_Distance(i * 4 + 1), OM_Distance(i * 4 + 2), OM_Distance(i * 4 + 3))

            PrintLine(2, MP_Start_vel(i * 4 + 0), MP_Start_vel(i * 4 + 1), MP_Start_vel(i * 4 + 2), MP_Start_vel(i * 4 + 3))
            PrintLine(2, MP_Max_vel(i * 4 + 0), MP_Max_vel(i * 4 + 1), MP_Max_vel(i * 4 + 2), MP_Max_vel(i * 4 + 3))
            PrintLine(2, MP_Acceleration(i * 4 + 0), MP_Acceleration(i * 4 + 1), MP_Acceleration(i * 4 + 2), MP_Acceleration(i * 4 + 3))
            PrintLine(2, MP_Deceleration(i * 4 + 0), MP_Deceleration(i * 4 + 1), MP_Deceleration(i * 4 + 2), MP_Deceleration(i * 4 + 3))
            PrintLine(2, MP_S_Acceleration(i * 4 + 0), MP_S_Acceleration(i * 4 + 1), MP_S_Acceleration(i * 4 + 2), MP_S_Acceleration(i * 4 + 3))
            PrintLine(2, MP_S_Deceleration(i * 4 + 0), MP_S_Deceleration(i * 4 + 1), MP_S_Deceleration(i * 4 + 2), MP_S_Deceleration(i * 4 + 3))
            PrintLine(2, MP_Delay(i * 4 + 0), MP_Delay(i * 4 + 1), MP_Delay(i * 4 + 2), MP_Delay(i * 4 + 3))
        Next i

        FileClose(2)
    End Sub
	
''' <summary>
''' Marks bolInRWData for the duration of the save. The Finally block clears the flag whether
''' Save_Config34 succeeds or throws, and any exception is shown as a message instead of escaping
''' the click.
''' </summary>
Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
    bolInRWData = True
    Try
        Save_Config34()
        MsgBox("Save to " & WinDir & "\8134.par")
    Catch ex As Exception
        MsgBox(ex.Message)
    Finally
        bolInRWData = False
    End Try
End Sub
	
''' <summary>
''' Clears the form's open flag and sets IsInitializing False, so late events raised while the form
''' closes are ignored by every handler.
''' </summary>
Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
    boltwoaxisoperate34a = False
    DefInstance.IsInitializing = False
    Me.Close()
    ' The in_move entries for both axes are reset after Close is called.
    in_move(0) = 0 'disable thread read status 0
    in_move(1) = 0
End Sub
	
	
''' <summary>
''' Stores the panel-1 move distance for the selected axis in OM_Distance. The revert and error
''' handling are the same as for the deceleration box above.
''' </summary>
Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        
		
        If Not DefInstance.IsInitializing Then Return
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(Distance1.Text) = True Then
			OM_Distance(intChoiceAxisNo1) = CDbl(Distance1.Text)
		Else
			Distance1.Text = CStr(OM_Distance(intChoiceAxisNo1))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
''' <summary>
''' Panel-2 counterpart of Distance1, writing OM_Distance for intChoiceAxisNo2.
''' </summary>
Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        
		
        If Not DefInstance.IsInitializing Then Return
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(Distance2.Text) = True Then
			OM_Distance(intChoiceAxisNo2) = CDbl(Distance2.Text)
		Else
			Distance2.Text = CStr(OM_Distance(intChoiceAxisNo2))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	

    ''' <summary>
    ''' Clears existing plots, then makes the Y axis symmetric around zero using the magnitude of
    ''' the argument. For example, -300 or 300 both give a range of -300 to 300.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
		
		
		DChart1.ClearPlots()
		
        DChart1.YAxis.Maximum = System.Math.Abs(DChartMax)
        DChart1.YAxis.Minimum = -1 * System.Math.Abs(DChartMax)
		
    End Sub
	
    ''' <summary>
    ''' Returns a shallow copy made by Array.Clone, so element objects are shared with the source. A
    ''' Nothing input returns Nothing instead of throwing.
    ''' </summary>
    Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
        If src Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(src.Clone(), System.Array)

        End If
    End Function
	
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click

        DChart1.ClearPlots()
	End Sub

	''' <summary>
	''' Stores the panel-1 S-curve acceleration, following the same store-or-revert rule as the
	''' other parameter boxes.
	''' </summary>
	Private Sub S_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_1.TextChanged
        
        If Not DefInstance.IsInitializing Then Return
		
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(S_Acceleration_1.Text) = True Then
			MP_S_Acceleration(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)
		Else
			S_Acceleration_1.Text = CStr(MP_S_Acceleration(intChoiceAxisNo1))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
	Private Sub S_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_1.TextChanged
        
        If Not DefInstance.IsInitializing Then Return
		
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(S_Deceleration_1.Text) = True Then
			MP_S_Deceleration(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)
		Else
			S_Deceleration_1.Text = CStr(MP_S_Deceleration(intChoiceAxisNo1))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
	
	''' <summary>
	''' Panel-2 S-curve acceleration, stored under intChoiceAxisNo2.
	''' </summary>
	Private Sub S_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_2.TextChanged
		
        If Not DefInstance.IsInitializing Then Return
		
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(S_Acceleration_2.Text) = True Then
			MP_S_Acceleration(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)
		Else
			S_Acceleration_2.Text = CStr(MP_S_Acceleration(intChoiceAxisNo2))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
	''' <summary>
	''' Panel-2 S-curve deceleration, stored under intChoiceAxisNo2.
	''' </summary>
	Private Sub S_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_2.TextChanged
		
        If Not DefInstance.IsInitializing Then Return
		
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(S_Deceleration_2.Text) = True Then
			MP_S_Deceleration(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)
		Else
			S_Deceleration_2.Text = CStr(MP_S_Deceleration(intChoiceAxisNo2))
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
	''' <summary>
	''' MP_Delay holds the entered value multiplied by 1000. For example, typing 0.5 stores 500.
	''' </summary>
	Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
		
        If Not DefInstance.IsInitializing Then Return
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(Move_Delay_1.Text) = True Then
			MP_Delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
		Else
			' The revert path divides by 1000, so a stored 500 is shown again as 0.5, keeping the
			' box in the same scale the user types.
			Move_Delay_1.Text = CStr(MP_Delay(intChoiceAxisNo1) / 1000)
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
	''' <summary>
	''' Panel-2 delay, using the same times-1000 storage as Move_Delay_1.
	''' </summary>
	Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
		
        If Not DefInstance.IsInitializing Then Return
		On Error GoTo errHandler
		If para_flag = 1 Then Exit Sub
		If VB.IsNumeric(Move_Delay_2.Text) = True Then
			MP_Delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
		Else
			Move_Delay_2.Text = CStr(MP_Delay(intChoiceAxisNo2) / 1000)
		End If
		Exit Sub
		
errHandler: 
        MsgBox("Float Number required ")
		Exit Sub
    End Sub
	
	
''' <summary>
''' Selecting the T curve sets Curve_Mode to 0. The check that follows therefore takes the first
''' branch and disables the panel-1 S-curve boxes, which apply only to mode 1.
''' </summary>
Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventSender.Checked Then
        Curve_Mode(intChoiceAxisNo1) = 0
        If Curve_Mode(intChoiceAxisNo1) = 0 Then
            S_Deceleration_1.Enabled = False
            S_Acceleration_1.Enabled = False
        Else
            S_Deceleration_1.Enabled = True
            S_Acceleration_1.Enabled = True
        End If
    End If
End Sub


''' <summary>
''' Panel-2 T-curve selection. It sets mode 0 and disables the panel-2 S-curve boxes.
''' </summary>
Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventSender.Checked Then
        Curve_Mode(intChoiceAxisNo2) = 0
        If Curve_Mode(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If
    End If
End Sub


''' <summary>
''' Selecting the S curve sets Curve_Mode to 1. The check then takes the second branch and enables
''' the panel-1 S-curve boxes.
''' </summary>
Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventSender.Checked Then
        Curve_Mode(intChoiceAxisNo1) = 1
        If Curve_Mode(intChoiceAxisNo1) = 0 Then
            S_Deceleration_1.Enabled = False
            S_Acceleration_1.Enabled = False
        Else
            S_Deceleration_1.Enabled = True
            S_Acceleration_1.Enabled = True
        End If
    End If
End Sub


''' <summary>
''' Panel-2 S-curve selection. It sets mode 1 and enables the panel-2 S-curve boxes.
''' </summary>
Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventSender.Checked Then
        Curve_Mode(intChoiceAxisNo2) = 1
        If Curve_Mode(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If
    End If
End Sub

	
''' <summary>
''' Moves panel 1 to the next card and then refreshes the panel. The shared intChoiceCardNo and
''' intChoiceAxisNo are loaded from panel 1's selection, advanced, and copied back.
''' </summary>
Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
    If Not DefInstance.IsInitializing Then Exit Sub
    ' Suppresses the TextChanged handlers while DisplayData rewrites the boxes for the new axis.
    para_flag = 1
    intChoiceCardNo = intChoiceCardNo1
    intChoiceAxisNo = intChoiceAxisNo1

    NextChoiceCardNo(CARDS_PCI_8134_Status)

    ' If the new selection equals panel 2's card and axis, the selection is advanced one more time
    ' so both panels do not start on the same axis. Only this one extra step is taken.
    If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
        NextChoiceCardNo(CARDS_PCI_8134_Status)
    End If

    intChoiceCardNo1 = intChoiceCardNo
    intChoiceAxisNo1 = intChoiceAxisNo

    ' Configuration runs before the display refresh, and para_flag is cleared only after both have
    ' finished.
    ConfigurateData1()
    DisplayData()
    para_flag = 0
End Sub

	
''' <summary>
''' Same flow as Next_Card_1, but NextCoiceAxisNo advances the axis, with the same single extra step
''' if the result collides with panel 2.
''' </summary>
Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
    If Not DefInstance.IsInitializing Then Exit Sub
    para_flag = 1
    intChoiceCardNo = intChoiceCardNo1
    intChoiceAxisNo = intChoiceAxisNo1

    NextCoiceAxisNo(CARDS_PCI_8134_Status)

    If (intChoiceCardNo2 = intChoiceCardNo) And (intChoiceAxisNo2 = intChoiceAxisNo) Then
        NextCoiceAxisNo(CARDS_PCI_8134_Status)
    End If

    intChoiceCardNo1 = intChoiceCardNo
    intChoiceAxisNo1 = intChoiceAxisNo

    ConfigurateData1()
    DisplayData()
    para_flag = 0
End Sub

''' <summary>
''' Right-clicking a control opens help through frmhelp_txt, keyed by the control's name as a
''' string. Renaming a control therefore needs a matching help key. Other buttons do nothing.
''' </summary>
Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Start_Velocity_1")

    End If
End Sub

Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Maximum_Velocity_1")

    End If
End Sub

Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Move_Delay_1")

    End If
End Sub

Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("T_Acceleration_1")

    End If
End Sub

Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("T_Deceleration_1")

    End If
End Sub

Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("S_Acceleration_1")

    End If
End Sub

Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("S_Deceleration_1")

    End If
End Sub

Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Distance1")

    End If
End Sub

Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Next_Card_1")

    End If
End Sub

Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Next_Axis_1")

    End If
End Sub


Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Vel_T_Curve_1")

    End If
End Sub

Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Vel_S_Curve_1")

    End If
End Sub


Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Start_Velocity_2")

    End If
End Sub

Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Maximum_Velocity_2")

    End If
End Sub

Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("Move_Delay_2")

    End If
End Sub

''' <summary>
''' Panel-2 T-acceleration help, following the same right-click pattern as the other help handlers.
''' </summary>
Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If eventArgs.Button = MouseButtons.Right Then
        frmhelp_txt("T_Acceleration_2")

    End If
End Sub

End Class
