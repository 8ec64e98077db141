Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
	
#Region "單軸基本運動參數"
	
	'單軸基本運動參數
#End Region '單軸基本運動參數
	
#Region "單軸基本運動Procedure"
	
	''' <summary>
	''' Holds the leg just sent: 2 means the next start goes to abs1 or +rel, and 1 means it goes to
	''' abs2 or -rel.
	''' </summary>
	Dim nextLeg2 As Integer
	Dim motionDone2 As Integer
	
	''' <summary>
	''' Runs forever. When Thread2_go is 1, it moves UI slot 2 back and forth until in_move for that
	''' slot drops to 0, then waits for the next pass.
	''' </summary>
	Public Sub Thread_repeat_mode_2()
		
		' UI slot number. It indexes in_move and intSelectedIndexa directly, while every motion
		' setting, every driver call and move_direction are indexed through intChoiceAxisNoa of
		' this slot, so the slot number and the card axis can differ.
		Dim intAxisNo As Integer
		' Local copy of Thread2_plus. A value of 1 starts the back-and-forth with abs1 or +rel,
		' and any other value, including 0, starts with abs2 or -rel.
		Dim plusDirection As Integer
		' targetPos and currentPos are filled by the driver position reads right after an absolute
		' start and are only compared to set move_direction. Relative legs never touch them.
		Dim targetPos As Double
		Dim currentPos As Double
		
		
		' There is no exit condition, so the thread running this never returns from it.
		Do While (1 = 1)
			' Pumps pending window messages on this thread once per outer pass, before any flag is
			' read.
			Application.DoEvents()
			
			' The flag is checked only here. While it is True the pass copies nothing, polls
			' nothing and starts nothing, but setting it while the inner loop is already running
			' does not interrupt the legs.
			If Not (bolInRWData) Then
				' The value is copied here, so a change during the inner loop takes effect only
				' after in_move reaches 0 and a new pass begins.
				plusDirection = Thread2_plus
				' Only UI slot 2 is driven by this routine.
				intAxisNo = 2
				' Thread2_go is read once per pass. Once the inner loop runs, only in_move can end
				' it, so clearing Thread2_go stops new passes but not the current one.
				If Thread2_go = 1 Then
					' The starting value of nextLeg2 picks the first target. Here it is abs1 or
					' +rel.
					If plusDirection = 1 Then
						' Index 0 selects absolute legs between abs1 and abs2, and index 1 selects
						' relative legs. Any other index runs no inner loop, so the pass only
						' sleeps.
						If intSelectedIndexa(intAxisNo) = 0 Then
							' This is reset at the start of every pass, so after a stop and a new
							' start the first leg goes to abs1 again, wherever the last pass
							' ended. With abs1 0 and abs2 1000, the legs go 0, 1000, 0, 1000 until
							' in_move drops to 0.
							nextLeg2 = 2
							' The loop needs in_move above 0 on entry. It polls with only DoEvents
							' between calls, so it spins at full rate while the axis moves.
							Do While in_move(intAxisNo) > 0
								Application.DoEvents()
								' The branches below act only when this call returns 0; any other
								' value just polls again.
								motionDone2 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))
								' nextLeg2 picks the handler, and each handler flips it before
								' starting, so completed moves alternate between the abs1 handler
								' and the abs2 handler. If in_move is already 3 on entry, the
								' first completed poll skips the delay and starts at once.
								If motionDone2 = 0 And nextLeg2 = 2 Then
									' The delay runs after the previous move is finished and
									' before the next start. in_move must be 1 for either branch
									' to act.
									If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
											' This blocks the thread for the delay in
											' milliseconds, with no polling or DoEvents meanwhile.
											' If the delay holds a fraction, CInt rounds it to the
											' nearest whole number with halves going to even, so
											' 2.5 sleeps 2 ms.
											System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
											' This keeps a 0 written to in_move during the pause,
											' so the stop is not overwritten and the loop can end.
											Dim curMove As Integer = in_move(intAxisNo)
											' Any nonzero value found after the sleep becomes 3,
											' not only 1. If another writer changes in_move
											' between this read and the exchange, the exchange
											' leaves the new value alone.
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
										End If
									ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
										' The next leg is armed only if in_move is still exactly
										' 1, so a value set elsewhere, such as 0, is kept.
										System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
									End If
									' Profile 0 starts a T-curve move and 1 starts an S-curve
									' move. Any other value leaves in_move at 3, so the loop spins
									' without moving.
									If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
										' nextLeg2 and in_move are updated before the start call,
										' so the next completed move reverses the leg.
										nextLeg2 = 1
										' The exchange returns the value it found. Anything other
										' than 3, such as a 0 written since the check above,
										' leaves in_move unchanged and exits only the inner loop
										' before the start call. The outer loop then sleeps 100 ms
										' and begins a new pass.
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										' Starts a T-curve move to abs1 using the axis speed range
										' and its acceleration and deceleration times. The call's
										' result is not used, and progress is tracked only through
										' motion_done and in_move.
										PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
										' The target and current position are read just after the
										' start, while the axis is still near its start point. For
										' example, target 1000 and position 200 give 1. Equal
										' values give -1.
										PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
										PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
										If targetPos > currentPos Then
											' move_direction is stored per card axis, through
											' intChoiceAxisNoa, not per UI slot.
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
										' This is the S-curve counterpart of the branch above,
										' with the same leg flip and in_move exchange, but
										' start_sa_move also takes the vsacc and vsdec values.
										nextLeg2 = 1
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
										PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
										PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									End If
								ElseIf motionDone2 = 0 And nextLeg2 = 1 Then
									' This handler runs after a completed abs1 leg. It repeats the
									' pause-then-arm step of the other handler, so the delay falls
									' between every pair of legs in both directions.
									If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
										If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
											System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
											Dim curMove As Integer = in_move(intAxisNo)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
										End If
									ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
										System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
									End If
									' Sends the axis to abs2 and sets nextLeg2 back to 2. With
									' abs1 0 and abs2 1000, a move that just ended at 0 now heads
									' to 1000, and the recorded direction is 1.
									If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
										nextLeg2 = 2
										' Same guard as the abs1 start. A stop written since the
										' check above ends the loop without sending the abs2 move,
										' even though nextLeg2 already reads 2, and the next pass
										' resets nextLeg2 anyway.
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
										PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
										PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
										' S-curve start to abs2, with the same leg flip and guard
										' as the T-curve branch.
										nextLeg2 = 2
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
										PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
										PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									End If
								End If
							Loop 
						ElseIf intSelectedIndexa(intAxisNo) = 1 Then 'relative
							' Relative mode begins with the +rel leg, so the loop alternates +rel
							' and -rel and returns to the start point each cycle.
							nextLeg2 = 2
							' Same polling loop as the absolute one. Only the start calls differ:
							' they take a distance to travel instead of a target position.
							Do While in_move(intAxisNo) > 0
								Application.DoEvents()
								motionDone2 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))
								If motionDone2 = 0 And nextLeg2 = 2 Then
									' The delay and arming steps match the absolute handlers, so
									' the pause also falls between relative legs.
									If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
										If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
											System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
											Dim curMove As Integer = in_move(intAxisNo)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
										End If
									ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
										System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
									End If
									If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
										nextLeg2 = 1
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										' Forward relative T-curve leg. With rel 500 starting at
										' 100, the axis goes to 600, and the return leg brings it
										' back to 100.
										PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
										' Direction comes from the sign of the distance. For
										' example, rel 500 gives 1, and rel 0 gives -1.
										If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
										nextLeg2 = 1
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										' S-curve forward leg by the same distance. Its direction
										' rule matches the T-curve branch.
										PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										End If
									End If
								ElseIf motionDone2 = 0 And nextLeg2 = 1 Then
									' This handler runs after a completed forward leg and arms the
									' return leg after the same optional pause.
									If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
										If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
											System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
											Dim curMove As Integer = in_move(intAxisNo)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
										End If
									ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
										System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
									End If
									If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
										nextLeg2 = 2
										' If this guard fails, the return leg is not sent, so the
										' axis stays where the forward leg left it, offset by rel
										' from where the pass began.
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										' This is the return leg with the distance negated. For
										' rel 500 it moves -500, and the direction is recorded as
										' -1.
										PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
										' The signs are inverted from the forward leg, so rel 0
										' records 1 here.
										If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										End If
									ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
										nextLeg2 = 2
										If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
										' S-curve return leg by the negated distance, with the
										' same inverted direction rule as the T-curve return.
										PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
											move_direction(intChoiceAxisNoa(intAxisNo)) = -1
										Else
											move_direction(intChoiceAxisNoa(intAxisNo)) = 1
										End If
									End If
								End If
							Loop 
						End If
					ElseIf intSelectedIndexa(intAxisNo) = 0 Then
						' nextLeg2 starts at 1 here, so the first leg goes to abs2. The rest
						' mirrors the branch above.
						nextLeg2 = 1
						' Reached when plusDirection is not 1, for example 0 or -1. With abs1 0
						' and abs2 1000, the legs go 1000, 0, 1000, and so on.
						Do While in_move(intAxisNo) > 0
							Application.DoEvents()
							motionDone2 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))
							' This handler runs after an abs2 leg. As in the plus branch, it
							' starts the abs1 leg and sets nextLeg2 to 1.
							If motionDone2 = 0 And nextLeg2 = 2 Then
								If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
									If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
										System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
										Dim curMove As Integer = in_move(intAxisNo)
										If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
									End If
								ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
									System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
								End If
								If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
									nextLeg2 = 1
									' A stop seen here ends the loop before the abs1 move is
									' started.
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
									PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
									PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
									If targetPos > currentPos Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
									nextLeg2 = 1
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs1(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
									PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
									PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
									If targetPos > currentPos Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								End If
							ElseIf motionDone2 = 0 And nextLeg2 = 1 Then
								' This handler runs on the first completed poll of the pass and
								' after every abs1 leg, and it sends the axis to abs2.
								If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
									If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
										System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
										Dim curMove As Integer = in_move(intAxisNo)
										If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
									End If
								ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
									System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
								End If
								If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
									nextLeg2 = 2
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									' T-curve start to abs2. The position reads that follow set
									' move_direction the same way as for abs1.
									PCI_8154.B_8154_start_ta_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
									PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
									PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
									If targetPos > currentPos Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
									nextLeg2 = 2
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									PCI_8154.B_8154_start_sa_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_abs2(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
									PCI_8154.B_8154_get_target_pos(intChoiceAxisNoa(intAxisNo), targetPos)
									PCI_8154.B_8154_get_position(intChoiceAxisNoa(intAxisNo), currentPos)
									If targetPos > currentPos Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								End If
							End If
						Loop 
					ElseIf intSelectedIndexa(intAxisNo) = 1 Then 'relative
						' The first leg here is -rel, which is then followed by +rel.
						nextLeg2 = 1
						' Minus-first relative loop. With rel 500 starting at 100, the first leg
						' goes to -400 and the next returns to 100, the reverse of the plus-first
						' order.
						Do While in_move(intAxisNo) > 0
							Application.DoEvents()
							motionDone2 = PCI_8154.B_8154_motion_done(intChoiceAxisNoa(intAxisNo))
							' nextLeg2 starts at 1, so this handler first runs only after the
							' first -rel leg completes.
							If motionDone2 = 0 And nextLeg2 = 2 Then
								If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
									If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
										System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
										Dim curMove As Integer = in_move(intAxisNo)
										If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
									End If
								ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
									System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
								End If
								If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
									nextLeg2 = 1
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									' Forward leg by rel. For rel -200 the distance is negative,
									' so the axis moves down and move_direction is -1.
									PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
									If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
									nextLeg2 = 1
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
									If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									End If
								End If
							ElseIf motionDone2 = 0 And nextLeg2 = 1 Then
								' This handler runs on the first completed poll of the pass and
								' after every +rel leg, and it starts the -rel leg.
								If in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) > 0 Then 	  	'  this is a delay time
									If Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) <> 0 Then
										System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa(intAxisNo))))
										Dim curMove As Integer = in_move(intAxisNo)
										If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, curMove)
									End If
								ElseIf in_move(intAxisNo) = 1 And Single_axis_move_delay(intChoiceAxisNoa(intAxisNo)) = 0 Then 	  	' no delay time
									System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 3, 1)
								End If
								If in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 0 Then
									nextLeg2 = 2
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									' Return leg by the negated distance. Rel 500 moves -500 with
									' direction -1, and rel -200 moves +200 with direction 1.
									PCI_8154.B_8154_start_tr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)))
									If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									End If
								ElseIf in_move(intAxisNo) = 3 And Single_axis_move_profile(intChoiceAxisNoa(intAxisNo)) = 1 Then 'S.A.
									nextLeg2 = 2
									If System.Threading.Interlocked.CompareExchange(in_move(intAxisNo), 1, 3) <> 3 Then Exit Do
									' S-curve version of the -rel leg. Once it is sent, nextLeg2
									' is 2, so the next completed move starts +rel again until
									' in_move reaches 0 and the pass ends.
									PCI_8154.B_8154_start_sr_move(intChoiceAxisNoa(intAxisNo), (-1) * Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_min(intChoiceAxisNoa(intAxisNo)), Single_axis_move_speed_max(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_acc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_time_dec(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsacc(intChoiceAxisNoa(intAxisNo)), Single_axis_move_s_vsdec(intChoiceAxisNoa(intAxisNo)))
									If Single_axis_move_position_rel(intChoiceAxisNoa(intAxisNo)) > 0 Then
										move_direction(intChoiceAxisNoa(intAxisNo)) = -1
									Else
										move_direction(intChoiceAxisNoa(intAxisNo)) = 1
									End If
								End If
							End If
						Loop 
					End If
				End If
			End If
			' This is the only pause of the outer loop. It also runs while bolInRWData is True or
			' Thread2_go is not 1.
			System.Threading.Thread.Sleep(100)
		Loop 
		
	End Sub
#End Region '單軸基本運動Procedure
End Class
