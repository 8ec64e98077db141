Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Side of the next stroke: 2 goes to abs1 (or +rel), 1 goes to abs2 (or -rel). motionDone0
	''' holds the last motion-done result, and the run only steps forward when it is 0.
	''' </summary>
	Dim nextLeg0 As Integer
	''' <summary>
	''' Kept at class level rather than as a local, so after a run ends it still holds the last poll
	''' result. A nonzero value on any pass makes that pass do nothing, leaving in_move and nextLeg0
	''' unchanged.
	''' </summary>
	Dim motionDone0 As Integer
	
	''' <summary>
	''' Loops forever. Each pass runs at most one complete repeat run for slot 0, then sleeps 100 ms
	''' before checking again.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		' plusDirection is copied from Thread0_plus once per outer pass. t only ever takes the
		' value 0, and it indexes the slot arrays (in_move, intSelectedIndexa, intChoiceAxisNoa),
		' not the per-axis arrays.
		Dim plusDirection, t As Integer
		' Receive the target and current position read back after each absolute stroke starts. The
		' relative branches never read them and set move_direction from the sign of rel instead.
		Dim targetPos, currentPos As Double
		' This loop has no exit, so the method never returns normally and keeps whatever thread
		' calls it busy for good. The only pauses are the 100 ms sleeps and the per-stroke delay.
		Do 
			' Lets pending window messages run between passes, since this form method otherwise
			' holds its thread in long polling loops.
			Application.DoEvents()
			' While bolInRWData is True no run starts. The flag is tested only here, before a run;
			' once the inner loop is entered it is not looked at again until that run ends.
			If bolInRWData = True Then
				System.Threading.Thread.Sleep(100)
			Else
				' Read once, so the starting side stays fixed for the whole run even if
				' Thread0_plus changes mid-run.
				plusDirection = Thread0_plus
				' Only slot 0 is handled.
				For t = 0 To 0 Step 1
					' Thread0_go is likewise read only when a run begins. After that, only
					' in_move(t) decides when the run stops, so clearing Thread0_go alone does not
					' end a run already in progress.
					If Thread0_go = 1 Then
						' Any value of plusDirection other than 1 takes the Else branch further
						' down, which starts on the abs2 or -rel side instead.
						If plusDirection = 1 Then
							' intSelectedIndexa chooses between the two absolute end points (0)
							' and the relative distance (1). Any other value starts no run, and
							' the pass falls through to the 100 ms sleep and tries again.
							If intSelectedIndexa(t) = 0 Then
								' Starting with nextLeg0 = 2 makes the first stroke go to abs1.
								nextLeg0 = 2
								' The run lasts until in_move(t) drops to 0 or below. Polling has
								' no sleep between checks, so each stroke follows as soon as the
								' axis reports 0.
								Do While in_move(t) > 0
									' The same message pumping runs on every poll, so the window
									' keeps responding while this loop spins with no sleep between
									' motion_done checks.
									Application.DoEvents()
									' The axis number comes from intChoiceAxisNoa(t), and every
									' Single_axis_move_* setting and move_direction is indexed by
									' that axis number, while in_move stays indexed by slot t. A
									' nonzero result matches neither branch below, so the loop
									' just polls again.
									motionDone0 = B_8158_motion_done(intChoiceAxisNoa(t))
									' in_move(t) works as a small state word. A value of 1 means a
									' stroke has been started or the run is armed to start one, 3
									' means the pause is over and the next stroke may be claimed,
									' and 0 or below ends the run. Trace with in_move = 1, delay
									' 0, profile 0, abs1 = 100, abs2 = 0: this branch swaps 1 to
									' 3, sets nextLeg0 to 1, swaps 3 back to 1 and starts a move
									' to 100. The next idle poll takes the branch below and moves
									' to 0.
									If motionDone0 = 0 And nextLeg0 = 2 Then
										' This pause runs after every stroke, and also before the
										' first one when the run begins with in_move at 1. The
										' delay passes through CInt, so 12.5 ms becomes 12 because
										' it rounds to even.
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												' A stop that clears in_move during the pause must
												' take precedence, so the next stroke is not armed.
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											' The swap succeeds only while in_move is still 1, so
											' a 0 written by another thread between the test and
											' this call is kept and no stroke is armed. A negative
											' delay matches neither this test nor the one above,
											' so in_move stays at 1 and the loop keeps polling
											' until in_move is cleared.
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										' nextLeg0 flips before the move starts, so the next idle poll
										' targets the other end.
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 1
											' This second swap claims the armed stroke, turning 3
											' back into 1 just before the start call. If something
											' else changed in_move in the meantime, Exit Do leaves
											' the run with no move issued. The already flipped
											' nextLeg0 does no harm, because every run sets it
											' afresh.
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Profile 0 starts the stroke with start_ta_move,
											' passing the axis's min and max speed and its
											' acceleration and deceleration times. With a profile
											' other than 0 or 1, in_move stays at 3 and the loop
											' keeps polling without starting a stroke until
											' in_move is cleared.
											B_8158_start_ta_move(intChoiceAxisNoa(t), Single_axis_move_position_abs1(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											' Direction compares the reported target with the
											' position read right after the start. A target equal
											' to that position records -1. Example: an axis at 0
											' moving to abs1 = 100 records 1.
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sa_move(intChoiceAxisNoa(t), Single_axis_move_position_abs1(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
										
									ElseIf motionDone0 = 0 And nextLeg0 = 1 Then 
										' Here the pause falls after the stroke to abs1 has
										' finished and before the return to abs2 begins.
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Example: after the stroke to abs1 = 100 the axis
											' sits near 100, so a move to abs2 = 0 reads a target
											' below the position and records -1.
											B_8158_start_ta_move(intChoiceAxisNoa(t), Single_axis_move_position_abs2(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sa_move(intChoiceAxisNoa(t), Single_axis_move_position_abs2(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
									End If
								Loop 
								
							ElseIf intSelectedIndexa(t) = 1 Then 
								' Relative mode: strokes alternate between +rel and -rel, so each
								' completed pair ends where it began. Example: with rel = 50
								' starting from 200, the axis goes to 250, then back to 200.
								nextLeg0 = 2
								' Same loop shape as the absolute case; only the start calls and
								' the way move_direction is set differ.
								Do While in_move(t) > 0
									Application.DoEvents()
									motionDone0 = B_8158_motion_done(intChoiceAxisNoa(t))
									If motionDone0 = 0 And nextLeg0 = 2 Then
										' As in the absolute loop, a positive delay pauses before
										' each stroke and a zero delay swaps 1 to 3 at once.
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' start_tr_move takes a distance rather than an end
											' point, so where the axis ends depends on where it
											' was when the stroke began.
											B_8158_start_tr_move(intChoiceAxisNoa(t), Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											' Direction follows the sign of rel. A rel of 0
											' records -1 here and 1 on the return stroke.
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Profile 1 uses start_sr_move with the same distance
											' plus the axis's s_vsacc and s_vsdec values.
											B_8158_start_sr_move(intChoiceAxisNoa(t), Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
									ElseIf motionDone0 = 0 And nextLeg0 = 1 Then 
										' This branch sends the return stroke of each pair, after
										' the same pause and hand-off as the outward stroke.
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Return stroke: the same distance negated, with the
											' recorded direction flipped to match.
											B_8158_start_tr_move(intChoiceAxisNoa(t), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											' Example: rel = 50 records 1 on the outward stroke
											' and -1 here, while rel = -50 records -1 then 1.
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = -1
											Else
												move_direction(intChoiceAxisNoa(t)) = 1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sr_move(intChoiceAxisNoa(t), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = -1
											Else
												move_direction(intChoiceAxisNoa(t)) = 1
											End If
										End If
									End If
								Loop 
							End If
						Else
							' Reached when plusDirection is not 1. Both branches map the sides the
							' same way (2 goes to abs1 or +rel, 1 to abs2 or -rel); only the
							' starting value of nextLeg0 differs.
							If intSelectedIndexa(t) = 0 Then
								' Starting with nextLeg0 = 1 makes the first stroke go to abs2, or -rel
								' in relative mode.
								nextLeg0 = 1
								' On the first idle poll nextLeg0 is 1, so control takes the
								' second branch below and the run opens with the stroke to abs2.
								Do While in_move(t) > 0
									Application.DoEvents()
									motionDone0 = B_8158_motion_done(intChoiceAxisNoa(t))
									' After the first stroke sets nextLeg0 to 2, this branch sends
									' the stroke toward abs1, exactly as in the plus-direction
									' loop.
									If motionDone0 = 0 And nextLeg0 = 2 Then
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Example with abs1 = 100, abs2 = 0, starting at 50:
											' the first stroke goes to 0, this one to 100, then
											' back to 0, and so on.
											B_8158_start_ta_move(intChoiceAxisNoa(t), Single_axis_move_position_abs1(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sa_move(intChoiceAxisNoa(t), Single_axis_move_position_abs1(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
									ElseIf motionDone0 = 0 And nextLeg0 = 1 Then 
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										' In this loop this is the first stroke of the run, since
										' nextLeg0 starts at 1.
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_ta_move(intChoiceAxisNoa(t), Single_axis_move_position_abs2(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sa_move(intChoiceAxisNoa(t), Single_axis_move_position_abs2(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											B_8158_get_target_pos(intChoiceAxisNoa(t), targetPos)
											B_8158_get_position(intChoiceAxisNoa(t), currentPos)
											If targetPos > currentPos Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
									End If
								Loop 
							ElseIf intSelectedIndexa(t) = 1 Then 
								' Relative run starting on the negative side. Example: rel = 50
								' from 200 goes to 150, then back to 200, so each pair again ends
								' where it began.
								nextLeg0 = 1
								Do While in_move(t) > 0
									Application.DoEvents()
									motionDone0 = B_8158_motion_done(intChoiceAxisNoa(t))
									If motionDone0 = 0 And nextLeg0 = 2 Then
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Here the +rel stroke is the second of each pair and
											' returns the axis to its starting point.
											B_8158_start_tr_move(intChoiceAxisNoa(t), Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 1
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											B_8158_start_sr_move(intChoiceAxisNoa(t), Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = 1
											Else
												move_direction(intChoiceAxisNoa(t)) = -1
											End If
										End If
									ElseIf motionDone0 = 0 And nextLeg0 = 1 Then 
										If in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) > 0 Then
											If Single_axis_move_delay(intChoiceAxisNoa(t)) <> 0 Then
												System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(t))))
												If in_move(t) <> 0 Then
													in_move(t) = 3
												End If
											End If
										ElseIf in_move(t) = 1 And Single_axis_move_delay(intChoiceAxisNoa(t)) = 0 Then 
											System.Threading.Interlocked.CompareExchange(in_move(t), 3, 1)
										End If
										If in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 0 Then
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' First stroke of the run: the negated distance, with
											' move_direction set to -1 for a positive rel and to 1
											' otherwise.
											B_8158_start_tr_move(intChoiceAxisNoa(t), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = -1
											Else
												move_direction(intChoiceAxisNoa(t)) = 1
											End If
										ElseIf in_move(t) = 3 And Single_axis_move_profile(intChoiceAxisNoa(t)) = 1 Then 
											nextLeg0 = 2
											If System.Threading.Interlocked.CompareExchange(in_move(t), 1, 3) <> 3 Then Exit Do
											' Same as the profile 0 stroke above, but it goes
											' through start_sr_move with the axis's s_vsacc and
											' s_vsdec values.
											B_8158_start_sr_move(intChoiceAxisNoa(t), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(t)), Single_axis_move_speed_min(intChoiceAxisNoa(t)), Single_axis_move_speed_max(intChoiceAxisNoa(t)), Single_axis_move_time_acc(intChoiceAxisNoa(t)), Single_axis_move_time_dec(intChoiceAxisNoa(t)), Single_axis_move_s_vsacc(intChoiceAxisNoa(t)), Single_axis_move_s_vsdec(intChoiceAxisNoa(t)))
											If Single_axis_move_position_rel(intChoiceAxisNoa(t)) > 0 Then
												move_direction(intChoiceAxisNoa(t)) = -1
											Else
												move_direction(intChoiceAxisNoa(t)) = 1
											End If
										End If
									End If
								Loop 
							End If
						End If
					End If
				Next t
				' Reached after a run ends or when no run is requested. It keeps the outer loop
				' from spinning.
				System.Threading.Thread.Sleep(100)
			End If
		Loop 
	End Sub
End Class
