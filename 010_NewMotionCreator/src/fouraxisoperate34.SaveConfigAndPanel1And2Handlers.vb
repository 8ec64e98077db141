' Saves axis motion settings to a parameter file and handles the controls of two axis panels on
' the form. Save_Config34 writes the shared per-axis arrays card by card, four axes per line, and
' indexes each axis as card * 4 + axis. The TextChanged and CheckedChanged handlers copy user
' input into those same arrays at the axis each panel has selected (intChoiceAxisNo1 or
' intChoiceAxisNo2). They skip work while para_flag is 1, which the Next_Card_1 and Next_Axis_1
' handlers set while they move panel 1 to another card or axis and redisplay it. Right-clicking
' most panel controls opens help text keyed by the control's name.
Option Strict Off
Option Explicit On
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Imports AxDBGRAPHLib
Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
	
	
	' Flag
	
	Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
	''' <summary>
	''' The S-curve text boxes of panel 1 (S_Acceleration_1 here, with S_Deceleration_1) and panel 2
	''' (the next two) are enabled or disabled by the curve-mode handlers below, depending on
	''' Curve_Mode of the panel's axis.
	''' </summary>
	Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
	Public WithEvents S_Acceleration_2 As System.Windows.Forms.TextBox
	Public WithEvents S_Deceleration_2 As System.Windows.Forms.TextBox
	
	''' <summary>
	''' Writes fifteen lines per card, each holding the four axis values of one parameter array. The
	''' file layout is fixed only by the order of the PrintLine calls, so any code that reads the
	''' file back must use the same order. For example, card 1 writes elements 4 through 7 of every
	''' array.
	''' </summary>
	Public Sub Save_Config34()
		Dim index As Integer
		
		' OpenMode.Output creates the file or overwrites it, so each save replaces the whole file.
		' File number 2 is fixed, and FileOpen raises an error if that number is already open
		' elsewhere.
		DesFile = WinDir & "\8134.par"
		FileOpen(2, DesFile, OpenMode.Output)
		
		' Every array written here must hold at least MAX_PCI_CARDS * 4 elements, or the last
		' card's indices run past the end.
		For index = 0 To MAX_PCI_CARDS - 1
			' The first five lines per card hold the mode and state settings: position error
			' range, move mode, repeat mode, curve mode and servo-on state.
			PrintLine(2, Pos_Err_Range(index * 4 + 0), Pos_Err_Range(index * 4 + 1), Pos_Err_Range(index * 4 + 2), Pos_Err_Range(index * 4 + 3))
			PrintLine(2, Move_Mode(index * 4 + 0), Move_Mode(index * 4 + 1), Move_Mode(index * 4 + 2), Move_Mode(index * 4 + 3))
			PrintLine(2, Repeat_Mode(index * 4 + 0), Repeat_Mode(index * 4 + 1), Repeat_Mode(index * 4 + 2), Repeat_Mode(index * 4 + 3))
			PrintLine(2, Curve_Mode(index * 4 + 0), Curve_Mode(index * 4 + 1), Curve_Mode(index * 4 + 2), Curve_Mode(index * 4 + 3))
			PrintLine(2, SVON_State(index * 4 + 0), SVON_State(index * 4 + 1), SVON_State(index * 4 + 2), SVON_State(index * 4 + 3))
			
			' The next three lines hold the two positions and the distance that panels 1 and 2
			' edit through Distance1 and Distance2.
			PrintLine(2, OM_Position1(index * 4 + 0), OM_Position1(index * 4 + 1), OM_Position1(index * 4 + 2), OM_Position1(index * 4 + 3))
			PrintLine(2, OM_Position2(index * 4 + 0), OM_Position2(index * 4 + 1), OM_Position2(index * 4 + 2), OM_Position2(index * 4 + 3))
			PrintLine(2, OM_Distance(index * 4 + 0), OM_Distance(index * 4 + 1), OM_Distance(index * 4 + 2), OM_Distance(index * 4 + 3))
			
			' The last seven lines hold the motion profile: start and maximum velocity, T and S
			' acceleration and deceleration, and the delay stored by the Move_Delay handlers in
			' its scaled form.
			PrintLine(2, MP_Start_vel(index * 4 + 0), MP_Start_vel(index * 4 + 1), MP_Start_vel(index * 4 + 2), MP_Start_vel(index * 4 + 3))
			PrintLine(2, MP_Max_vel(index * 4 + 0), MP_Max_vel(index * 4 + 1), MP_Max_vel(index * 4 + 2), MP_Max_vel(index * 4 + 3))
			PrintLine(2, MP_Acceleration(index * 4 + 0), MP_Acceleration(index * 4 + 1), MP_Acceleration(index * 4 + 2), MP_Acceleration(index * 4 + 3))
			PrintLine(2, MP_Deceleration(index * 4 + 0), MP_Deceleration(index * 4 + 1), MP_Deceleration(index * 4 + 2), MP_Deceleration(index * 4 + 3))
			PrintLine(2, MP_S_Acceleration(index * 4 + 0), MP_S_Acceleration(index * 4 + 1), MP_S_Acceleration(index * 4 + 2), MP_S_Acceleration(index * 4 + 3))
			PrintLine(2, MP_S_Deceleration(index * 4 + 0), MP_S_Deceleration(index * 4 + 1), MP_S_Deceleration(index * 4 + 2), MP_S_Deceleration(index * 4 + 3))
			PrintLine(2, MP_Delay(index * 4 + 0), MP_Delay(index * 4 + 1), MP_Delay(index * 4 + 2), MP_Delay(index * 4 + 3))
		Next index
		
		' Closing the file number flushes the buffered lines to disk and frees number 2 for the
		' next save.
		FileClose(2)
		
	End Sub
	
	Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
		' bolInRWData stays True for the length of the write. The Finally block clears it whether
		' the save succeeds or throws.
		bolInRWData = True
		Try
			Save_Config34()
			MsgBox("Save to " & WinDir & "\8134.par")
		Catch ex As Exception
			' Any file error, such as a missing folder or a locked file, is shown as a message
			' rather than ending the program.
			MsgBox(ex.Message)
		Finally
			bolInRWData = False
		End Try
	End Sub
	
	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		' Clears the form's open flag and its IsInitializing state before closing, so the handlers
		' in this file, which act only while IsInitializing is True, stop storing input.
		bolfouraxisoperate34a = False
		fouraxisoperate34.DefInstance.IsInitializing = False
		Me.Close()
		' Me.Close does not end this method, so the reset of the four in_move entries still runs
		' after the form closes.
		in_move(0) = 0
		in_move(1) = 0
		in_move(2) = 0
		in_move(3) = 0
	End Sub
	
	Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
		
		' This guard, repeated in every handler here, makes the handler act only while the form's
		' IsInitializing is True.
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		' Any runtime error in the conversion below jumps to Label1 and shows the message instead
		' of raising it.
		On Error GoTo Label1
		
		' para_flag is 1 while Next_Card_1 or Next_Axis_1 reloads the panel, so text changes
		' during that switch are not stored into the newly chosen axis.
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Distance1.Text) Then
			' Stores into the axis currently shown in panel 1, not into a fixed index.
			OM_Distance(intChoiceAxisNo1) = CDbl(Distance1.Text)
		Else
			' Non-numeric input is replaced by the stored value. That assignment fires TextChanged
			' again, and the second pass finds numeric text and stores the same value back.
			Distance1.Text = CStr(OM_Distance(intChoiceAxisNo1))
		End If
		Exit Sub
		
Label1: 
		MsgBox("Float Number required ")
		
	End Sub
	
	Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
		
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		On Error GoTo Label1
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Distance2.Text) Then
			' Same path as Distance1, but the value goes to the axis selected in panel 2.
			OM_Distance(intChoiceAxisNo2) = CDbl(Distance2.Text)
		Else
			Distance2.Text = CStr(OM_Distance(intChoiceAxisNo2))
		End If
		Exit Sub
		
Label1: 
		MsgBox("Float Number required ")
		
	End Sub
	
	''' <summary>
	''' Clears the chart, then sets a Y range symmetric about zero from the magnitude of the
	''' argument. For example, DChartMax = -250 gives a maximum of 250 and a minimum of -250, and 0
	''' collapses the range to a single point.
	''' </summary>
	Private Sub DChartMaxMin(ByVal DChartMax As Double)
		DChart1.ClearPlots()
		DChart1.YAxis.Maximum = Math.Abs(DChartMax)
		DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
	End Sub
	
	''' <summary>
	''' Returns a shallow clone typed as System.Array, so the elements of a reference-type array are
	''' shared with the source. A Nothing source returns Nothing.
	''' </summary>
	Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
		If src Is Nothing Then
			CopyArray = Nothing
		Else
			Return CType(src.Clone(), System.Array)
		End If
	End Function
	
	Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
		DChart1.ClearPlots()
	End Sub
	
	Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
		
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		On Error GoTo Label1
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Move_Delay_1.Text) Then
			' The box shows MP_Delay divided by 1000. For example, typing 0.5 stores 500, and
			' reverting bad input shows 500 / 1000 = 0.5 again.
			MP_Delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
		Else
			Move_Delay_1.Text = CStr(MP_Delay(intChoiceAxisNo1) / 1000)
		End If
		Exit Sub
		
Label1: 
		MsgBox("Float Number required ")
		
	End Sub
	
	Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
		
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		On Error GoTo Label1
		
		If para_flag = 1 Then Exit Sub
		If IsNumeric(Move_Delay_2.Text) Then
			' Same scaling as Move_Delay_1, applied to the axis selected in panel 2.
			MP_Delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
		Else
			Move_Delay_2.Text = CStr(MP_Delay(intChoiceAxisNo2) / 1000)
		End If
		Exit Sub
		
Label1: 
		MsgBox("Float Number required ")
		
	End Sub
	
	''' <summary>
	''' Acts only on the event for the control that becomes checked; eventSender.Checked is resolved
	''' late-bound, which Option Strict Off allows. Because Curve_Mode is set to 0 just before the
	''' test, this handler always takes the disabling branch.
	''' </summary>
	Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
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
	''' Panel 2 counterpart: selecting the T curve sets mode 0 for panel 2's axis and disables its
	''' S-curve boxes.
	''' </summary>
	Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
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
	''' Sets mode 1, so the test always takes the Else branch and enables panel 1's S-curve
	''' acceleration and deceleration boxes.
	''' </summary>
	Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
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
	''' Panel 2 counterpart: mode 1 for panel 2's axis enables its S-curve boxes.
	''' </summary>
	Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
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
	
	Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
		Dim ii As Integer
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' para_flag = 1 makes the TextChanged handlers ignore the text that DisplayData puts into
		' the panel during the switch. It is reset to 0 only at the end.
		para_flag = 1
		' Copies panel 1's selection into the shared card and axis pair that NextChoiceCardNo is
		' given to advance, with the status of the PCI-8134 cards as its argument.
		intChoiceCardNo = intChoiceCardNo1
		intChoiceAxisNo = intChoiceAxisNo1
		NextChoiceCardNo(CARDS_PCI_8134_Status)
		
		' Makes up to three passes so the new selection does not match the card and axis held by
		' panels 2, 3 or 4. For example, if the step lands on panel 2's axis, the first pass
		' advances again. If that lands on panel 3's axis, the second pass advances once more.
		For ii = 0 To 2
			If (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then
				NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo) Then 
				NextChoiceCardNo(CARDS_PCI_8134_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo) Then 
				NextChoiceCardNo(CARDS_PCI_8134_Status)
			End If
		Next ii
		' Only the final candidate is written back to panel 1. ConfigurateData1 and DisplayData
		' then run with para_flag still 1.
		intChoiceCardNo1 = intChoiceCardNo
		intChoiceAxisNo1 = intChoiceAxisNo
		ConfigurateData1()
		DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Same selection and collision passes as Next_Card_1, but each step calls NextCoiceAxisNo to
	''' change the axis instead of the card.
	''' </summary>
	Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
		Dim ii As Integer
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		para_flag = 1
		intChoiceCardNo = intChoiceCardNo1
		intChoiceAxisNo = intChoiceAxisNo1
		' The first step moves panel 1's copied selection once before the loop checks it against
		' the other panels' selections.
		NextCoiceAxisNo(CARDS_PCI_8134_Status)
		
		For ii = 0 To 2
			If (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then
				NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo) Then 
				NextCoiceAxisNo(CARDS_PCI_8134_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo) Then 
				NextCoiceAxisNo(CARDS_PCI_8134_Status)
			End If
		Next ii
		
		' Commits the result to panel 1 before reloading and redisplaying, so ConfigurateData1 and
		' DisplayData see the new axis.
		intChoiceCardNo1 = intChoiceCardNo
		intChoiceAxisNo1 = intChoiceAxisNo
		ConfigurateData1()
		DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Right-click help for panel 1 controls: only the right button opens help, and the string
	''' passed to frmhelp_txt must match the help entry for this control.
	''' </summary>
	Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Start_Velocity_1")
		End If
	End Sub
	
	Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Maximum_Velocity_1")
		End If
	End Sub
	
	Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Move_Delay_1")
		End If
	End Sub
	
	''' <summary>
	''' The T acceleration and deceleration boxes are right-click only here; no handler in this file
	''' stores their values.
	''' </summary>
	Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_Acceleration_1")
		End If
	End Sub
	
	Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_Deceleration_1")
		End If
	End Sub
	
	''' <summary>
	''' The S-curve boxes can still open help only while the mouse reaches them; this handler runs
	''' only when the control gets the MouseDown.
	''' </summary>
	Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Acceleration_1")
		End If
	End Sub
	
	Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Deceleration_1")
		End If
	End Sub
	
	Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Distance1")
		End If
	End Sub
	
	''' <summary>
	''' Help for the card and axis stepping buttons; this right-click handler runs alongside the
	''' Click handler above, which is a separate event.
	''' </summary>
	Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Card_1")
		End If
	End Sub
	
	Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Axis_1")
		End If
	End Sub
	
	Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_T_Curve_1")
		End If
	End Sub
	
	Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_S_Curve_1")
		End If
	End Sub
	
	''' <summary>
	''' Right-click help for panel 2 controls follows the same pattern, with keys ending in _2.
	''' </summary>
	Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Start_Velocity_2")
		End If
	End Sub
	
	Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Maximum_Velocity_2")
		End If
	End Sub
	
	Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Move_Delay_2")
		End If
	End Sub
	
	Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_Acceleration_2")
		End If
	End Sub
	
	Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_Deceleration_2")
		End If
	End Sub
	
	Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Acceleration_2")
		End If
	End Sub
	
	Private Sub S_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Deceleration_2")
		End If
	End Sub

	
	Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Distance2")
		End If
	End Sub
	
	''' <summary>
	''' Panel 2's Next_Card and Next_Axis buttons are handled here only for help; no click handler
	''' for them is in this file.
	''' </summary>
	Private Sub Next_Card_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Card_2")
		End If
	End Sub
	
	Private Sub Next_Axis_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Axis_2")
		End If
	End Sub
	
	''' <summary>
	''' The panel 2 repeat-mode buttons are handled here only for right-click help; no handler in
	''' this file changes Repeat_Mode.
	''' </summary>
	Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Repeat_Mode_OFF_2")
		End If
	End Sub
	
	Private Sub Repeat_Mode_ON_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Repeat_Mode_ON_2")
		End If
	End Sub
	
	Private Sub Vel_T_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_T_Curve_2")
		End If
	End Sub
	
	''' <summary>
	''' This is the last help handler; the help key is the control name passed as a literal string.
	''' </summary>
	Private Sub Vel_S_Curve_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
		If fouraxisoperate34.DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_S_Curve_2")
		End If
	End Sub
	
End Class
