' Starts a point-to-point move on one of four axis panels of a PCI-8134 motion card and regularly
' refreshes every panel's status. stratmove picks the panel's axis and operation mode. It then
' chooses an absolute or relative start call on the card by curve shape and by whether the
' acceleration and deceleration match, and it records the sign of travel in move_direction. In
' repeat mode it starts nothing and only sets shared flags. Timer1_Tick polls I/O status, speed
' and position for all four axes and uses move_direction to sign the speeds it shows and plots. It
' re-enables a panel's controls once that axis reports its motion done, while timer1go and
' bolInRWData keep a tick from running over another tick or while that flag is set.
Option Strict Off
Option Explicit On

Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Up button of the fourth panel; Timer1_Tick re-enables it along with the rest of that panel
	''' once axis 4 finishes a non-repeat move.
	''' </summary>
	Public WithEvents cmd_GO_UP_4 As System.Windows.Forms.Button
	''' <summary>
	''' Index 0, 1 and 2 select panels 1 to 3, and any other value falls to panel 4. plus = 1 drives
	''' toward OM_Position1 or +OM_Distance; any other value drives toward OM_Position2 or
	''' -OM_Distance. The settings arrays and move_direction are indexed by card axis number, but
	''' in_move is indexed by panel Index.
	''' </summary>
	Public Sub stratmove(ByRef Index As Integer, ByRef plus As Integer)
		' The axis number and mode are copied into the per-panel arrays before the in_move check,
		' so they are refreshed even when the start is refused.
		If Index = 0 Then
			intChoiceAxisNoa(Index) = intChoiceAxisNo1
			intSelectedIndexa(Index) = cbo_Operation_Mode_1.SelectedIndex
		ElseIf Index = 1 Then
			intChoiceAxisNoa(Index) = intChoiceAxisNo2
			intSelectedIndexa(Index) = cbo_Operation_Mode_2.SelectedIndex
		ElseIf Index = 2 Then
			intChoiceAxisNoa(Index) = intChoiceAxisNo3
			intSelectedIndexa(Index) = cbo_Operation_Mode_3.SelectedIndex
		Else
			intChoiceAxisNoa(Index) = intChoiceAxisNo4
			intSelectedIndexa(Index) = cbo_Operation_Mode_4.SelectedIndex
		End If
		Dim commandPos1 As Double
		Dim commandPos2 As Double
		Dim feedbackPos1 As Double
		Dim feedbackPos2 As Double
		' in_move is set to 1 by the repeat-mode branches below and is never cleared in this
		' method; while it is nonzero, every new start for this panel is refused with a message.
		If in_move(Index) Then
			MsgBox("In repreat mode moving")
			Exit Sub
		End If
		' Combo index 0 moves to a fixed position and 1 moves by a distance. Any other index, such
		' as -1 with nothing selected, starts nothing and changes no state.
		If plus = 1 Then
			If intSelectedIndexa(Index) = 0 Then 'operation mode1
				'Choose to Absolute move or Relative move
				If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
					If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
						'Moving
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then
							Call Pci_8134.start_a_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
							' Direction comes from the command position read right after the start
							' compared with the feedback position. For example, command 50 against
							' feedback 20 gives +1. Equal values give -1.
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos1)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos1)
							If commandPos1 > feedbackPos1 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							Call Pci_8134.start_ta_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos1)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos1)
							If commandPos1 > feedbackPos1 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						' The symmetric start_s_move is used only when both the linear and the
						' S-segment rates match; otherwise start_tas_move takes all four rates.
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then
							Call Pci_8134.start_s_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos1)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos1)
							If commandPos1 > feedbackPos1 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							Call Pci_8134.start_tas_move(intChoiceAxisNoa(Index), OM_Position1(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos1)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos1)
							If commandPos1 > feedbackPos1 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					End If
				Else
					'Repeat_Mode is on
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
					' In repeat mode no motion call is made here. The axis is marked 1 (plus
					' button), the eight shared switches are cleared, and in_move blocks further
					' starts on this panel.
					switch1 = False
					switch2 = False
					switch3 = False
					switch4 = False
					switch5 = False
					switch6 = False
					switch7 = False
					switch8 = False
					in_move(Index) = 1
				End If
			ElseIf intSelectedIndexa(Index) = 1 Then
				'Choose to Absolute move or Relative move
				If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
					If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then
							' The relative distance is multiplied by 1 here and by -1 in the minus
							' branch. Direction follows the sign of OM_Distance, so a zero
							' distance gives -1 on this side.
							Call Pci_8134.start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
							If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							' Unequal rates use the asymmetric relative call with separate
							' acceleration and deceleration.
							Call Pci_8134.start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), MP_Acceleration(intChoiceAxisNoa(Index)), MP_Deceleration(intChoiceAxisNoa(Index)))
							If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						' Relative S-curve moves always use start_rs_move with acceleration and
						' S-acceleration only; the deceleration settings are not consulted in this
						' branch.
						Call Pci_8134.start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * 1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
						If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
							move_direction(intChoiceAxisNoa(Index)) = 1
						Else
							move_direction(intChoiceAxisNoa(Index)) = -1
						End If
					End If
				Else
					'Repeat_Mode is on
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 1
					switch1 = False
					switch2 = False
					switch3 = False
					switch4 = False
					switch5 = False
					switch6 = False
					switch7 = False
					switch8 = False
					in_move(Index) = 1
				End If
			End If
		Else
			' The minus side mirrors the plus side, targeting OM_Position2 for absolute moves and
			' negating OM_Distance for relative ones.
			If intSelectedIndexa(Index) = 0 Then 'operation mode1
				'Choose to Absolute move or Relative move
				If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
					If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
						'Moving
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then
							Call Pci_8134.start_a_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos2)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos2)
							If commandPos2 > feedbackPos2 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							Call Pci_8134.start_ta_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos2)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos2)
							If commandPos2 > feedbackPos2 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					Else
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) And MP_S_Deceleration(intChoiceAxisNoa(Index)) = MP_S_Acceleration(intChoiceAxisNoa(Index)) Then
							Call Pci_8134.start_s_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos2)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos2)
							If commandPos2 > feedbackPos2 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						Else
							Call Pci_8134.start_tas_move(intChoiceAxisNoa(Index), OM_Position2(intChoiceAxisNoa(Index)), MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_Deceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Deceleration(intChoiceAxisNoa(Index))))
							Call Pci_8134.get_command(intChoiceAxisNoa(Index), commandPos2)
							Call Pci_8134.get_position(intChoiceAxisNoa(Index), feedbackPos2)
							If commandPos2 > feedbackPos2 Then
								move_direction(intChoiceAxisNoa(Index)) = 1
							Else
								move_direction(intChoiceAxisNoa(Index)) = -1
							End If
						End If
					End If
				Else
					'Repeat_Mode is on
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
					' The repeat marker was set to 2 just above, which tells a minus-button repeat
					' apart from the plus-button value 1.
					switch1 = False
					switch2 = False
					switch3 = False
					switch4 = False
					switch5 = False
					switch6 = False
					switch7 = False
					switch8 = False
					in_move(Index) = 1
				End If
			ElseIf intSelectedIndexa(Index) = 1 Then
				'Choose to Absolute move or Relative move
				If Repeat_Mode(intChoiceAxisNoa(Index)) = 0 Then
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 0
					If Curve_Mode(intChoiceAxisNoa(Index)) = 0 Then
						If MP_Deceleration(intChoiceAxisNoa(Index)) = MP_Acceleration(intChoiceAxisNoa(Index)) Then
							' The distance is negated and the direction flipped to match.
							' OM_Distance 500 moves -500 with direction -1, -500 moves +500 with
							' direction 1, and 0 gives 1.
							Call Pci_8134.start_r_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))))
							If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						Else
							Call Pci_8134.start_t_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), MP_Acceleration(intChoiceAxisNoa(Index)), MP_Deceleration(intChoiceAxisNoa(Index)))
							If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
								move_direction(intChoiceAxisNoa(Index)) = -1
							Else
								move_direction(intChoiceAxisNoa(Index)) = 1
							End If
						End If
					Else
						Call Pci_8134.start_rs_move(intChoiceAxisNoa(Index), OM_Distance(intChoiceAxisNoa(Index)) * -1, MP_Start_vel(intChoiceAxisNoa(Index)), MP_Max_vel(intChoiceAxisNoa(Index)), Math.Abs(MP_Acceleration(intChoiceAxisNoa(Index))), Math.Abs(MP_S_Acceleration(intChoiceAxisNoa(Index))))
						If OM_Distance(intChoiceAxisNoa(Index)) > 0 Then
							move_direction(intChoiceAxisNoa(Index)) = -1
						Else
							move_direction(intChoiceAxisNoa(Index)) = 1
						End If
					End If
				Else
					'Repeat_Mode is on
					ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNoa(Index)) = 2
					switch1 = False
					switch2 = False
					switch3 = False
					switch4 = False
					switch5 = False
					switch6 = False
					switch7 = False
					switch8 = False
					in_move(Index) = 1
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Polling body for all four panels: I/O status, signed speed to text boxes and chart, position
	''' to text boxes, then re-enabling controls for panels whose non-repeat move has ended.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim feedbackPos As Integer         'Feedback position
		' Any runtime error jumps to oo, which clears timer1go. Without that, the flag would stay
		' True and every later tick would skip its updates.
		On Error GoTo oo
		' Only the PCI-8134 card type is polled; for any other type the tick changes nothing.
		If ChoiceCardType = "PCI-8134" Then

			If Not DefInstance.IsInitializing Then Exit Sub     'No thing in the form load

			' Nothing is read while bolInRWData is set. timer1go is set for the duration of the
			' body so an overlapping tick exits at once.
			If Not bolInRWData Then
				If Not timer1go Then
					timer1go = True
					Dim ioStatus1 As Integer
					Dim ioStatus2 As Integer
					Dim ioStatus3 As Integer
					Dim ioStatus4 As Integer

					ioStatus1 = 0
					ioStatus2 = 0
					ioStatus3 = 0
					ioStatus4 = 0

					' Each axis's status word is handed to that panel's process_io_status routine
					' right after it is read.
					Call Pci_8134.get_io_status(intChoiceAxisNo1, ioStatus1) : process_io_status1(ioStatus1)
					Call Pci_8134.get_io_status(intChoiceAxisNo2, ioStatus2) : process_io_status2(ioStatus2)
					Call Pci_8134.get_io_status(intChoiceAxisNo3, ioStatus3) : process_io_status3(ioStatus3)
					Call Pci_8134.get_io_status(intChoiceAxisNo4, ioStatus4) : process_io_status4(ioStatus4)
					Dim Current_Speed As Double
					' The speed is multiplied by move_direction so the display and chart carry the
					' sign of travel. For example, 2000 with direction -1 shows -2000, and an axis
					' whose move_direction is 0 shows 0.
					Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo1, Current_Speed) : velcityarray(0) = Current_Speed * move_direction(intChoiceAxisNo1) : Show_Vel_1.Text = CStr(velcityarray(0))
					Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo2, Current_Speed) : velcityarray(1) = Current_Speed * move_direction(intChoiceAxisNo2) : Show_Vel_2.Text = CStr(velcityarray(1))
					Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo3, Current_Speed) : velcityarray(2) = Current_Speed * move_direction(intChoiceAxisNo3) : Show_Vel_3.Text = CStr(velcityarray(2))
					Call Pci_8134.B_8134_get_current_speed(intChoiceAxisNo4, Current_Speed) : velcityarray(3) = Current_Speed * move_direction(intChoiceAxisNo4) : Show_Vel_4.Text = CStr(velcityarray(3))

					' All four signed speeds go to the chart in one call, with a count of 4.
					DChart1.PlotCharts(velcityarray, 4)
					' The feedback position is shown in the Command_Position boxes, and Str puts a
					' leading space before non-negative values.
					Call Pci_8134.get_position(intChoiceAxisNo1, feedbackPos) : Command_Position_1.Text = Str(feedbackPos)
					Call Pci_8134.get_position(intChoiceAxisNo2, feedbackPos) : Command_Position_2.Text = Str(feedbackPos)
					Call Pci_8134.get_position(intChoiceAxisNo3, feedbackPos) : Command_Position_3.Text = Str(feedbackPos)
					Call Pci_8134.get_position(intChoiceAxisNo4, feedbackPos) : Command_Position_4.Text = Str(feedbackPos)

					' `=` binds tighter than Not, so the test means motion_done is nonzero. The
					' controls are re-enabled only when repeat-off is checked and Frame6 is still
					' disabled, so it happens once per finished move rather than on every tick.
					If Repeat_Mode_OFF_11.Checked Then
						If Not Pci_8134.motion_done(intChoiceAxisNo1) = 0 And Not Frame6.Enabled Then
							Next_Card_1.Enabled = True
							Next_Axis_1.Enabled = True
							Frame6.Enabled = True
							cmd_GO_UP_1.Enabled = True
							cmd_GO_DOWN_1.Enabled = True
							Save_Config.Enabled = True
							Close_Renamed.Enabled = True
						End If
					End If
					' Same re-enable rule for panel 2, keyed on Frame8.
					If Repeat_Mode_OFF_2.Checked Then
						If Not Pci_8134.motion_done(intChoiceAxisNo2) = 0 And Not Frame8.Enabled Then
							Next_Card_2.Enabled = True
							Next_Axis_2.Enabled = True
							Frame8.Enabled = True
							cmd_GO_UP_2.Enabled = True
							cmd_GO_DOWN_2.Enabled = True
							Save_Config.Enabled = True
							Close_Renamed.Enabled = True
						End If
					End If
					' Same re-enable rule for panel 3, keyed on Frame10.
					If Repeat_Mode_OFF_3.Checked Then
						If Not Pci_8134.motion_done(intChoiceAxisNo3) = 0 And Not Frame10.Enabled Then
							Next_Card_3.Enabled = True
							Next_Axis_3.Enabled = True
							Frame10.Enabled = True
							cmd_GO_UP_3.Enabled = True
							cmd_GO_DOWN_3.Enabled = True
							Save_Config.Enabled = True
							Close_Renamed.Enabled = True
						End If
					End If
					' Same re-enable rule for panel 4, keyed on Frame12.
					If Repeat_Mode_OFF_4.Checked Then
						If Not Pci_8134.motion_done(intChoiceAxisNo4) = 0 And Not Frame12.Enabled Then
							Next_Card_4.Enabled = True
							Next_Axis_4.Enabled = True
							Frame12.Enabled = True
							cmd_GO_UP_4.Enabled = True
							cmd_GO_DOWN_4.Enabled = True
							Save_Config.Enabled = True
							Close_Renamed.Enabled = True
						End If
					End If
					' The flag is cleared only after a full pass, which lets the next tick poll
					' again.
					timer1go = False
				End If
			End If
			' Exit Sub keeps the normal path from falling into the oo handler.
			Exit Sub
		End If
		Exit Sub
oo:
		' Releases the reentrancy flag after an error so polling resumes on the next tick.
		timer1go = False
	End Sub
End Class
