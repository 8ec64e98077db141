' Starts two-axis line or arc moves on a PCI-8164 card from the form's settings, and keeps those
' settings in shared per-axis arrays as the user edits them. The text and radio-button handlers
' store distances, S-curve terms, the velocity profile and the arc direction under
' intChoiceAxisNo1 or intChoiceAxisNo2. stratmove later reads these values back and picks one of
' the library's T-curve or S-curve, absolute or relative start calls. It then records a +1 or -1
' per axis in move_direction. Option Strict Off is what lets the handlers read eventSender.Checked
' late-bound.
Option Strict Off
Option Explicit On
Partial Friend Class XYInterpolation64
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Starts only when both axes report motion done as 0 and in_move is 0. cbo_Operation_Mode
	''' picks a line (0) or an arc (1). cbo_Operation_Mode_1 picks the absolute _ta_/_sa_ calls (0)
	''' or the relative _tr_/_sr_ calls (1). The first axis's profile entry picks T-curve (0) or
	''' S-curve (any other value). Speeds, times and S-curve terms all come from the first axis's
	''' entries, and only the positions are taken per axis.
	''' </summary>
	Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		
		' Scratch values that are refilled for each axis in turn right after a start call, to work
		' out move_direction.
		Dim current_pos As Double
		Dim targetPos As Double
		
		' Only indexes 0 and 1 start anything, so any other selection leaves the sub without
		' touching the card.
		If (cbo_Operation_Mode.SelectedIndex = 0) Then
			' The checks run in order and the first failure shows its message and returns. Because
			' of that, a refused start changes neither intChoiceCardNo, intChoiceAxisNo nor
			' move_direction.
			If (PCI_8164.B_8164_motion_done(intChoiceAxisNo1) <> 0) Then
				MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
				Exit Sub
			ElseIf (PCI_8164.B_8164_motion_done(intChoiceAxisNo2) <> 0) Then 
				MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
				Exit Sub
			ElseIf (in_move <> 0) Then 
				MsgBox("In repreat mode moving")
				Exit Sub
			End If
			
			' The start calls take the card number, and every profile, speed and time lookup below
			' uses intChoiceAxisNo, so both are pointed at the first axis here.
			intChoiceCardNo = intChoiceCardNo1
			intChoiceAxisNo = intChoiceAxisNo1
			' Index 0 treats the Distance values as target positions and index 1 as offsets from
			' where the axes stand. No other index has a case, so nothing starts for it.
			Select Case cbo_Operation_Mode_1.SelectedIndex
				
				Case 0
					' In the absolute case both branches of plus make the same call and the same
					' direction checks, so plus has no effect on an absolute line.
					If (plus = 1) Then
						If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
							' T-curve start: target X, target Y, start speed, maximum speed,
							' acceleration time and deceleration time.
							Call PCI_8164.B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' Direction is read back from the card instead of from the entered
							' values. For example, target 1000 with the axis at 200 gives +1.
							' Equal positions fall to the Else branch and give -1.
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						Else
							' The S-curve call passes the same arguments as the T-curve call, plus
							' the two S-curve ranges stored by S_Acceleration and S_Deceleration.
							Call PCI_8164.B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						End If
					ElseIf (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
						Call PCI_8164.B_8164_start_ta_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = - 1
						End If
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = - 1
						End If
					Else
						Call PCI_8164.B_8164_start_sa_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = - 1
						End If
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = - 1
						End If
					End If
					
				' Relative line: no target is read back, so direction comes from the sign of each
				' stored offset.
				Case 1
					If (plus = 1) Then
						If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
							Call PCI_8164.B_8164_start_tr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' For example, an offset of 500 gives +1 and -300 gives -1. An offset
							' of 0 gives -1.
							If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						Else
							Call PCI_8164.B_8164_start_sr_move_xy(intChoiceCardNo, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						End If
					ElseIf (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
						' Any plus other than 1 sends both offsets negated and flips the recorded
						' direction to match. For example, Distance1 of 500 sends -500 and stores
						' -1. An offset of 0 stores +1 here.
						Call PCI_8164.B_8164_start_tr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
							move_direction(intChoiceAxisNo1) = - 1
						Else
							move_direction(intChoiceAxisNo1) = 1
						End If
						If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
							move_direction(intChoiceAxisNo2) = - 1
						Else
							move_direction(intChoiceAxisNo2) = 1
						End If
					Else
						' Same reversal as the T-curve branch, with the S-curve ranges added to
						' the call.
						Call PCI_8164.B_8164_start_sr_move_xy(intChoiceCardNo, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
							move_direction(intChoiceAxisNo1) = - 1
						Else
							move_direction(intChoiceAxisNo1) = 1
						End If
						If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
							move_direction(intChoiceAxisNo2) = - 1
						Else
							move_direction(intChoiceAxisNo2) = 1
						End If
					End If
			End Select
		ElseIf (cbo_Operation_Mode.SelectedIndex = 1) Then 
			If (PCI_8164.B_8164_motion_done(intChoiceAxisNo1) <> 0) Then
				MsgBox("Axis" & CStr(intChoiceAxisNo1) & " is Not Ready or In moving")
				Exit Sub
			ElseIf (PCI_8164.B_8164_motion_done(intChoiceAxisNo2) <> 0) Then 
				MsgBox("Axis" & CStr(intChoiceAxisNo2) & " is Not Ready or In moving")
				Exit Sub
			ElseIf (in_move <> 0) Then 
				MsgBox("In repreat mode moving")
				Exit Sub
			End If
			
			intChoiceCardNo = intChoiceCardNo1
			intChoiceAxisNo = intChoiceAxisNo1
			' Both centre fields must pass IsNumeric. Otherwise a message is shown and the sub
			' returns before dblCenterX, dblCenterY or srtDIR change. Because the test uses And,
			' both fields are always evaluated.
			If Not (IsNumeric(Pos_Center_X.Text) And IsNumeric(Pos_Center_Y.Text)) Then
				MsgBox("Float Number required ")
				Exit Sub
			End If
			dblCenterX = CDbl(Pos_Center_X.Text)
			dblCenterY = CDbl(Pos_Center_Y.Text)
			' srtDIR is taken from the radio button at start time (0 clockwise, 1
			' counter-clockwise). The arc therefore follows the button's current state whatever
			' the DIR handlers last stored.
			If (DIR_CW.Checked = True) Then
				srtDIR = 0
			Else
				srtDIR = 1
			End If
			' As for lines, index 0 uses absolute arc calls and index 1 uses relative ones, and
			' any other index starts nothing.
			Select Case cbo_Operation_Mode_1.SelectedIndex
				
				Case 0
					' For absolute arcs both branches of plus again make identical calls.
					If (plus = 1) Then
						If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
							' T-curve arc: centre X and Y, end X and Y, direction, then start
							' speed, maximum speed, acceleration and deceleration times.
							Call PCI_8164.B_8164_start_ta_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' Same read-back rule as for lines: target greater than position gives
							' +1, otherwise -1.
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						Else
							' The S-curve arc adds the two S-curve ranges after the deceleration
							' time.
							Call PCI_8164.B_8164_start_sa_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
							Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
							If (targetPos > current_pos) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						End If
					ElseIf (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
						Call PCI_8164.B_8164_start_ta_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = - 1
						End If
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = - 1
						End If
					Else
						Call PCI_8164.B_8164_start_sa_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo1, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo1, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo1) = 1
						Else
							move_direction(intChoiceAxisNo1) = - 1
						End If
						Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNo2, targetPos)
						Call PCI_8164.B_8164_get_position(intChoiceAxisNo2, current_pos)
						If (targetPos > current_pos) Then
							move_direction(intChoiceAxisNo2) = 1
						Else
							move_direction(intChoiceAxisNo2) = - 1
						End If
					End If
					
				' Relative arc: centre and end are offsets from the current position, and
				' direction comes from the sign of the end offset.
				Case 1
					If (plus = 1) Then
						If (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
							Call PCI_8164.B_8164_start_tr_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
							' For example, an end offset of 200 on the first axis gives +1, and 0
							' or below gives -1.
							If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						Else
							' The S-curve variant passes the same offsets with the S-curve ranges
							' appended.
							Call PCI_8164.B_8164_start_sr_arc_xy(intChoiceCardNo, dblCenterX, dblCenterY, Single_axis_move_position_rel(intChoiceAxisNo1), Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
							If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
								move_direction(intChoiceAxisNo1) = 1
							Else
								move_direction(intChoiceAxisNo1) = - 1
							End If
							If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
								move_direction(intChoiceAxisNo2) = 1
							Else
								move_direction(intChoiceAxisNo2) = - 1
							End If
						End If
					ElseIf (Single_axis_move_profile(intChoiceAxisNo) = 0) Then
						' A reversed relative arc negates both the centre and the end offsets but
						' passes srtDIR unchanged. For example, centre (10, 0) and end (20, 0) are
						' sent as (-10, 0) and (-20, 0).
						Call PCI_8164.B_8164_start_tr_arc_xy(intChoiceCardNo, -1 * dblCenterX, -1 * dblCenterY, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo))
						' The recorded direction is the opposite of the stored offset's sign,
						' matching the negated offsets sent to the card. An offset of 0 gives +1.
						If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
							move_direction(intChoiceAxisNo1) = - 1
						Else
							move_direction(intChoiceAxisNo1) = 1
						End If
						If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
							move_direction(intChoiceAxisNo2) = - 1
						Else
							move_direction(intChoiceAxisNo2) = 1
						End If
					Else
						' Same reversal as the T-curve arc, with the S-curve ranges appended.
						Call PCI_8164.B_8164_start_sr_arc_xy(intChoiceCardNo, -1 * dblCenterX, -1 * dblCenterY, -1 * Single_axis_move_position_rel(intChoiceAxisNo1), -1 * Single_axis_move_position_rel(intChoiceAxisNo2), srtDIR, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo), Single_axis_move_time_dec(intChoiceAxisNo), Single_axis_move_s_vsacc(intChoiceAxisNo), Single_axis_move_s_vsdec(intChoiceAxisNo))
						If (Single_axis_move_position_rel(intChoiceAxisNo1) > 0) Then
							move_direction(intChoiceAxisNo1) = - 1
						Else
							move_direction(intChoiceAxisNo1) = 1
						End If
						If (Single_axis_move_position_rel(intChoiceAxisNo2) > 0) Then
							move_direction(intChoiceAxisNo2) = - 1
						Else
							move_direction(intChoiceAxisNo2) = 1
						End If
					End If
			End Select
		End If
		
		
	End Sub
	
	''' <summary>
	''' Stores the S-curve acceleration range under the first axis, which is where stratmove reads
	''' it.
	''' </summary>
	Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
		' The value is stored only while DefInstance.IsInitializing reports True. Otherwise the
		' edit is ignored.
		If Not DefInstance.IsInitializing Then Exit Sub
		' A failed conversion, for example "abc" or an empty box, jumps to the message below and
		' leaves the array entry as it was.
		On Error GoTo S_Acceleration_TextChanged_Error
		' While para_flag is 1, text written into the box is not copied into the array.
		If para_flag = 1 Then Exit Sub
		Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(Me.S_Acceleration.Text)
		Exit Sub
S_Acceleration_TextChanged_Error: 
		Call MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores the S-curve deceleration range under the first axis, under the same conditions as
	''' S_Acceleration.
	''' </summary>
	Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo S_Deceleration_TextChanged_Error
		If para_flag = 1 Then Exit Sub
		Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(Me.S_Deceleration.Text)
		Exit Sub
S_Deceleration_TextChanged_Error: 
		Call MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores the first axis's distance. stratmove uses it as a target in absolute mode and as an
	''' offset in relative mode.
	''' </summary>
	Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Distance1_TextChanged_Error
		If para_flag = 1 Then Exit Sub
		Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Me.Distance1.Text)
		Exit Sub
Distance1_TextChanged_Error: 
		Call MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Stores under intChoiceAxisNo2, the only handler here that writes the second axis's entry.
	''' The same guards and error message apply as for Distance1.
	''' </summary>
	Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
		If Not DefInstance.IsInitializing Then Exit Sub
		On Error GoTo Distance2_TextChanged_Error
		If para_flag = 1 Then Exit Sub
		Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Me.Distance2.Text)
		Exit Sub
Distance2_TextChanged_Error: 
		Call MsgBox("Float Number required ")
	End Sub
	
	''' <summary>
	''' Radio buttons raise CheckedChanged both when set and when cleared, so only the newly checked
	''' button acts.
	''' </summary>
	Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				' Profile 0 makes stratmove use the T-curve calls, which take no S-curve ranges.
				Single_axis_move_profile(intChoiceAxisNo1) = 0
				' The test reads the value just stored, so choosing T-curve disables both S-curve
				' boxes.
				If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
					S_Acceleration.Enabled = False
					S_Deceleration.Enabled = False
				Else
					S_Acceleration.Enabled = True
					S_Deceleration.Enabled = True
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Profile 1 makes stratmove use the S-curve calls, which pass the S_Acceleration and
	''' S_Deceleration values.
	''' </summary>
	Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				Single_axis_move_profile(intChoiceAxisNo1) = 1
				' With 1 just stored, this path enables both S-curve boxes so their ranges can be
				' edited.
				If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
					S_Acceleration.Enabled = False
					S_Deceleration.Enabled = False
				Else
					S_Acceleration.Enabled = True
					S_Deceleration.Enabled = True
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Stores 0 for clockwise. stratmove sets srtDIR again from DIR_CW before starting an arc.
	''' </summary>
	Private Sub DIR_CW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CW.CheckedChanged
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				srtDIR = 0
			End If
		End If
	End Sub
	
	''' <summary>
	''' Stores 1 for counter-clockwise, the value stratmove also uses when DIR_CW is not checked.
	''' </summary>
	Private Sub DIR_CCW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CCW.CheckedChanged
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				srtDIR = 1
			End If
		End If
	End Sub
End Class
