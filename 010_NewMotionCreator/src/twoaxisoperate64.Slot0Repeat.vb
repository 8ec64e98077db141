' Drives an endless back-and-forth repeat cycle for one axis, the one held in slot 0 of the
' selection arrays, by polling the PCI_8164 motion library. Thread_repeat_mode_0 loops forever. On
' each pass where bolInRWData is False and Thread0_go is 1, it picks the absolute or relative
' cycle from intSelectedIndexa(0) and the starting end from Thread0_plus. Inside a cycle the
' shared in_move(0) value is a handshake: 1 means wait the configured delay, 3 means issue the
' next leg, and 0 or below ends the cycle. Each issued leg also records move_direction for the
' axis, and the per-axis settings arrays are indexed by the axis number intChoiceAxisNoa(0), not
' by the slot.
Partial Friend Class twoaxisoperate64
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Never returns, because the outer Do has no exit, so the calling thread stays here for good.
	''' Each pass either idles and sleeps 50 ms, or enters one of four polling loops (absolute or
	''' relative, plus or minus start) that run until in_move(0) drops to 0 or below.
	''' </summary>
	Public Sub Thread_repeat_mode_0()
		' Static, so it keeps its value between calls on the same form instance. Every branch
		' assigns it before its While loop, so a new cycle never starts from a stale leg, and
		' inside a loop it only holds 1 or 2.
		Static nextLeg As Integer
		' Overwritten on every poll before it is read, so keeping it Static does not change any
		' result.
		Static motionDone As Integer
		Dim IntLoop2 As Integer, plusDirection As Integer
		' Filled by reference from get_target_pos and get_position right after each absolute
		' start; the relative loops never use them.
		Dim currentPos As Double, targetPos As Double
		Do
			' Pumps the form's message queue once per outer pass; each While loop below also pumps
			' it on every poll.
			Application.DoEvents()

			' While bolInRWData is True the whole pass is skipped and only the 50 ms sleep at the
			' bottom runs, so no new cycle starts. A cycle already inside its While loop does not
			' test this flag again.
			If bolInRWData = False Then

				' plusDirection is read once per pass, so changing Thread0_plus during a running
				' cycle has no effect until the cycle ends and starts again.
				plusDirection = Thread0_plus

				' Fixed at 0, so only slot 0 of in_move, intSelectedIndexa and intChoiceAxisNoa is
				' ever used here.
				IntLoop2 = 0

				' Any value other than 1 leaves the pass idle.
				If Me.Thread0_go = 1 Then
					' Only 1 selects the plus-start branch; every other value of Thread0_plus
					' takes the Else branch further down.
					If plusDirection = 1 Then
						' Only 0 (absolute) and 1 (relative) start a loop; any other index leaves
						' the pass idle.
						If intSelectedIndexa(IntLoop2) = 0 Then 'Single Axis Move (Absolute )
							' nextLeg names the next leg: 2 issues the abs1 leg and 1 issues the
							' abs2 leg. With plusDirection = 1 the cycle starts toward abs1.
							nextLeg = 2
							' Runs while in_move(0) is above 0, with no sleep inside, so it polls
							' as fast as DoEvents returns. Values above 0 other than 1 and 3 keep
							' it spinning without issuing a leg. It ends only when in_move(0)
							' reaches 0 or below, or when a claiming exchange below fails.
							While in_move(IntLoop2) > 0
								Application.DoEvents()
								' Every step below is gated on this call returning 0. Any other
								' return skips the rest of the pass and the next poll asks again,
								' so a leg is only issued after the library reports 0.
								motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(IntLoop2))
								If motionDone = 0 And nextLeg = 2 Then
									' Delay step: sleeps the axis delay in milliseconds, then
									' re-reads in_move(0) and swaps that value for 3 only if it is
									' still non-zero. If in_move(0) was set to 0 during the sleep,
									' it stays 0 and the While test ends the cycle. For example, a
									' delay of 200 holds this thread 200 ms before the next leg is
									' issued.
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										' With no delay, 1 becomes 3 at once, so the test just
										' below issues the leg in this same poll. The exchange
										' does nothing if in_move(0) is no longer 1.
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									' Profile 0 uses start_ta_move and profile 1 uses
									' start_sa_move, which also takes s_vsacc and s_vsdec. Any
									' other profile value leaves in_move(0) at 3 and nextLeg
									' unchanged, so the loop keeps polling without moving the
									' axis.
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										' nextLeg flips before the call, so the next finished leg
										' issues the other endpoint.
										nextLeg = 1
										' Claims the leg by swapping 3 back to 1, which also makes
										' the following leg wait the delay again. If in_move(0)
										' changed since the test above, the exchange returns that
										' other value and the loop exits before any move starts.
										' nextLeg is already flipped by then, but the next cycle
										' resets it.
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Starts the move to abs1 with the axis' minimum and
										' maximum speed and its acceleration and deceleration
										' times.
										PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs1(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										' Direction comes from the target compared with the
										' current position, read right after the start. For
										' example, target 100 and position 20 give 1. Equal
										' values give -1.
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Same leg as the profile 0 step, but started with
										' start_sa_move. The direction is worked out the same way
										' from target and position.
										PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs1(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								ElseIf motionDone = 0 And nextLeg = 1 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' With abs2 = 1000 and the axis at 0 after the abs1 leg,
										' the target exceeds the position, so move_direction
										' becomes 1.
										PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs2(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Profile 1 return leg to abs2; only the start call
										' differs from the profile 0 leg above.
										PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs2(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								End If
							End While

						ElseIf intSelectedIndexa(IntLoop2) = 1 Then ' Single Axis Move (Relative)
							' A nextLeg of 2 issues the +rel leg first.
							nextLeg = 2
							' Relative cycle: same delay and claim handshake as the absolute loop,
							' but the legs are distance moves of +rel and -rel. The axis therefore
							' swings around wherever the cycle started, not between fixed
							' positions.
							While in_move(IntLoop2) > 0
								Application.DoEvents()
								motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(IntLoop2))
								If motionDone = 0 And nextLeg = 2 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Moves by rel from the current position with
										' start_tr_move.
										PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										' Direction comes from the sign of rel, not from reading
										' positions. For example, rel = 500 gives 1 and rel = -200
										' gives -1; rel = 0 also gives -1.
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Uses start_sr_move with the same distance plus the extra
										' s_vsacc and s_vsdec.
										PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								ElseIf motionDone = 0 And nextLeg = 1 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Return leg negates rel, so with rel = 500 the axis moves
										' +500 and then -500, ending each pair where it began.
										PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(IntLoop2), -Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										' The sign test is inverted to match the negated distance:
										' rel = 500 gives -1, rel = -200 gives 1, and rel = 0
										' gives 1, the opposite of the outbound leg.
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Profile 1 return leg, also with the negated distance.
										PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(IntLoop2), -Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										End If
									End If
								End If
							End While
						End If
					Else
						' Same cycle as the plusDirection = 1 branch, but nextLeg starts at 1, so the
						' first leg goes to abs2, or to -rel in the relative branch.
						If intSelectedIndexa(IntLoop2) = 0 Then 'Single Axis Move (Absolute )
							nextLeg = 1
							' This body matches the plus-start absolute loop line for line, with
							' only the starting nextLeg differing. An edit to the handshake has to
							' be repeated in each of the four loops to keep them alike.
							While in_move(IntLoop2) > 0
								Application.DoEvents()
								motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(IntLoop2))
								If motionDone = 0 And nextLeg = 2 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' A nextLeg of 2 still means abs1, so in a minus-start
										' cycle abs1 is the second leg.
										PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs1(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Profile 1 leg to abs1, claimed the same way as the
										' profile 0 leg.
										PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs1(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								ElseIf motionDone = 0 And nextLeg = 1 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Example: abs1 = 100, abs2 = -100 and the axis at 0 at
										' cycle start. This first leg targets -100, so
										' move_direction is -1; the next leg targets 100 from
										' -100, giving 1.
										PCI_8164.B_8164_start_ta_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs2(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If

									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Profile 1 leg to abs2, the first leg of a minus-start
										' cycle.
										PCI_8164.B_8164_start_sa_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_abs2(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										Call PCI_8164.B_8164_get_target_pos(intChoiceAxisNoa(IntLoop2), targetPos)
										Call PCI_8164.B_8164_get_position(intChoiceAxisNoa(IntLoop2), currentPos)
										If targetPos > currentPos Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								End If
							End While

						ElseIf intSelectedIndexa(IntLoop2) = 1 Then ' Single Axis Move (Relative)
							' Relative minus start: with rel = 500 the first leg moves -500 and
							' sets move_direction to -1, then the second moves +500 and sets 1.
							nextLeg = 1
							While in_move(IntLoop2) > 0
								Application.DoEvents()
								motionDone = PCI_8164.B_8164_motion_done(intChoiceAxisNoa(IntLoop2))
								If motionDone = 0 And nextLeg = 2 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Outbound +rel leg, reached here only after the -rel leg
										' has been claimed.
										PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 1
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' Profile 1 +rel leg with the same sign rule as the
										' profile 0 leg above it.
										PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(IntLoop2), Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										End If
									End If
								ElseIf motionDone = 0 And nextLeg = 1 Then
									If in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) > 0 Then
										If Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) <> 0 Then
											Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)))
											Dim curMove As Integer = in_move(IntLoop2)
											If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, curMove)
										End If
									ElseIf in_move(IntLoop2) = 1 And Single_axis_move_delay(intChoiceAxisNoa(IntLoop2)) = 0 Then
										System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 3, 1)
									End If
									If in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 0 Then
										nextLeg = 2
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										' The -rel leg, issued first in this branch because
										' nextLeg starts at 1.
										PCI_8164.B_8164_start_tr_move(intChoiceAxisNoa(IntLoop2), -Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										End If
									ElseIf in_move(IntLoop2) = 3 And Single_axis_move_profile(intChoiceAxisNoa(IntLoop2)) = 1 Then
										nextLeg = 2
										' A failed exchange exits the loop before the move starts,
										' as in every other leg.
										If System.Threading.Interlocked.CompareExchange(in_move(IntLoop2), 1, 3) <> 3 Then Exit While
										PCI_8164.B_8164_start_sr_move(intChoiceAxisNoa(IntLoop2), -Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_min(intChoiceAxisNoa(IntLoop2)), Single_axis_move_speed_max(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_acc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_time_dec(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsacc(intChoiceAxisNoa(IntLoop2)), Single_axis_move_s_vsdec(intChoiceAxisNoa(IntLoop2)))
										If Single_axis_move_position_rel(intChoiceAxisNoa(IntLoop2)) > 0 Then
											move_direction(intChoiceAxisNoa(IntLoop2)) = -1
										Else
											move_direction(intChoiceAxisNoa(IntLoop2)) = 1
										End If
									End If
								End If
							End While
						End If
					End If
				End If
			End If
			' Paces the outer loop at about 50 ms per pass while idle, while bolInRWData is True,
			' and after a cycle's While loop ends. Without it the thread would test the flags
			' continuously.
			System.Threading.Thread.Sleep(50)
		Loop
	End Sub

End Class
