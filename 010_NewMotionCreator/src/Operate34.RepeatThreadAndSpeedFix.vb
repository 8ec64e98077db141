' Runs a repeating back-and-forth move on the selected axis and handles the speed-limit buttons
' and right-click help on this motion form. Thread_repeat_mode_0 loops without end, and while
' in_move is 1 it issues one move per pass. Each move's target or distance comes from the move
' mode, the repeat mode and which leg is due, and its profile call comes from Curve_Mode and
' whether the acceleration values match. switch1 and switch2 flip after each move, so the next
' pass takes the other leg. The fix and unfix handlers set or clear a top-speed limit through
' PCI_8134, and Close_Fix_Speed_Range clears it on every axis of every card. Importing
' System.Threading.Thread lets Sleep be called unqualified.
Imports System.Threading.Thread

Partial Friend Class Operate34
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Text box holding the speed value that FixSpeed_Click parses and passes to
	''' PCI_8134.fix_max_speed for the selected axis.
	''' </summary>
	Public WithEvents WMaxSpeed As System.Windows.Forms.TextBox
	
	''' <summary>
	''' Endless repeat loop with no exit condition. It reads shared form state on every pass
	''' (in_move, intChoiceAxisNo, switch1, switch2 and the per-axis MP_ and OM_ arrays), so
	''' changing any of these from the form changes the next move it issues. Each pass issues at
	''' most one move, then flips the matching switch so the next pass reverses. Example: with
	''' repeat mode 1 and switch1 False, the pass moves to OM_Position1 and sets switch1 True, and
	''' the following pass moves to OM_Position2 and sets it back.
	''' </summary>
	Private Sub Thread_repeat_mode_0()
		' Holds the axis position read just before an absolute move. It is only used to pick the
		' sign stored in move_direction, not as a move argument.
		Dim StartPos As Double
		Do 
			' Lets pending window messages run between passes, so a handler can clear in_move or
			' change the selected axis before this pass's checks are made.
			Application.DoEvents()
			If in_move = 1 Then
				' Absolute mode sends the axis to the stored positions OM_Position1 and
				' OM_Position2. Relative mode, further down, moves by plus or minus OM_Distance
				' instead.
				If Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE Then
					' Repeat mode 1 goes to OM_Position1 first and then to OM_Position2. Mode 2
					' reverses that order, and it keeps its own switch2, so the two modes do not
					' disturb each other's leg state.
					If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1 Then
						If switch1 = False Then
							' With Curve_Mode 0, a_move is called when acceleration equals
							' deceleration and ta_move otherwise. a_move receives MP_Acceleration
							' as stored, while ta_move receives absolute values.
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									' The sign is 1 only when the target lies strictly beyond the
									' current position. Example: start 100 and target 50 gives -1,
									' and a target equal to the start also gives -1.
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
								End If
							Else
								' With a nonzero Curve_Mode, s_move is used only when both the
								' acceleration pair and the S-acceleration pair match. Otherwise
								' tas_move is called with all four values made absolute.
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
								End If
							End If
							' Marks the first leg as done, so the next pass takes the Else branch
							' toward OM_Position2.
							switch1 = True
							' Pauses for MP_Delay milliseconds, rounded with banker's rounding
							' (12.5 gives 12), before the next leg. The pause is skipped if
							' in_move was cleared while the move was being issued.
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						Else
							' Second leg of repeat mode 1, with the same profile choice as the
							' first leg but aimed at OM_Position2.
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
								End If
							Else
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
								End If
							End If
							' Returns to the first leg, so the axis keeps alternating between the
							' two positions for as long as in_move stays 1.
							switch1 = False
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						End If
					ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2 Then
						' Mode 2 mirrors mode 1 but starts at OM_Position2, and it tracks its leg
						' in switch2 instead of switch1.
						If switch2 = False Then
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
								End If
							Else
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position2(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
								End If
							End If
							' Marks the OM_Position2 leg as done, so the next pass heads to
							' OM_Position1.
							switch2 = True
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						Else
							' Return leg of mode 2, aimed at OM_Position1, using the same four-way
							' profile choice.
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
								End If
							Else
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
								Else
									Call get_position(intChoiceAxisNo, StartPos)
									If OM_Position1(intChoiceAxisNo) > StartPos Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
								End If
							End If
							' Resets switch2, so mode 2 starts again from OM_Position2 on the next
							' pass.
							switch2 = False
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						End If
					End If
				ElseIf Move_Mode(intChoiceAxisNo) = RELATIVE_MODE Then
					' Relative mode also uses ABSOLUTE_Move_Repeat_Mode to order its legs.
					' Example: OM_Distance 200 in mode 1 gives +200 and then -200, so each pair of
					' legs ends where it started. Mode 2 gives -200 first and then +200.
					If ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1 Then
						If switch1 = False Then
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									' The sign follows OM_Distance, not a position read, because
									' the move is relative. A distance of 0 gives -1.
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									' The call multiplies by 1 for the outgoing leg and by -1 for
									' the return leg. r_move gets an absolute acceleration, but
									' t_move on the other branch receives MP_Acceleration and
									' MP_Deceleration unchanged.
									Call r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
								Else
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo), MP_Deceleration(intChoiceAxisNo))
								End If
							Else
								If OM_Distance(intChoiceAxisNo) > 0 Then
									move_direction(intChoiceAxisNo) = 1
								Else
									move_direction(intChoiceAxisNo) = -1
								End If
								Call rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
							End If
							' First relative leg done; the next pass moves by the negated
							' distance.
							switch1 = True
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						Else
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									' The return leg inverts the sign, so here a zero distance
									' gives 1.
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = -1
									Else
										move_direction(intChoiceAxisNo) = 1
									End If
									Call r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
								Else
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = -1
									Else
										move_direction(intChoiceAxisNo) = 1
									End If
									Call t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo), MP_Deceleration(intChoiceAxisNo))
								End If
							Else
								If OM_Distance(intChoiceAxisNo) > 0 Then
									move_direction(intChoiceAxisNo) = -1
								Else
									move_direction(intChoiceAxisNo) = 1
								End If
								Call rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
							End If
							' Back to the outgoing leg for the next pass.
							switch1 = False
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						End If
					ElseIf ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2 Then
						' Mode 2 starts with the negated distance, which is the opposite of mode
						' 1.
						If switch2 = False Then
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = -1
									Else
										move_direction(intChoiceAxisNo) = 1
									End If
									Call r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
								Else
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = -1
									Else
										move_direction(intChoiceAxisNo) = 1
									End If
									Call t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo), MP_Deceleration(intChoiceAxisNo))
								End If
							Else
								If OM_Distance(intChoiceAxisNo) > 0 Then
									move_direction(intChoiceAxisNo) = -1
								Else
									move_direction(intChoiceAxisNo) = 1
								End If
								Call rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
							End If
							' Mode 2's first leg done; the next pass moves by +OM_Distance.
							switch2 = True
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						Else
							' Mode 2's second leg moves by the distance as stored, with the sign
							' set as on mode 1's first leg.
							If Curve_Mode(intChoiceAxisNo) = 0 Then
								If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
								Else
									If OM_Distance(intChoiceAxisNo) > 0 Then
										move_direction(intChoiceAxisNo) = 1
									Else
										move_direction(intChoiceAxisNo) = -1
									End If
									Call t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), MP_Acceleration(intChoiceAxisNo), MP_Deceleration(intChoiceAxisNo))
								End If
							Else
								If OM_Distance(intChoiceAxisNo) > 0 Then
									move_direction(intChoiceAxisNo) = 1
								Else
									move_direction(intChoiceAxisNo) = -1
								End If
								Call rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
							End If
							' Resets switch2, so the cycle restarts with the negated distance.
							switch2 = False
							If in_move = 1 Then Sleep(Math.Round(MP_Delay(intChoiceAxisNo)))
						End If
					End If
				End If
			End If
			' Paces the loop at about 50 ms per pass, whether or not a move was issued, so an idle
			' loop does not spin continuously.
			Sleep(50)
		Loop 
	End Sub

    ''' <summary>
    ''' Applies a top-speed limit to the axis selected when the button is clicked. TryParse uses the
    ''' current culture's number format. Any value that parses, including zero or a negative number,
    ''' is passed on unchanged.
    ''' </summary>
    Private Sub FixSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixSpeed.Click
        ' The text-to-Double conversion below fails if WMaxSpeed is empty or not a number, so no
        ' limit is set in that case.
        Dim MaxSpeed As Double
        'UPGRADE_WARNING: Couldn't resolve default property of object WMaxSpeed.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not Double.TryParse(WMaxSpeed.Text, MaxSpeed) Then Exit Sub


        ' The limit goes only to intChoiceAxisNo. Other axes keep whatever limit they already had.
        Call PCI_8134.fix_max_speed(intChoiceAxisNo, MaxSpeed)

    End Sub

    ''' <summary>
    ''' Clears the speed limit on the selected axis only. Close_Fix_Speed_Range clears it on every
    ''' axis.
    ''' </summary>
    Private Sub UnFixSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnFixSpeed.Click

        Call PCI_8134.unfix_max_speed(intChoiceAxisNo)

    End Sub

    ''' <summary>
    ''' Clears the speed limit on all four axes of each card, from 0 up to MAX_CARDS_PCI_8134 - 1.
    ''' Axis numbers run from 0 to four times the card count minus 1. Example: card 1 with i = 2
    ''' gives axis 6.
    ''' </summary>
    Private Sub Close_Fix_Speed_Range()
        Dim CardNum, i As Integer

        ' The axis number is built in the inner loop.
        For CardNum = 0 To [Global].MAX_CARDS_PCI_8134 - 1
            ' Four axes per card, which matches the factor of 4 in the axis number.
            For i = 0 To 3
                ' Set unfix speed range.
                Call PCI_8134.unfix_max_speed(CardNum * 4 + i)
            Next i
        Next CardNum
    End Sub
    
    ''' <summary>
    ''' Shows help for FixSpeed on a right click. The handler exits first unless
    ''' DefInstance.IsInitializing is True, so outside that state a right click shows nothing.
    ''' </summary>
    Private Sub FixSpeed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FixSpeed.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = MouseButtons.Right Then
            ' Each handler passes its own control name as the help key.
            Call frmhelp_txt("FixSpeed")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click help pattern, keyed on UnFixSpeed.
    ''' </summary>
    Private Sub UnFixSpeed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UnFixSpeed.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = MouseButtons.Right Then
            Call frmhelp_txt("UnFixSpeed")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click help pattern, keyed on BN_SetCurity_Code. It shows help only and does
    ''' nothing else with the button.
    ''' </summary>
    Private Sub BN_SetCurity_Code_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BN_SetCurity_Code.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = MouseButtons.Right Then
            Call frmhelp_txt("BN_SetCurity_Code")
        End If
    End Sub

    ''' <summary>
    ''' Same right-click help pattern, keyed on Show_Vel, and gated by the same IsInitializing
    ''' check.
    ''' </summary>
    Private Sub Show_Vel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Show_Vel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = MouseButtons.Right Then
            Call frmhelp_txt("Show_Vel")
        End If
    End Sub

    ''' <summary>
    ''' Entering Frame8 runs no code.
    ''' </summary>
    Private Sub Frame8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame8.Enter

    End Sub
End Class
