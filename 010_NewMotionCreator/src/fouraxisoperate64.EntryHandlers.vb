' Copies edits from the four-axis form's text boxes and radio buttons into per-axis parameter
' arrays, indexed by intChoiceAxisNo1 to intChoiceAxisNo4. Every handler returns at once unless
' DefInstance.IsInitializing is True. The text handlers also return when para_flag is 1, so text
' can be placed in the boxes then without being stored back. In the text handlers, any runtime
' error after the trap is set, such as a failed number conversion, jumps to a message box asking
' for a float, and the rest of that handler does not run. Editing a maximum velocity box also
' calls DChartMaxMin with the largest of the four axis maxima, and the profile radio buttons store
' 0 or 1 and disable or enable that axis's S-curve boxes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_speed_max[intChioceAxisNo2];//2軸最大移動速度
	Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged

		' The handler does nothing unless DefInstance.IsInitializing is True. Every other handler
		' in this class starts with the same test, so a TextChanged or CheckedChanged raised while
		' it is False leaves all arrays and controls untouched.
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		' From here on, any runtime error jumps to DigitalErrorHandler. The error is not raised
		' again, so the form sees no exception and only the message box appears.
		On Error GoTo DigitalErrorHandler

		' When para_flag is 1 the handler exits after the error trap is set. Text written into the
		' box while the flag is 1 is therefore not copied into the array and does not move the
		' chart.
		If para_flag = 1 Then
			Exit Sub
		End If

		' With Option Strict Off, the text is converted implicitly to the array's element type. If
		' that conversion fails, control goes to the error handler and the chart step below is
		' skipped.
		Single_axis_move_speed_max(intChoiceAxisNo2) = Maximum_Velocity_2.Text

		' This picks which axis maximum goes to DChartMaxMin: the first of boxes 1 to 3 that is
		' greater than or equal to each of the other three, otherwise box 4. Because the tests use
		' >=, ties go to the lower number: with 100, 250, 250 and 50, the first test fails (100 <
		' 250) and the second passes, so axis 2 is used. VB's And does not short-circuit, so all
		' four boxes are parsed, and bad text in any of them ends in the error message.
		If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			' The argument comes from the array entry, not from the box text. For any axis other
			' than the edited one, this is whatever was last stored in that entry.
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
		ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
		ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
		Else
			' This branch is reached only when box 4 is strictly greater than each of boxes 1 to
			' 3, e.g. 10, 20, 30, 40. If box 4 ties with a lower box, that lower axis wins
			' instead.
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
		End If


		' This is the normal exit. Without it, execution would fall through into the label and
		' show the message after every valid edit.
		Exit Sub
DigitalErrorHandler:
		' The message is the only reaction to a bad entry. The box keeps the typed text, and the
		' array keeps its old value, or the new one if only the comparison step failed.
		MsgBox("Float Number required ")

	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_speed_max[intChioceAxisNo3];//3軸最大移動速度
	Private Sub Maximum_Velocity_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_3.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Same flow as the axis 2 handler: store this axis's value first, then compare all four
		' boxes to choose the chart maximum.
		Single_axis_move_speed_max(intChoiceAxisNo3) = Maximum_Velocity_3.Text

		' With all four boxes at 500, the first test passes and axis 1's stored maximum is sent to
		' DChartMaxMin, even though box 3 was the one edited.
		If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
		ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
		ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
		Else
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
		End If


		Exit Sub
DigitalErrorHandler:
		' Reached also when another velocity box is empty: CDbl of an empty string fails. Clearing
		' any one box to retype it therefore shows the message on each keystroke.
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_speed_max[intChioceAxisNo4];//4軸最大移動速度
	Private Sub Maximum_Velocity_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_4.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4's entry is stored before the comparison. A failure in the comparison still leaves
		' the new maximum in the array.
		Single_axis_move_speed_max(intChoiceAxisNo4) = Maximum_Velocity_4.Text

		' Box 4 can only win through the Else branch below, because none of the three tests checks
		' it as a candidate.
		If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
		ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
		ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
		Else
			Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
		End If


		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_time_acc[intChioceAxisNo2];//2軸目加速時間
	Private Sub T_Acceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Only the stored acceleration time for axis 2 changes. Unlike the velocity handlers, no
		' chart or control is refreshed.
		Single_axis_move_time_acc(intChoiceAxisNo2) = T_Acceleration_2.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_time_acc[intChioceAxisNo3];//3軸目加速時間
	Private Sub T_Acceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_3.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' The value is stored through implicit conversion with no range check. Zero or negative
		' text is kept as entered if it converts.
		Single_axis_move_time_acc(intChoiceAxisNo3) = T_Acceleration_3.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_time_acc[intChioceAxisNo4];//4軸目加速時間
	Private Sub T_Acceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_4.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4 acceleration time; same trap-then-flag order as the other text handlers.
		Single_axis_move_time_acc(intChoiceAxisNo4) = T_Acceleration_4.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_time_dec[intChioceAxisNo2];//2軸目減速時間
	Private Sub T_Deceleration_2_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_2.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' The deceleration time is stored on its own and does not affect the acceleration entry or
		' the chart.
		Single_axis_move_time_dec(intChoiceAxisNo2) = T_Deceleration_2.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'----------------------------------------------------------------------------------------
	'Single_axis_move_time_dec[intChioceAxisNo3];//3軸減速時間
	Private Sub T_Deceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_3.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 3 deceleration time; a text that fails conversion leaves the previous array value
		' in place.
		Single_axis_move_time_dec(intChoiceAxisNo3) = T_Deceleration_3.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'----------------------------------------------------------------------------------------
	'Single_axis_move_time_dec[intChioceAxisNo4];//4軸減速時間
	Private Sub T_Deceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_4.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4 deceleration time; only this one array element is written.
		Single_axis_move_time_dec(intChoiceAxisNo4) = T_Deceleration_4.Text


		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Move_Delay_2;//2Move_Delay();
	Private Sub Move_Delay_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_2.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' CDbl parses the text, then the result is multiplied by 1000 before storing. Typing 0.25
		' stores 250, and typing 2 stores 2000. Text CDbl cannot parse, including an empty box,
		' goes to the error handler and the old value stays.
		Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Move_Delay_3;//3Move_Delay();
	Private Sub Move_Delay_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_3.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Same scaling by 1000 as axis 2: entering 1.5 stores 1500 for axis 3.
		Single_axis_move_delay(intChoiceAxisNo3) = CDbl(Move_Delay_3.Text) * 1000

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Move_Delay_4;//4Move_Delay();
	Private Sub Move_Delay_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_4.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' For axis 4 the delay array holds the box value times 1000. Any code that writes this box
		' from the array must divide by 1000 to show the same number.
		Single_axis_move_delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	Private Sub Distance2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance2.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' The relative distance for axis 2 is stored through implicit conversion. Nothing here
		' checks its sign or range.
		Single_axis_move_position_rel(intChoiceAxisNo2) = Distance2.Text


		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	Private Sub Distance3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance3.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 3 relative distance, written to the same array as Distance2 and Distance4 at a
		' different index.
		Single_axis_move_position_rel(intChoiceAxisNo3) = Distance3.Text


		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	Private Sub Distance4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance4.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4 relative distance. There is no chart or control update, so the new value takes
		' effect only where the array is read.
		Single_axis_move_position_rel(intChoiceAxisNo4) = Distance4.Text


		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub


	'---------------------------------------------------------------------------------------------
	Private Sub Position3_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position3_1.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		' Here the trap is set directly before the para_flag test. The order makes no difference,
		' because the flag test cannot raise an error.
		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Position3_1 writes axis 3's entry in the abs1 array. The Position*_2 boxes below write
		' the separate abs2 array.
		Single_axis_move_position_abs1(intChoiceAxisNo3) = Position3_1.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'---------------------------------------------------------------------------------------------
	Private Sub Position4_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_1.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4's abs1 entry. The digit before the underscore in the control name selects the
		' axis, and the digit after it selects abs1 or abs2.
		Single_axis_move_position_abs1(intChoiceAxisNo4) = Position4_1.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'---------------------------------------------------------------------------------------------
	Private Sub Position2_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_1.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 2's abs1 entry, stored as typed through implicit conversion.
		Single_axis_move_position_abs1(intChoiceAxisNo2) = Position2_1.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'---------------------------------------------------------------------------------------------
	Private Sub Position1_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1_2.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Position1_2 writes axis 1's abs2 entry, following the same naming rule as the abs1
		' boxes.
		Single_axis_move_position_abs2(intChoiceAxisNo1) = Position1_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'---------------------------------------------------------------------------------------------
	Private Sub Position2_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_2.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If


		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 2's abs2 entry. It is independent of Position2_1, so the two positions for one axis
		' can hold different values.
		Single_axis_move_position_abs2(intChoiceAxisNo2) = Position2_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'---------------------------------------------------------------------------------------------
	Private Sub Position3_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position3_2.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 3's abs2 entry; a failed conversion shows the float message and keeps the old
		' value.
		Single_axis_move_position_abs2(intChoiceAxisNo3) = Position3_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub


	'---------------------------------------------------------------------------------------------
	Private Sub Position4_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_2.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4's abs2 entry, the last of the position boxes handled here.
		Single_axis_move_position_abs2(intChoiceAxisNo4) = Position4_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsacc[intChioceAxisNo1];//1axis move acceleration S-curve rate
	Private Sub S_Acceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_1.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Stores the S-curve acceleration rate for axis 1. The profile handlers may disable this
		' box, but text set by code still raises TextChanged and still reaches this line.
		Single_axis_move_s_vsacc(intChoiceAxisNo1) = S_Acceleration_1.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsacc[intChioceAxisNo2];//2axis move acceleration S-curve rate
	Private Sub S_Acceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_2.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 2 S-curve acceleration rate. S_Acceleration_2 is disabled by Vel_T_Curve_2 and
		' enabled by Vel_S_Curve_2.
		Single_axis_move_s_vsacc(intChoiceAxisNo2) = S_Acceleration_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsacc[intChioceAxisNo3];//3axis move acceleration S-curve rate
	Private Sub S_Acceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_3.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 3 S-curve acceleration rate; the stored value is kept while the box is disabled.
		Single_axis_move_s_vsacc(intChoiceAxisNo3) = S_Acceleration_3.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsacc[intChioceAxisNo4];//4axis move acceleration S-curve rate
	Private Sub S_Acceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_4.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4 S-curve acceleration rate, enabled and disabled by the axis 4 profile buttons.
		Single_axis_move_s_vsacc(intChoiceAxisNo4) = S_Acceleration_4.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsdec[intChioceAxisNo1];//1axis move deceleration S-curve rate
	Private Sub S_Deceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_1.TextChanged

		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler
		If para_flag = 1 Then
			Exit Sub
		End If

		' Stores axis 1's S-curve deceleration rate, separate from the acceleration rate above.
		Single_axis_move_s_vsdec(intChoiceAxisNo1) = S_Deceleration_1.Text

		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsdec[intChioceAxisNo2];//2axis move deceleration S-curve rate
	Private Sub S_Deceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_2.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 2 S-curve deceleration rate. It is disabled together with S_Acceleration_2 when the
		' T profile is chosen.
		Single_axis_move_s_vsdec(intChoiceAxisNo2) = S_Deceleration_2.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsdec[intChioceAxisNo3];//3axis move deceleration S-curve rate
	Private Sub S_Deceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_3.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 3 S-curve deceleration rate; same guard order as the other text handlers.
		Single_axis_move_s_vsdec(intChoiceAxisNo3) = S_Deceleration_3.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'-----------------------------------------------------------------------------------------
	'Single_axis_move_s_vsdec[intChioceAxisNo4];//4axis move deceleration S-curve rate
	Private Sub S_Deceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_4.TextChanged


		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If

		On Error GoTo DigitalErrorHandler

		If para_flag = 1 Then
			Exit Sub
		End If

		' Axis 4 S-curve deceleration rate.
		Single_axis_move_s_vsdec(intChoiceAxisNo4) = S_Deceleration_4.Text
		Exit Sub
DigitalErrorHandler:
		MsgBox("Float Number required ")
	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo2];//2axisMove repeat mode;
	Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
		'*****    --- { Repeat_Mode_OFF_2 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' In a radio group, CheckedChanged fires both on the button being cleared and on the one
		' being set. Acting only when Checked is True means only the newly selected button writes,
		' so the ON handler's clearing event cannot undo this 0. Under Option Strict Off,
		' sender.Checked is resolved late-bound on the Object.
		If sender.Checked Then
			' OFF stores 0; the matching Repeat_Mode_ON_2 handler stores 1 for the same index.
			Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
		End If

	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo3];//3axisMove repeat mode;
	Private Sub Repeat_Mode_OFF_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_3.CheckedChanged
		'*****    --- { Repeat_Mode_OFF_3 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' These radio handlers set no error trap and do not test para_flag. Checking a button by
		' code while the flag is 1 still writes the mode.
		If sender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo3) = 0
		End If
	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo4];//4axisMove repeat mode;
	Private Sub Repeat_Mode_OFF_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_4.CheckedChanged
		'*****    --- { Repeat_Mode_OFF_4 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' Only the button that becomes checked writes a value, so the array always ends holding
		' the selected mode.
		If sender.Checked Then
			Single_axis_move_repeat_mode(intChoiceAxisNo4) = 0
		End If
	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo2];//2axisMove repeat mode;
	Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
		'*****    --- { Repeat_Mode_ON_2 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' ON stores 1. Its clearing event, when OFF is chosen, is ignored by the Checked test.
			Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
		End If
	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo3];//3axisMove repeat mode;
	Private Sub Repeat_Mode_ON_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_3.CheckedChanged
		'*****    --- { Repeat_Mode_ON_3 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' Axis 3 repeat mode set to 1 when this button becomes checked.
			Single_axis_move_repeat_mode(intChoiceAxisNo3) = 1
		End If
	End Sub

	'--------------------------------------------------------------------------------
	'Single_axis_move_repeat_mode[intChioceAxisNo4];//4axisMove repeat mode;
	Private Sub Repeat_Mode_ON_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_4.CheckedChanged
		'*****    --- { Repeat_Mode_ON_4 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' Axis 4 repeat mode set to 1 when this button becomes checked.
			Single_axis_move_repeat_mode(intChoiceAxisNo4) = 1
		End If
	End Sub

	'----------------------------------------------------------------------------------------------
	'Single_axis_move_profile[intChioceAxisNo2];//2axisMove profile mode;
	Private Sub Vel_T_Curve_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
		'*****    --- { 速度プロファイル 2 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' 0 marks the T profile; the Vel_S_Curve handlers store 1 for the same axis.
			Single_axis_move_profile(intChoiceAxisNo2) = 0
			'**** コメント：T字カーブの場合、S時間ゲイン無効
			If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
				' Both S-curve rate boxes are disabled together. Their values stay in the s_vsacc
				' and s_vsdec arrays.
				S_Acceleration_2.Enabled = False
				S_Deceleration_2.Enabled = False
			Else
				S_Acceleration_2.Enabled = True
				S_Deceleration_2.Enabled = True
			End If
		End If

	End Sub

	'----------------------------------------------------------------------------------------------
	'Single_axis_move_profile[intChioceAxisNo3];//3axisMove profile mode;
	Private Sub Vel_T_Curve_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_3.CheckedChanged
		'*****    --- { Vel_T_Curve_3 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' Axis 3 T profile: store 0, then disable S_Acceleration_3 and S_Deceleration_3
			' through the branch below.
			Single_axis_move_profile(intChoiceAxisNo3) = 0
			'**** コメント：T字カーブの場合、S時間ゲイン無効
			If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
				S_Acceleration_3.Enabled = False
				S_Deceleration_3.Enabled = False
			Else
				S_Acceleration_3.Enabled = True
				S_Deceleration_3.Enabled = True
			End If
		End If

	End Sub

	'----------------------------------------------------------------------------------------------
	'Single_axis_move_profile[intChioceAxisNo4];//4axisMove profile mode;
	Private Sub Vel_T_Curve_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_4.CheckedChanged
		'*****    --- { Vel_T_Curve_4 1 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' Axis 4 T profile: store 0, then disable the axis 4 S-curve boxes.
			Single_axis_move_profile(intChoiceAxisNo4) = 0
			'**** コメント：T字カーブの場合、S時間ゲイン無効
			If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
				S_Acceleration_4.Enabled = False
				S_Deceleration_4.Enabled = False
			Else
				S_Acceleration_4.Enabled = True
				S_Deceleration_4.Enabled = True
			End If
		End If
	End Sub

	'----------------------------------------------------------------------------------------------
	'Single_axis_move_profile[intChioceAxisNo2];//2axisMove profile mode;
	Private Sub Vel_S_Curve_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
		'*****    --- { 速度プロファイル 2 }
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			' Stores 1. The test below then always reaches the Else branch, which re-enables the
			' boxes a T-curve selection disabled.
			Single_axis_move_profile(intChoiceAxisNo2) = 1
			'**** コメント：T字カーブの場合、S時間ゲイン無効
			If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
				S_Acceleration_2.Enabled = False
				S_Deceleration_2.Enabled = False
			Else
				S_Acceleration_2.Enabled = True
				S_Deceleration_2.Enabled = True
			End If
		End If

	End Sub

	''' <summary>
	''' Axis 3 counterpart of Vel_S_Curve_2_CheckedChanged: when checked, it stores 1 and enables
	''' S_Acceleration_3 and S_Deceleration_3.
	''' </summary>
	Private Sub Vel_S_Curve_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_3.CheckedChanged
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo3) = 1
			' Right after storing 1 this comparison is False, so only the enabling branch runs.
			If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
				S_Acceleration_3.Enabled = False
				S_Deceleration_3.Enabled = False
			Else
				S_Acceleration_3.Enabled = True
				S_Deceleration_3.Enabled = True
			End If
		End If

	End Sub

	''' <summary>
	''' Axis 4 counterpart: when checked, it stores 1 and enables the axis 4 S-curve boxes. The
	''' unchecked event of the paired T button changes nothing.
	''' </summary>
	Private Sub Vel_S_Curve_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_4.CheckedChanged
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		If sender.Checked Then
			Single_axis_move_profile(intChoiceAxisNo4) = 1
			' The entry was just set to 1, so the Else branch is the one taken.
			If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
				S_Acceleration_4.Enabled = False
				S_Deceleration_4.Enabled = False
			Else
				S_Acceleration_4.Enabled = True
				S_Deceleration_4.Enabled = True
			End If
		End If

	End Sub

End Class
