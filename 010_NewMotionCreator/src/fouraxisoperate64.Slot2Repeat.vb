' Runs a back-and-forth repeat cycle for the axis that slot 2 of the slot-indexed arrays maps to,
' issuing alternating legs through the B_8164_ start calls. The public Single_axis_move_* arrays
' are indexed by the axis number that intChoiceAxisNoa gives for slot 2. They supply each leg's
' absolute targets or relative distance, speeds, accel and decel times, extra profile-1 values and
' the delay before the next leg. Thread_repeat_mode_2 writes +1 or -1 into move_direction for each
' leg it starts. Control passes through shared fields: Thread2_go arms the cycle, Thread2_plus
' picks which leg goes first, intSelectedIndexa picks absolute or relative legs and bolInRWData
' pauses the routine. in_move carries a per-slot state of 1, 3 or 0 that other code may change,
' and Interlocked.CompareExchange moves it so that a concurrent change wins over a pending leg.
Partial Friend Class fouraxisoperate64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexed by axis number, this holds +1 or -1 for the leg Thread_repeat_mode_2 last started.
    ''' Absolute legs take the sign from target versus current position, and relative legs take it
    ''' from the sign of Single_axis_move_position_rel.
    ''' </summary>
    Public move_direction() As Integer
    ''' <summary>
    ''' While True, each outer pass of Thread_repeat_mode_2 skips the cycle and only sleeps 50 ms.
    ''' It is read once per outer pass, so setting it does not leave a leg loop that is already
    ''' running.
    ''' </summary>
    Public bolInRWData As Boolean
    ''' <summary>
    ''' Indexed by axis number. 0 makes each leg a ta or tr start call, and 1 an sa or sr call that
    ''' also passes Single_axis_move_s_vsacc and _vsdec. With any other value no leg is ever issued,
    ''' and the leg loop keeps polling with in_move left at 3.
    ''' </summary>
    Public Single_axis_move_profile() As Integer
    ''' <summary>
    ''' Target of the leg issued while nextLeg is 2.
    ''' </summary>
    Public Single_axis_move_position_abs1() As Double
    ''' <summary>
    ''' Target of the leg issued while nextLeg is 1.
    ''' </summary>
    Public Single_axis_move_position_abs2() As Double
    ''' <summary>
    ''' Indexed by axis number, this is the distance of a relative leg. The leg issued while nextLeg
    ''' is 2 moves by this value and the leg issued while nextLeg is 1 moves by its negation, so the
    ''' axis swings back and forth about where it started; 5000 gives +5000 then -5000.
    ''' </summary>
    Public Single_axis_move_position_rel() As Double
    ''' <summary>
    ''' Passed unchanged with Single_axis_move_speed_max as the speed pair of every leg start call,
    ''' absolute or relative, indexed by axis number.
    ''' </summary>
    Public Single_axis_move_speed_min() As Double
    Public Single_axis_move_speed_max() As Double
    ''' <summary>
    ''' Acceleration time per axis number; together with Single_axis_move_time_dec it follows the
    ''' speed pair in every start call of either profile.
    ''' </summary>
    Public Single_axis_move_time_acc() As Double
    Public Single_axis_move_time_dec() As Double
    ''' <summary>
    ''' Read only when Single_axis_move_profile is 1, where it and Single_axis_move_s_vsdec are
    ''' appended to the sa and sr start calls.
    ''' </summary>
    Public Single_axis_move_s_vsacc() As Double
    Public Single_axis_move_s_vsdec() As Double
    ''' <summary>
    ''' Per axis number, the pause taken before the next leg is armed. It is passed to Thread.Sleep
    ''' and so counts milliseconds. 0 arms at once, while a negative value matches neither arming
    ''' branch, so in_move stays 1 and no further leg is issued by this routine.
    ''' </summary>
    Public Single_axis_move_delay() As Double
    ''' <summary>
    ''' Must equal 1 for Thread_repeat_mode_2 to enter a leg loop. Any other value leaves the outer
    ''' loop idling at one pass per 50 ms.
    ''' </summary>
    Private Thread2_go As Integer
    ''' <summary>
    ''' Read once per outer pass. 1 sets nextLeg to 2, so the first leg goes to
    ''' Single_axis_move_position_abs1 or moves by +Single_axis_move_position_rel. Any other value
    ''' starts with nextLeg 1, which is the abs2 leg or the negated-distance leg.
    ''' </summary>
    Private Thread2_plus As Integer
    ''' <summary>
    ''' Slot-indexed leg state shared with other code. This routine sets it to 1 when it claims a
    ''' leg and to 3 once the delay has passed, and 0 or less ends the leg loop. Each change is made
    ''' with Interlocked.CompareExchange, so a value written meanwhile by other code is not
    ''' overwritten.
    ''' </summary>
    Private in_move() As Integer
    ''' <summary>
    ''' Maps a slot index to the axis number that is handed to the B_8164_ calls and that indexes
    ''' the Single_axis_move_* arrays and move_direction. Only slot 2 is read here.
    ''' </summary>
    Private intChoiceAxisNoa() As Integer
    ''' <summary>
    ''' Per slot, 0 selects absolute legs between the two stored positions and 1 selects relative
    ''' legs of plus and minus Single_axis_move_position_rel. Any other value means no leg loop
    ''' runs, even while Thread2_go is 1.
    ''' </summary>
    Private intSelectedIndexa() As Integer

    ''' <summary>
    ''' Never returns. Each outer pass processes pending messages, then, when armed, runs one leg
    ''' loop for slot 2 until in_move drops to 0 or below or a claim fails, and finally sleeps 50
    ''' ms. The Application.DoEvents calls keep window messages on the calling thread processed
    ''' while it spins.
    ''' </summary>
    Public Sub Thread_repeat_mode_2()
        ' Static, so it keeps its value across calls, but every leg loop assigns it before
        ' starting. 2 means the next leg is the abs1 or +distance one, and 1 means the abs2 or
        ' -distance one. It is flipped just before each leg is claimed.
        Static nextLeg As Integer
        ' Result of B_8164_motion_done for the mapped axis. Only the value 0 lets a pass arm or
        ' issue a leg; any other value makes that pass do nothing but poll again.
        Static motionDone As Integer
        Dim plusDirection As Integer
        Dim axis_i As Integer


        ' Outer polling loop with no exit condition.
        Do
            Application.DoEvents()
            If bolInRWData = False Then
                ' Copied once per outer pass, so the first-leg choice stays fixed for a whole leg
                ' loop even if Thread2_plus changes meanwhile.
                plusDirection = Thread2_plus
                ' Fixed slot: this routine only drives slot 2 of the slot-indexed arrays.
                axis_i = 2

                ' The leg loops below run only while in_move(2) is already above 0. Starting a
                ' cycle therefore needs both this flag and in_move set by other code.
                If Thread2_go = 1 Then


                    ' Plus start: both sub-modes below begin with nextLeg 2.
                    If plusDirection = 1 Then

                        ' Absolute mode: legs alternate between the abs1 and abs2 targets through
                        ' the ta or sa calls.
                        If intSelectedIndexa(axis_i) = 0 Then
                            ' The first leg goes to abs1.
                            nextLeg = 2
                            ' Runs while in_move(2) is positive. Other code ends the cycle by
                            ' writing 0 or less, and the check is made only at the top of each
                            ' pass.
                            Do While in_move(axis_i) > 0
                                Application.DoEvents()
                                ' Polled on every pass; the leg logic below runs only when it
                                ' returns 0 for the mapped axis.
                                motionDone = B_8164_motion_done(intChoiceAxisNoa(axis_i))
                                ' Leg-2 half: arm, then issue the abs1 leg and flip nextLeg to 1.
                                If motionDone = 0 And nextLeg = 2 Then

                                    ' Arming with a delay needs in_move at 1 and a positive axis
                                    ' delay.
                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            ' Blocks this loop, message processing included, for
                                            ' the delay. The Double is converted to the Integer
                                            ' milliseconds that Thread.Sleep takes.
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            ' Re-read after the sleep. If other code wrote 0
                                            ' meanwhile, curMove is 0, nothing is armed, and the
                                            ' loop ends at its next check.
                                            Dim curMove As Integer = in_move(axis_i)
                                            ' Sets 3 only if in_move still holds the value just
                                            ' read, so a write landing between the read and this
                                            ' call is kept. Any nonzero value, not only 1, becomes
                                            ' 3 here.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                        Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        ' No delay: arm straight from 1 to 3 on the same pass. If
                                        ' in_move is not 1, the exchange leaves it unchanged.
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    ' Armed with profile 0: issue the abs1 leg with
                                    ' B_8164_start_ta_move.
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        ' Flipped first, so the next pass on which motion_done
                                        ' returns 0 handles the abs2 half.
                                        nextLeg = 1
                                        ' Claims the leg by swapping 3 back to 1. If other code
                                        ' changed in_move after the check above, the loop is left
                                        ' without issuing anything. nextLeg is already flipped at
                                        ' that point, but every leg loop assigns it again before
                                        ' it starts.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' Absolute move to the abs1 target, using the axis speed
                                        ' pair and acceleration and deceleration times.
                                        B_8164_start_ta_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs1(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))
                                        Dim target_pos_c As Double
                                        Dim start_pos_a As Double
                                        ' Target and current position are read right after the
                                        ' start call, and the sign of their difference gives this
                                        ' leg's travel direction.
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_c)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_a)

                                        ' From position 0 to target 1000 this records 1. If the
                                        ' axis already sits at the target, the values are equal
                                        ' and -1 is recorded.
                                        If target_pos_c > start_pos_a Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then


                                        ' Same flip and claim as in the profile 0 branch; only the
                                        ' start call differs.
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 start: the same arguments as the ta call, plus
                                        ' Single_axis_move_s_vsacc and _vsdec.
                                        B_8164_start_sa_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs1(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        Dim target_pos_d As Double
                                        Dim start_pos_b As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_d)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_b)

                                        ' As for profile 0, the direction comes from the target
                                        ' compared with the position read after the start, and
                                        ' equal values give -1.
                                        If target_pos_d > start_pos_b Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If

                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then

                                    ' Leg-1 half: the same arming, delay and claim rules as the
                                    ' leg-2 half, but it targets abs2 and flips nextLeg back to 2.
                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                       Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    ' Armed with profile 0: issue the abs2 leg.
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' With abs1 at 1000 and abs2 at 0, the axis goes to 1000,
                                        ' then 0, then 1000 again. Each leg follows a pass where
                                        ' motion_done returned 0 and in_move had reached 3.
                                        B_8164_start_ta_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs2(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        Dim target_pos_e As Double
                                        Dim start_pos_c As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_e)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_c)

                                        ' Direction recorded for the abs2 leg, using the same
                                        ' comparison as before.
                                        If target_pos_e > start_pos_c Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then

                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 variant of the abs2 leg, with the two extra
                                        ' values appended.
                                        B_8164_start_sa_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs2(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        Dim target_pos_f As Double
                                        Dim start_pos_d As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_f)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_d)

                                        If target_pos_f > start_pos_d Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    End If
                                End If
                            Loop

                        ElseIf intSelectedIndexa(axis_i) = 1 Then
                            ' Relative mode from the plus side: the first leg moves by
                            ' +Single_axis_move_position_rel.
                            nextLeg = 2
                            ' Same exit rule as the absolute loop: in_move(2) must stay positive.
                            Do While in_move(axis_i) > 0
                                Application.DoEvents()
                                motionDone = B_8164_motion_done(intChoiceAxisNoa(axis_i))
                                ' Forward half: arm, then move by +distance and flip nextLeg to 1.
                                If motionDone = 0 And nextLeg = 2 Then

                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                            Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    ' Armed with profile 0: forward leg with B_8164_start_tr_move.
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' The stored distance is passed as is. No positions are
                                        ' read here, so the direction comes from its sign alone.
                                        B_8164_start_tr_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        ' A distance of 5000 records 1. A zero or negative
                                        ' distance records -1, so a zero distance is logged as the
                                        ' minus direction.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then

                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 forward leg: the tr arguments plus the two
                                        ' extra values.
                                        B_8164_start_sr_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                                , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                                , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If

                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then


                                    ' Return half: armed as in the forward half, then it moves
                                    ' back by the negated distance and flips nextLeg to 2.
                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                        Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Negating the stored distance brings the axis back by the
                                        ' same amount; 5000 becomes -5000, so one forward and one
                                        ' return leg add up to zero travel.
                                        B_8164_start_tr_move(intChoiceAxisNoa(axis_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        ' The sign is inverted compared with the forward leg: a
                                        ' positive distance records -1, and zero or negative
                                        ' records 1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        End If


                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then


                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 return leg: the negated distance with the two
                                        ' extra values appended.
                                        B_8164_start_sr_move(intChoiceAxisNoa(axis_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                           , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                           , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        End If

                                    End If
                                End If
                            Loop

                        End If

                    Else

                        ' Minus start: the same two sub-modes, but each leg loop begins with
                        ' nextLeg 1, so the first leg is the abs2 or negated-distance one.
                        If intSelectedIndexa(axis_i) = 0 Then

                            ' The first leg goes to abs2.
                            nextLeg = 1
                            ' Same exit rule as the plus-side loops.
                            Do While in_move(axis_i) > 0
                                Application.DoEvents()
                                motionDone = B_8164_motion_done(intChoiceAxisNoa(axis_i))
                                ' This abs1 half is reached only after the opening abs2 leg has
                                ' flipped nextLeg to 2.
                                If motionDone = 0 And nextLeg = 2 Then

                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                        Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' Absolute move to abs1 with profile 0. From here the
                                        ' cycle alternates just as on the plus side, only one leg
                                        ' out of phase.
                                        B_8164_start_ta_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs1(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))
                                        Dim target_pos_g As Double
                                        Dim start_pos_e As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_g)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_e)

                                        ' Equal target and position give -1 here as well.
                                        If target_pos_g > start_pos_e Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then


                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' Profile 1 abs1 leg; it needs the two extra values to be
                                        ' set for this axis.
                                        B_8164_start_sa_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs1(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        Dim target_pos_h As Double
                                        Dim start_pos_f As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_h)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_f)

                                        If target_pos_h > start_pos_f Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If

                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then

                                    If in_move(axis_i) = 1 And _
                                    (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                         Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        ' Opening leg of the minus start: the abs2 target with
                                        ' profile 0, issued once the first motion_done poll
                                        ' returns 0 and in_move is armed.
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        B_8164_start_ta_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs2(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        Dim target_pos_i As Double
                                        Dim start_pos_g As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_i)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_g)

                                        ' Direction of the abs2 leg, from the target compared with
                                        ' the position read after the start.
                                        If target_pos_i > start_pos_g Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1
                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then

                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 abs2 leg; direction is found the same way
                                        ' below.
                                        B_8164_start_sa_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_abs2(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))
                                        Dim target_pos_j As Double
                                        Dim start_pos_h As Double
                                        B_8164_get_target_pos(intChoiceAxisNoa(axis_i), target_pos_j)
                                        B_8164_get_position(intChoiceAxisNoa(axis_i), start_pos_h)

                                        If target_pos_j > start_pos_h Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    End If
                                End If
                            Loop
                        ElseIf intSelectedIndexa(axis_i) = 1 Then
                            ' Relative mode from the minus side: the first leg moves by
                            ' -Single_axis_move_position_rel.
                            nextLeg = 1
                            Do While in_move(axis_i) > 0
                                Application.DoEvents()
                                motionDone = B_8164_motion_done(intChoiceAxisNoa(axis_i))
                                ' Reached after the opening negated leg; this half moves by
                                ' +distance.
                                If motionDone = 0 And nextLeg = 2 Then

                                    If in_move(axis_i) = 1 And _
                                        (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                        Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' With a distance of 5000, this loop moves -5000 first,
                                        ' then +5000, so the axis swings below its starting point
                                        ' and back.
                                        B_8164_start_tr_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        ' Forward leg sign: a positive distance records 1, and
                                        ' otherwise -1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If
                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then


                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 forward leg of the minus-start loop.
                                        B_8164_start_sr_move(intChoiceAxisNoa(axis_i), Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                              , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                              , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))



                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        End If

                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then

                                    If in_move(axis_i) = 1 And _
                                    (Single_axis_move_delay(intChoiceAxisNoa(axis_i)) > 0) Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axis_i)) <> 0 Then
                                            System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axis_i)))
                                            Dim curMove As Integer = in_move(axis_i)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, curMove)
                                        End If
                                    ElseIf in_move(axis_i) = 1 And _
                                          Single_axis_move_delay(intChoiceAxisNoa(axis_i)) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move(axis_i), 3, 1)
                                    End If
                                    If in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 0 Then
                                        ' Opening leg of the minus-start relative loop.
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do
                                        ' Negated distance: a stored distance of -200 makes this
                                        ' leg move +200, and the test below then records 1.
                                        B_8164_start_tr_move(intChoiceAxisNoa(axis_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                        , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)))

                                        ' Same inverted sign rule as the plus-side return leg.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        End If

                                    ElseIf in_move(axis_i) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axis_i)) = 1 Then

                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axis_i), 1, 3) <> 3 Then Exit Do

                                        ' Profile 1 variant of the opening negated leg.
                                        B_8164_start_sr_move(intChoiceAxisNoa(axis_i), -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)), Single_axis_move_speed_min(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_speed_max(intChoiceAxisNoa(axis_i)), Single_axis_move_time_acc(intChoiceAxisNoa(axis_i)), Single_axis_move_time_dec(intChoiceAxisNoa(axis_i)) _
                                               , Single_axis_move_s_vsacc(intChoiceAxisNoa(axis_i)), Single_axis_move_s_vsdec(intChoiceAxisNoa(axis_i)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axis_i)) > 0 Then

                                            move_direction(intChoiceAxisNoa(axis_i)) = -1

                                        Else
                                            move_direction(intChoiceAxisNoa(axis_i)) = 1

                                        End If

                                    End If
                                End If
                            Loop
                        End If

                    End If

                End If

            End If


            ' Limits the outer loop to one pass per 50 ms while idle, paused or after a leg loop
            ' ends. The leg loops themselves pause only for the per-axis delay.
            System.Threading.Thread.Sleep(50)
        Loop

    End Sub


End Class
