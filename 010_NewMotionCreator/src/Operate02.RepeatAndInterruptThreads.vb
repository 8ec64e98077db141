' Runs background polling loops for a motion-control form: one repeatedly moves a chosen axis back
' and forth, and three others each wait once for an error, motion or GPIO interrupt when asked.
' The repeat loop and the wait loops never return, so they are meant to run on their own threads.
' They coordinate only through shared fields. The repeat loop watches Thread0_go, Thread0_plus,
' intSelectedIndexa and the in_move state value. Start_Wait_Interrupt sets up the hardware
' interrupt factors, resets the ret values and then raises the bolwait flags, which the wait loops
' pick up. Every loop stands idle while bolInRWData is True.
Option Strict Off
Option Explicit On
Partial Friend Class Operate02
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Moves the selected axis between two ends for as long as in_move stays above zero. It uses
	''' two absolute positions when intSelectedIndexa is 0, and a relative distance forward and back
	''' when it is 1. Each leg begins only when B_8102_motion_done returns 0 and the dwell in
	''' Single_axis_move_delay has passed. move_direction records the sign of each leg.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		Dim plusDirection As Integer
		' Every branch assigns nextLeg before its polling loop starts, so a value kept from an
		' earlier cycle never decides the first leg of a new one.
		Static nextLeg As Integer
		Static motionDone As Integer
		' These are filled by the driver's get calls just after an absolute move starts, and are
		' used only to work out the direction of that move.
		Dim currentPos As Double
		Dim target_pos As Double
		
		
		' The outer loop has no exit. Each pass, whether it skips or runs a full back-and-forth
		' cycle, ends with the 50 ms sleep at Continue_Renamed.
		Do 
			Application.DoEvents()
			
			' While bolInRWData is True, no new cycle starts; the loop just sleeps and checks
			' again.
			If bolInRWData Then GoTo Continue_Renamed
			
			' Thread0_plus is read once per pass, so changing it during a cycle only takes effect
			' when the next cycle begins.
			plusDirection = Thread0_plus
			
			' Only a Thread0_go value of exactly 1 arms a cycle; any other value keeps the loop
			' idle.
			If Thread0_go <> 1 Then GoTo Continue_Renamed
			
			' When Thread0_plus is 1, nextLeg starts at 2, so the first move goes to abs1 (absolute) or
			' by +distance (relative). Any other value starts nextLeg at 1, so the first move goes to
			' abs2 or by -distance.
			If plusDirection = 1 Then
				
				' intSelectedIndexa 0 uses the absolute positions abs1 and abs2, and 1 uses the
				' relative distance. Any other value skips both branches, so nothing moves.
				If intSelectedIndexa = 0 Then
					nextLeg = 2
					' The cycle ends when in_move falls to 0 or below. That is checked only
					' between polls, so a leg already started is left to run.
					While in_move > 0
						Application.DoEvents()
						' Only a return value of 0 lets the next leg go ahead; any other value
						' just repeats the poll.
						motionDone = HSL_Motion.B_8102_motion_done(intChoiceAxisNoa)
						' nextLeg selects the next end: 2 leads to abs1 or +distance, 1 leads to abs2
						' or -distance. Each start flips it.
						If motionDone = 0 And nextLeg = 2 Then
							' in_move acts as a small state value here: 1 means the dwell is
							' pending and 3 means the next start is due. A delay above 0 is slept
							' in milliseconds on this thread. A negative delay matches neither
							' branch, so in_move stays 1 and no leg ever starts.
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then 
								
								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    ' With Option Strict Off, any nonzero in_move counts as True.
                                    ' If in_move was set to 0 during the sleep, it stays 0 and the
                                    ' While condition ends the cycle.
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then 
                                ' With no dwell, in_move is moved from 1 to 3 only if it is still
                                ' 1, so a stop written by another thread in the meantime is not
                                ' overwritten.
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							' Profile 0 starts the move with start_ta_move and profile 1 with
							' start_sa_move, which also takes the vsacc/vsdec values. Any other
							' profile starts nothing, so in_move stays 3 and the loop keeps
							' polling.
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then 
								nextLeg = 1
                                ' This claims the start by swapping in_move from 3 back to 1,
                                ' which also re-arms the dwell for the next leg. If another thread
                                ' has already changed in_move, the swap returns a value other than
                                ' 3 and the cycle ends without issuing a move.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' The driver's target and actual positions are read right after
                                ' the start, and the direction comes from comparing them. For
                                ' example, with abs1 = 1000 and the axis at 200, target > current
                                ' gives 1.
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
								
								' When target and current are equal (a zero-length leg), the
								' direction is recorded as -1.
								If target_pos > currentPos Then 
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            ' After the claim succeeds, the trapezoidal-style call heads to abs2.
                            ' Flipping nextLeg first is harmless if the claim fails, because the
                            ' cycle exits and the next cycle resets nextLeg.
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If

                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        End If
					End While 
				ElseIf intSelectedIndexa = 1 Then 
					' In relative mode the axis moves by +rel and then by -rel, so it swings
					' between its starting point and that point plus rel.
					nextLeg = 2
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = HSL_Motion.B_8102_motion_done(intChoiceAxisNoa)
                        If motionDone = 0 And nextLeg = 2 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then 
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' For a relative start, the direction comes from the sign of the
                                ' distance rather than from a position readback. A distance of 0
                                ' is recorded as -1.
                                HSL_Motion.B_8102_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = - 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' This S-curve relative start uses the same sign rule for
                                ' move_direction as the trapezoidal-style call above.
                                HSL_Motion.B_8102_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then 
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' The return leg moves by the negated distance. For example, rel =
                                ' 500 gives +500 with direction 1, then -500 with direction -1, so
                                ' the net travel over a full cycle is zero.
                                HSL_Motion.B_8102_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                ' The mapping is inverted because the move uses -rel. With rel =
                                ' 0, this leg is recorded as 1 while the outbound leg is recorded
                                ' as -1.
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' This is the S-curve return leg by -rel, with the same inverted
                                ' direction rule.
                                HSL_Motion.B_8102_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            End If
                        End If
                    End While
                End If
            Else
				
				' These branches match the ones above; only the starting value of nextLeg differs.
				If intSelectedIndexa = 0 Then
					' Starting at 1 makes the first leg go to abs2. The legs after that alternate
					' exactly as they do in the plus branch.
					nextLeg = 1
					While in_move > 0
						Application.DoEvents()
						motionDone = HSL_Motion.B_8102_motion_done(intChoiceAxisNoa)
						If motionDone = 0 And nextLeg = 2 Then
							If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then 
								
								If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
									System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    ' As in the plus branch, a stop written during the dwell
                                    ' leaves in_move at 0 and ends the cycle.
                                    If in_move Then in_move = 3
								End If
							ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then 
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
							End If
							If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then 
								nextLeg = 1
                                ' If the claim fails, no abs1 start is sent and the polling loop
                                ' is left at once.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
								
								' A target equal to the current position is recorded as -1 here as
								' well.
								If target_pos > currentPos Then 
                                    move_direction(intChoiceAxisNoa) = 1
								Else
                                    move_direction(intChoiceAxisNoa) = - 1
								End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs1(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                ' The 3-to-1 swap must succeed before the move is sent. Otherwise
                                ' the cycle ends with the axis left where it is.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_ta_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                ' This is the S-curve abs2 start, with the same guard before the
                                ' call.
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_sa_move(intChoiceAxisNoa, Single_axis_move_position_abs2(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                HSL_Motion.B_8102_get_target_pos(intChoiceAxisNoa, target_pos)
                                HSL_Motion.B_8102_get_position(intChoiceAxisNoa, currentPos)
                                If target_pos > currentPos Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If

                        End If
                    End While 
					
				ElseIf intSelectedIndexa = 1 Then 
					' In this relative branch the first leg moves by -rel. For example, rel = 500
					' goes -500 first and then +500.
					nextLeg = 1
                    While in_move > 0
                        Application.DoEvents()
                        motionDone = HSL_Motion.B_8102_motion_done(intChoiceAxisNoa)
                        ' This leg moves by +rel, so in this branch it is the second leg of each
                        ' pair.
                        If motionDone = 0 And nextLeg = 2 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' The direction follows the sign of rel, just as in the plus
                                ' branch.
                                HSL_Motion.B_8102_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 1
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                HSL_Motion.B_8102_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = 1
                                Else
                                    move_direction(intChoiceAxisNoa) = -1
                                End If
                            End If
                        ElseIf motionDone = 0 And nextLeg = 1 Then
                            If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then 
                                    System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa))
                                    If in_move Then in_move = 3
                                End If
                            ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                            End If
                            If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' The distance is negated, so a positive rel is recorded as -1 and
                                ' a zero rel as 1.
                                HSL_Motion.B_8102_start_tr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                nextLeg = 2
                                If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit While
                                ' This is the S-curve version of the -rel leg, with the same
                                ' inverted direction mapping.
                                HSL_Motion.B_8102_start_sr_move(intChoiceAxisNoa, - 1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa), Single_axis_move_time_dec(intChoiceAxisNoa), Single_axis_move_s_vsacc(intChoiceAxisNoa), Single_axis_move_s_vsdec(intChoiceAxisNoa))
                                If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                    move_direction(intChoiceAxisNoa) = - 1
                                Else
                                    move_direction(intChoiceAxisNoa) = 1
                                End If
                            End If
                        End If
                    End While
                End If
            End If
' Every skipped pass and every finished cycle lands here, so the outer loop polls at most about
' every 50 ms.
Continue_Renamed: 
            System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub
	
	''' <summary>
	''' Arms one wait in each of the three wait loops. It writes the hardware factors first and
	''' raises the flags last, so no wait begins before the factors are set.
	''' </summary>
	Public Sub Start_Wait_Interrupt()
        ' int_control is called with 1 both before and after the factor writes. The same card
        ' number is used both times.
        HSL_Motion.B_8102_int_control([Global].intChoiceCardNo, 1)
		' All three results are preset to 1000, and each stays at 1000 until its wait loop stores
		' the driver's return value.
		retwait_Error_interrupt = 1000
		retwait_Normal_interrupt = 1000
		retwait_gpio_interrupt = 1000
        ' The same int_factor entry for the chosen axis is written as both the motion factor and
        ' the GPIO factor.
        HSL_Motion.B_8102_set_motion_int_factor([Global].intChoiceAxisNo, int_factor([Global].intChoiceAxisNo))
        HSL_Motion.B_8102_set_gpio_int_factor([Global].intChoiceAxisNo, int_factor([Global].intChoiceAxisNo))
        HSL_Motion.B_8102_int_control([Global].intChoiceCardNo, 1)
		' Raising the flags hands control to the wait loops, and each loop clears its own flag
		' after one wait. To wait again, this method must be called again.
		bolwait_Error_interrupt = True
		bolwait_Normal_interrupt = True
		bolwait_gpio_interrupt = True
	End Sub
	
	''' <summary>
	''' Issues one error-interrupt wait each time bolwait_Error_interrupt is raised, and polls every
	''' 50 ms the rest of the time.
	''' </summary>
	Public Sub Thread_wait_error_interrupt()
        Do 
            Application.DoEvents()
            If Not bolInRWData AndAlso bolwait_Error_interrupt Then
                ' The call can block for up to intTimeOut_ms. The flag is cleared only after the
                ' call returns, so the result is stored before the loop goes idle.
                retwait_Error_interrupt = HSL_Motion.B_8102_wait_error_interrupt([Global].intChoiceAxisNo, intTimeOut_ms)
                bolwait_Error_interrupt = False
            End If
            System.Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Issues one motion-interrupt wait each time its flag is raised. The factor is read from
    ''' txtint_factor on each wait, not from int_factor.
    ''' </summary>
    Public Sub Thread_wait_normal_interrupt()
        Do
            Application.DoEvents()
            If Not bolInRWData AndAlso bolwait_Normal_interrupt Then
                ' CShort converts the text box contents each time. Text that cannot be converted
                ' throws, and the exception leaves this loop.
                retwait_Normal_interrupt = HSL_Motion.B_8102_wait_motion_interrupt([Global].intChoiceAxisNo, CShort(txtint_factor.Text), intTimeOut_ms)
                bolwait_Normal_interrupt = False
            End If
            System.Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Issues one GPIO-interrupt wait each time its flag is raised. It passes the card number, not
    ''' the axis number, along with the text box factor.
    ''' </summary>
    Public Sub Thread_wait_gpio_interrupt()
        Do
            Application.DoEvents()
            If Not bolInRWData AndAlso bolwait_gpio_interrupt Then
                ' The result replaces the 1000 preset. bolwait_gpio_interrupt is then cleared, so
                ' a raised flag triggers only one wait.
                retwait_gpio_interrupt = HSL_Motion.B_8102_wait_gpio_interrupt([Global].intChoiceCardNo, CShort(txtint_factor.Text), intTimeOut_ms)
                bolwait_gpio_interrupt = False
            End If
            System.Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Clears the motion and GPIO interrupt factors of the chosen axis by writing 0 to both.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' The handler goes on only while DefInstance.IsInitializing is True; at any other time it
        ' returns without touching the hardware.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Writing 0 overwrites the factors that Start_Wait_Interrupt set from int_factor.
        HSL_Motion.B_8102_set_motion_int_factor([Global].intChoiceAxisNo, 0)
        HSL_Motion.B_8102_set_gpio_int_factor([Global].intChoiceAxisNo, 0)
        ' This pause of 100 ms runs on the thread that raised the click event.
        System.Threading.Thread.Sleep(100)
    End Sub
End Class
