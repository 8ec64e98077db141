' Drives a two-axis operation form for a PCI-8164 card. Timer1_Tick polls each selected axis's I/O
' status word, current speed and command position, and shows them on lamp panels, a chart and text
' boxes; it also unlocks an axis's controls once a non-repeating move is done. The TextChanged and
' CheckedChanged handlers write edited values into per-axis parameter arrays indexed by
' intChoiceAxisNo1 and intChoiceAxisNo2. DisplayData copies those arrays back into the controls.
' The handlers share the globals para_flag, which stops text handlers from storing while it is 1,
' and timer1go, which keeps timer ticks from overlapping.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate64
	Inherits System.Windows.Forms.Form
	
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
	Public WithEvents Command_Position_2 As System.Windows.Forms.TextBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Distance2 As System.Windows.Forms.TextBox
	Public WithEvents Repeat_Mode_ON_2 As System.Windows.Forms.RadioButton
	Public WithEvents Repeat_Mode_OFF_2 As System.Windows.Forms.RadioButton
	Public WithEvents Start_Velocity_2 As System.Windows.Forms.TextBox
	Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
	Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox
	''' <summary>
	''' Lamp panels for the first axis (DBoolean5) and the second axis (DBoolean8). Timer1_Tick sets
	''' each lamp from one bit of that axis's I/O status word.
	''' </summary>
	Public WithEvents DBoolean8 As AxADUILib.AxDBoolean
	Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
	Public WithEvents Distance1 As System.Windows.Forms.TextBox
	Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
	Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
	Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
	Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
	
	''' <summary>
	''' Runs only while DefInstance.IsInitializing is True and the card type is "PCI-8164". It reads
	''' both axes in a fixed order: I/O lamps, then speeds and chart, then command positions, then
	''' the re-enable checks.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
		Dim commandPos As Integer
		Dim ioStatus As Integer
		Dim signal_mode As Integer
		Dim vel As Double
		
        ' Any error from a driver call or a control jumps to labelerror. That handler only clears
        ' timer1go, so the next tick can run; displays not yet reached keep their old values for
        ' that tick.
        On Error GoTo labelerror
		
        If ChoiceCardType = "PCI-8164" Then
            If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
            ' timer1go acts as a busy flag. It is set here and cleared at the end or on error, so
            ' a tick that arrives while another is still in progress returns at once.
            If timer1go = False Then
                timer1go = True
            Else
                Exit Sub
            End If
            Call B_8164_get_io_status(intChoiceAxisNo1, ioStatus)
            ' Input bits 0-4 map to lamps 9 down to 5, bits 8-9 to lamps 4-3, bit 11 to lamp 2 and
            ' bits 12-13 to lamps 1-0. Bits 5-7 and 10 are not shown. The masked value is passed
            ' as is, so with ioStatus = &H101, lamp 9 gets 1 and lamp 4 gets 256.
            DBoolean5.SetState(9, ioStatus And 1)
            DBoolean5.SetState(8, ioStatus And 2)
            DBoolean5.SetState(7, ioStatus And 4)
            DBoolean5.SetState(6, ioStatus And 8)
            DBoolean5.SetState(5, ioStatus And 16)
            DBoolean5.SetState(4, ioStatus And 256)
            DBoolean5.SetState(3, ioStatus And 512)
            If Not signal_mode <= 1 Then DBoolean5.SetState(2, ioStatus And 2048)
            DBoolean5.SetState(1, ioStatus And 4096)
            DBoolean5.SetState(0, ioStatus And 8192)
            ' ioStatus is reused for the second axis, with the same bit-to-lamp mapping as the
            ' first.
            Call B_8164_get_io_status(intChoiceAxisNo2, ioStatus)
            DBoolean8.SetState(9, ioStatus And 1)
            DBoolean8.SetState(8, ioStatus And 2)
            DBoolean8.SetState(7, ioStatus And 4)
            DBoolean8.SetState(6, ioStatus And 8)
            DBoolean8.SetState(5, ioStatus And 16)
            DBoolean8.SetState(4, ioStatus And 256)
            DBoolean8.SetState(3, ioStatus And 512)
            If Not signal_mode <= 1 Then DBoolean8.SetState(2, ioStatus And 2048)
            DBoolean8.SetState(1, ioStatus And 4096)
            DBoolean8.SetState(0, ioStatus And 8192)
            
            ' The driver speed is multiplied by the axis's move_direction entry to give a signed
            ' value. For example, 500 with a direction of -1 is stored and shown as -500.
            Call B_8164_get_current_speed(intChoiceAxisNo1, vel)
            velcityarray(0) = vel * move_direction(intChoiceAxisNo1)
            Show_Vel_1.Text = CStr(velcityarray(0))
            Call B_8164_get_current_speed(intChoiceAxisNo2, vel)
            velcityarray(1) = vel * move_direction(intChoiceAxisNo2)
            Show_Vel_2.Text = CStr(velcityarray(1))
            ' Both signed speeds go to the chart as one two-element array, with the first axis at
            ' index 0.
            DChart1.PlotCharts(velcityarray, 2)
            
            Call B_8164_get_command(intChoiceAxisNo1, commandPos)
            ' Str puts a leading space before non-negative numbers, so 1200 is shown as " 1200".
            Command_Position_1.Text = Str(commandPos)
            Call B_8164_get_command(intChoiceAxisNo2, commandPos)
            Command_Position_2.Text = Str(commandPos)
            
            ' Applies only in non-repeat mode. The Frame6.Enabled = False test means the controls
            ' are unlocked once, on the first tick after B_8164_motion_done returns 0, and not
            ' again while they are already enabled.
            If Repeat_Mode_OFF_1.Checked = True Then
                If B_8164_motion_done(intChoiceAxisNo1) = 0 And Frame6.Enabled = False Then
                    Next_Card_1.Enabled = True
                    ' Next_Axis_1 is re-enabled only when the operation mode index is 0. The
                    ' second-axis block below enables Next_Axis_2 in every mode.
                    If cbo_Operation_Mode.SelectedIndex = 0 Then Next_Axis_1.Enabled = True
                    Frame6.Enabled = True
                    cmd_GO_UP_1.Enabled = True
                    cmd_GO_DOWN_1.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            
            If Repeat_Mode_OFF_2.Checked = True Then
                If B_8164_motion_done(intChoiceAxisNo2) = 0 And Frame8.Enabled = False Then
                    Next_Card_2.Enabled = True
                    Next_Axis_2.Enabled = True
                    Frame8.Enabled = True
                    cmd_GO_UP_2.Enabled = True
                    cmd_GO_DOWN_2.Enabled = True
                    cbo_Operation_Mode.Enabled = True
                    Save_Config.Enabled = True
                    Close_Renamed.Enabled = True
                End If
            End If
            
            ' Reached only after every step succeeded. Clearing the flag here lets the next tick
            ' do a full update.
            timer1go = False
        End If
        Exit Sub
labelerror:
        timer1go = False
	End Sub
	
	''' <summary>
	''' Loads the stored parameters of both selected axes into the controls and relabels the frames
	''' and buttons. Setting Checked or Text raises the handlers below; while para_flag is 1, the
	''' text handlers store nothing.
	''' </summary>
	Private Sub DisplayData()
		
		' The repeat mode is stored as a number. Under Option Strict Off any nonzero value checks
		' the ON button and 0 checks OFF, so exactly one of the pair ends up checked.
		Repeat_Mode_ON_1.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo1)
		Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
		
		Vel_S_Curve_1.Checked = Single_axis_move_profile(intChoiceAxisNo1)
		Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))
		
		' SVON_logic works the same way: a nonzero value checks option 1 and 0 checks option 0.
		grp_SVON_logic_A_1.Checked = CInt(SVON_logic(intChoiceAxisNo1))
		grp_SVON_logic_A_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo1))
		
		Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))
		Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))
		Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))
		Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
		Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
		
		T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
		T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
		S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
		S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))
		
		' The delay is stored in thousandths and shown divided by 1000. For example, 2500 is shown
		' as 2.5.
		Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000.0#)
		
		' The S-curve fields are usable only when the profile value is nonzero, which matches
		' Vel_S_Curve_1 being checked. A value of 0 (T-curve) disables them.
		If Single_axis_move_profile(intChoiceAxisNo1) = False Then
			S_Acceleration_1.Enabled = False
			S_Deceleration_1.Enabled = False
		Else
			S_Acceleration_1.Enabled = True
			S_Deceleration_1.Enabled = True
		End If
		
		Repeat_Mode_ON_2.Checked = Single_axis_move_repeat_mode(intChoiceAxisNo2)
		Repeat_Mode_OFF_2.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))
		
		Vel_S_Curve_2.Checked = Single_axis_move_profile(intChoiceAxisNo2)
		Vel_T_Curve_2.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo2))
		
		grp_SVON_logic_B_1.Checked = CInt(SVON_logic(intChoiceAxisNo2))
		grp_SVON_logic_B_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo2))
		
		Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))
		Position2_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo2))
		Position2_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo2))
		
		Start_Velocity_2.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo2))
		Maximum_Velocity_2.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo2))
		
		T_Acceleration_2.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo2))
		T_Deceleration_2.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo2))
		
		S_Acceleration_2.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo2))
		S_Deceleration_2.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo2))
		
		Move_Delay_2.Text = Str(Single_axis_move_delay(intChoiceAxisNo2) / 1000.0#)
		
		If Single_axis_move_profile(intChoiceAxisNo2) = False Then
			S_Acceleration_2.Enabled = False
			S_Deceleration_2.Enabled = False
		Else
			S_Acceleration_2.Enabled = True
			S_Deceleration_2.Enabled = True
		End If
		
		' Captions are built from the selected card and axis numbers. For example, card 0 and axis
		' 3 give "Card 0 Axis 3".
		Frame6.Text = "Card " & CStr(intChoiceCardNo1) & " Axis " & CStr(intChoiceAxisNo1)
		Frame8.Text = "Card " & CStr(intChoiceCardNo2) & " Axis " & CStr(intChoiceAxisNo2)
		Button1.Text = "Axis" & CStr(intChoiceAxisNo1) & " Reset"
		Button2.Text = "Axis" & CStr(intChoiceAxisNo2) & " Reset"
		Label20.Text = "Axis " & CStr(intChoiceAxisNo1) & ":"
		Label21.Text = "Axis " & CStr(intChoiceAxisNo2) & ":"
		Frame9.Text = "Axis " & CStr(intChoiceAxisNo1)
		Frame2.Text = "Axis " & CStr(intChoiceAxisNo2)
		
	End Sub
	
	''' <summary>
	''' Stores the typed start velocity for the first axis. Text that CDbl cannot parse, including
	''' an empty box, raises an error. The error is caught, the user sees a message, and the array
	''' keeps its previous value.
	''' </summary>
	Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
		Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores the first axis's maximum velocity, then rescales the chart to the larger of the two
	''' maximums. For example, 5000 against 3000 passes 5000. If the other box is not numeric, the
	''' value is still stored but the comparison fails and the message is shown.
	''' </summary>
	Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		
		Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		
        Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores the first axis's deceleration time, using the same parse-or-message pattern as the
	''' velocity handlers.
	''' </summary>
	Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
		Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores the first axis's acceleration time. Parse failures show the message and leave the
	''' stored value unchanged.
	''' </summary>
	Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' CheckedChanged fires for the button being unchecked as well as the one being checked, so
	''' only the newly checked button acts. It stores 0 and then notifies through
	''' ChoiceAxisNo1_DataChanged. eventSender.Checked is late-bound, which Option Strict Off
	''' allows.
	''' </summary>
	Private Sub Repeat_Mode_OFF_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_1.CheckedChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0
            ChoiceAxisNo1_DataChanged()
		End If
	End Sub
	
	''' <summary>
	''' Stores 1 as the first axis's repeat mode when this button becomes checked.
	''' </summary>
	Private Sub Repeat_Mode_ON_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1
            ChoiceAxisNo1_DataChanged()
		End If
	End Sub
	
	''' <summary>
	''' The handlers from here on mirror the first axis's handlers, using intChoiceAxisNo2 as the
	''' array index.
	''' </summary>
	Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
		Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
        ' Uses the same comparison as the first axis's handler, so the chart range follows the
        ' larger maximum whichever box was edited.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Acceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	Private Sub T_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_2.TextChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		
        On Error GoTo Err_Renamed
        If para_flag = 1 Then Exit Sub
		Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
		Exit Sub
		
Err_Renamed: 
        MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores 0 as the second axis's repeat mode and notifies through ChoiceAxisNo2_DataChanged.
	''' </summary>
	Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
            ChoiceAxisNo2_DataChanged()
		End If
	End Sub
	
	''' <summary>
	''' Stores 1 as the second axis's repeat mode when this button becomes checked.
	''' </summary>
	Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
		If Not twoaxisoperate64.DefInstance.IsInitializing Then Exit Sub
		If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
            ChoiceAxisNo2_DataChanged()
		End If
	End Sub
	
End Class
