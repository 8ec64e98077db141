Option Strict Off
Option Explicit On

Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------

    '-----------------------------------------------------------------
    '------------------------------------------------------------------------------
    ' open another loop         at 120304
    ''' <summary>
    ''' Each loop keeps its own step flag. The three loops run at once and
    ''' would otherwise overwrite one another's state.
    ''' </summary>
    Dim nextLeg1 As Integer
    ''' <summary>
    ''' Used only by Thread_repeat_mode_2 and set afresh each time that method begins a cycle, so
    ''' that method does not act on a value left over from an earlier cycle.
    ''' </summary>
    Dim nextLeg2 As Integer
    ''' <summary>
    ''' Plays the same role for Thread_repeat_mode_3. Like nextLeg1 and nextLeg2, the code here
    ''' gives it only the values 1 and 2.
    ''' </summary>
    Dim nextLeg3 As Integer
    ''' <summary>
    ''' Background loop for slot 1. It never returns, so the thread that calls it stays here for
    ''' good. Within a cycle, in_move for the slot means: 1 = move issued or pause pending, 3 =
    ''' ready to start the next move, 0 or below = leave the cycle. Repeat mode runs only when
    ''' intSelectedIndexa(1) is 0; other values leave the slot idle.
    ''' </summary>
    Public Sub Thread_repeat_mode_1()
        ' plusDirection is a copy of Thread1_plus taken on each outer pass. axI is set to the
        ' constant 1 again on every pass.
        Dim plusDirection As Integer, axI As Integer
        ' Passed to B_8144_motion_done on each poll. Its value after that call is what the two
        ' finished tests below compare with 0.
        Dim motionDone As Integer

        ' Nothing inside this loop leaves it. Each Exit Do below leaves only the inner polling
        ' loop, after which control reaches the 50 ms sleep and then the next outer pass.
        Do While True '1

            ' Runs once per outer pass and processes pending messages for the thread running this
            ' loop. When no cycle is active, that happens roughly every 50 ms.
            Application.DoEvents()

            ' bolInRWData is checked only between cycles, not inside the polling loop. Setting it
            ' prevents a new cycle from starting but does not interrupt one already running.
            If bolInRWData = False Then

                ' Thread1_plus and Thread1_go are read only here, before a cycle starts. Once the
                ' inner loop runs, changing the start direction or clearing Thread1_go has no
                ' effect. Only in_move falling to 0 or below ends the cycle.
                plusDirection = Thread1_plus
                ' axI is the loop slot. It indexes in_move, intChoiceAxisNoa and
                ' intSelectedIndexa, so those arrays must hold index 3. The card axis number taken
                ' from intChoiceAxisNoa indexes the Single_axis_move_ arrays and move_direction.
                axI = 1
                ' .1           
                If Thread1_go = 1 Then
                    ' .1.
                    If plusDirection = 1 Then ' direction
                        ' .1.1
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' nextLeg1 = 2 means the next move uses the distance as given, and 1
                            ' means it uses the negated distance. Thread1_plus = 1 therefore
                            ' starts a cycle with the forward move. Any other value starts it with
                            ' the return move, in the branch below.
                            nextLeg1 = 2
                            ' .1.1.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Called once per poll. While a cycle runs it is therefore called
                                ' as often as the card is polled, not at the 50 ms outer rate.
                                Application.DoEvents()

                                ' A status of 0 is taken as motion finished. Any other status
                                ' changes nothing, so this loop keeps polling with no sleep until
                                ' the move ends or in_move drops to 0 or below.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.1.1.1
                                If motionDone = 0 And nextLeg1 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        ' A pause runs only when in_move is 1, that is after a
                                        ' move this loop started, or on entry with 1. Entering the
                                        ' loop with in_move already at 3 skips the pause and
                                        ' starts the first move on the first finished poll.
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' Option Strict is Off, so the Double delay is
                                            ' converted to an Integer count of milliseconds, with
                                            ' halves rounded to even. A delay of 500 pauses 500
                                            ' ms, 0.4 becomes Sleep(0) and 2.5 becomes 2 ms. A
                                            ' value beyond the Integer range throws
                                            ' OverflowException here and ends this loop.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            ' The check after the pause matters. The pause can
                                            ' last a long time, and another thread may write 0 to
                                            ' in_move during it to stop the axis. Writing 3 only
                                            ' when in_move is still nonzero lets that stop take
                                            ' effect, so the loop exits without starting another
                                            ' move.
                                            Dim curMove As Integer = in_move(axI)
                                            ' With curMove at 1 the compare stores 3, and the
                                            ' start branch below runs in this same poll. If
                                            ' in_move changed between the read and the compare,
                                            ' the compare fails and the newer value stays.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' With a zero delay, in_move goes straight to 3, so the
                                        ' next move starts within this same poll.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' nextLeg1 is flipped before the move starts. The next
                                        ' poll that finds the axis done then takes the other
                                        ' branch and moves back. This flip is what turns single
                                        ' moves into a back-and-forth cycle.
                                        nextLeg1 = 1
                                        ' Setting in_move to 1 marks the move as issued, so the
                                        ' pause runs again once it ends. If 3 were left here, the
                                        ' next finished poll would start the following move with
                                        ' no pause.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Arguments are the card axis, the relative distance, then
                                        ' this axis's minimum speed, maximum speed and
                                        ' acceleration time. All are looked up by card axis
                                        ' number, not by loop slot.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' move_direction is indexed by card axis number, not by
                                        ' loop slot. A distance of 0 or less records -1 here. So a
                                        ' zero distance, which commands no travel, still toggles
                                        ' the recorded direction between -1 and 1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' A distance of 5000 records 1 and a distance of -5000
                                            ' records -1, so for the forward move the recorded
                                            ' value follows the sign of the distance actually
                                            ' sent.
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            ' Reached for distances of 0 or less. A negative
                                            ' distance sends the axis the other way, which matches
                                            ' the -1 recorded.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 takes the same steps as profile 0; only the
                                        ' start routine differs. A profile other than 0 or 1
                                        ' matches neither branch, so in_move stays 3, nothing
                                        ' starts, and each later finished poll tests again.
                                        nextLeg1 = 1
                                        ' A failed compare means another thread changed in_move
                                        ' after the test above, and the cycle ends with nothing
                                        ' sent. nextLeg1 has already flipped, but the next cycle
                                        ' resets it before reading it.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Takes the same five arguments, in the same order, as the
                                        ' B_8144_start_tr_move call above, each looked up by card
                                        ' axis number.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' move_direction is written only after the start call
                                        ' returns. Code reading it in between still sees the
                                        ' direction of the previous move.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg1 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        ' Same pause rules as the forward half: the pause runs
                                        ' only from in_move 1, and a stop written during it is
                                        ' kept.
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' The pause blocks this thread completely. No poll, no
                                            ' DoEvents call and no check of in_move happens until
                                            ' Sleep returns.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            ' in_move is read once after the pause. The compare
                                            ' that follows stores 3 only if the value still equals
                                            ' this read.
                                            Dim curMove As Integer = in_move(axI)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' The compare stores 3 only while in_move is still 1, so a
                                        ' value written by another thread just before this line is
                                        ' kept.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Flip back so the next finished poll starts the forward
                                        ' move again.
                                        nextLeg1 = 2
                                        ' As in the forward half, a failed compare leaves the
                                        ' cycle before the return move is sent.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' The return move uses the negated distance, so each pair
                                        ' of moves ends where it began. With a distance of 5000
                                        ' the axis moves +5000, then -5000, and repeats.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' For the return move the recorded direction is the
                                            ' inverse of the sign test. A distance of 5000 records
                                            ' -1 here, and a distance of -5000 records 1.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            ' Reached when the distance is 0 or less. The negated
                                            ' distance sent is then 0 or more, so -5000 sends
                                            ' +5000 and records 1.
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Flips nextLeg1 back to 2 exactly as the profile 0 branch
                                        ' does, so both profiles alternate in the same way.
                                        nextLeg1 = 2
                                        ' Same guard as in every start branch: the move goes out
                                        ' only if in_move was still 3, and it is now 1.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' The _sr_ routine also receives the negated distance, so
                                        ' with either profile each pair of moves commands zero net
                                        ' travel.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' As in the _tr_ return branch, the recorded direction
                                            ' is the opposite of the sign of the configured
                                            ' distance.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.1.1.
                        End If
                        ' .1.1
                    Else ' direction
                        ' .1.2
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' Starting with 1 makes the first move use the negated distance. Apart
                            ' from that, this block behaves exactly like the one above, and both
                            ' must change together.
                            nextLeg1 = 1
                            ' .1.2.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Same per-poll message processing as in the forward-first block
                                ' above.
                                Application.DoEvents()

                                ' Entering with in_move at 2, or at any value above 3, matches no
                                ' branch below. Nothing is started, and the loop polls until
                                ' another thread changes in_move.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.2.1.1
                                If motionDone = 0 And nextLeg1 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' A delay of 1000 keeps the axis idle for about one
                                            ' second after each move ends. The card is not polled
                                            ' during that second.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' Same guarded store of 3 as after every other pause,
                                            ' so a stop written during the second stays in place.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' A negative delay matches neither this branch nor the one
                                        ' above. in_move stays 1, no move starts, and the loop
                                        ' keeps polling until another thread changes in_move.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' In this block the first finished poll takes the nextLeg1
                                        ' = 1 branch further down, so this forward move comes
                                        ' second. With a distance of 5000 the axis moves -5000,
                                        ' then +5000.
                                        nextLeg1 = 1
                                        ' Once this compare succeeds, in_move is 1 again, so the
                                        ' pause runs after this move ends and before the return
                                        ' move.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Sends the distance as given, as the forward branch of
                                        ' the block above does. Between the two blocks, only the
                                        ' order of the two moves changes.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' Same sign rule as every forward move: 1 for a positive
                                        ' distance, -1 for zero or negative.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 counterpart of the branch above. nextLeg1 is
                                        ' set to 1 so that the following finished poll sends the
                                        ' negated distance.
                                        nextLeg1 = 1
                                        ' Exit Do ends the cycle. After the 50 ms sleep the outer
                                        ' loop starts a new one only if bolInRWData is False,
                                        ' Thread1_go is 1, intSelectedIndexa(1) is 0 and in_move
                                        ' is above 0.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg1 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' For a cycle in this block entered with in_move 1,
                                            ' this is the first pause taken, because the first
                                            ' finished poll lands in this nextLeg1 = 1 branch.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Turns 1 into 3 only if no other thread has changed
                                        ' in_move since the test just above.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' The first return move of a cycle in this block. Setting
                                        ' nextLeg1 to 2 sends the next finished poll to the
                                        ' positive-distance branch.
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' A distance of 5000 sends -5000 here. A distance of 0
                                        ' sends 0, so the axis is commanded no travel while the
                                        ' cycle still advances.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' Recorded after the start call, as in the other
                                            ' branches, and the opposite of the configured
                                            ' distance's sign.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Same transition to the forward half as the profile 0
                                        ' branch above.
                                        nextLeg1 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Negated distance again, matching the _tr_ return move of
                                        ' this block argument for argument.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                  -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.2.1.
                        End If
                        ' .1.2
                    End If
                    ' .1.
                End If
                ' .1
            End If

            ' This 50 ms sleep sets the polling rate between cycles only. The inner loop has no
            ' sleep of its own, so while a cycle runs it polls the card continuously.
            System.Threading.Thread.Sleep(50)

        Loop ' 1
    End Sub
    ''' <summary>
    ''' Same logic as the slot 1 loop, for slot 2, using Thread2_go, Thread2_plus and nextLeg2.
    ''' Changes to one loop must be copied to all three.
    ''' </summary>
    Public Sub Thread_repeat_mode_2()
        ' These locals belong to this call alone. What the three loops share are the class fields
        ' and arrays, such as in_move and move_direction.
        Dim plusDirection As Integer, axI As Integer
        ' Passed to B_8144_motion_done on each poll. Only its value after that call is compared
        ' with 0.
        Dim motionDone As Integer

        ' As in slot 1, nothing in this loop leaves it, so the calling thread stays here for good.
        Do While True '1

            ' Pumps pending messages for the thread running this loop once per outer pass.
            Application.DoEvents()

            ' The same bolInRWData flag gates all three loops. Setting it holds back new cycles on
            ' every slot at once, while cycles already running go on.
            If bolInRWData = False Then

                ' Any Thread2_plus value other than 1, such as 0 or -1, sends the cycle into the
                ' Else block, which begins with the negated distance.
                plusDirection = Thread2_plus
                ' Among the three loops, only this one uses element 2 of in_move, intChoiceAxisNoa
                ' and intSelectedIndexa.
                axI = 2
                ' .1           
                If Thread2_go = 1 Then
                    ' .1.
                    If plusDirection = 1 Then ' direction
                        ' .1.1
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' nextLeg2 has the same meaning for slot 2 as nextLeg1 for slot
                            ' 1.
                            nextLeg2 = 2
                            ' .1.1.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Runs once per poll. The inner loop does not sleep between polls.
                                Application.DoEvents()

                                ' If intChoiceAxisNoa(2) names the same card axis as another slot,
                                ' both loops poll and command that one axis and write the same
                                ' move_direction entry.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.1.1.1
                                If motionDone = 0 And nextLeg2 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' Worked cycle with in_move 1 on entry and a delay of
                                            ' 200. The first finished poll waits 200 ms, stores 3,
                                            ' sends the distance and sets in_move to 1. When that
                                            ' move ends, the next finished poll waits 200 ms again
                                            ' and sends the negated distance.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            ' As in slot 1, a stop written during the pause is
                                            ' kept, so the loop exits instead of moving.
                                            Dim curMove As Integer = in_move(axI)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' With a delay of 0 the compare turns 1 into 3, and the
                                        ' next move starts within this poll, with no wait between
                                        ' moves.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Delay, distance, speeds, acceleration time and profile
                                        ' are read from their arrays each time they are used. A
                                        ' change made by another thread therefore takes effect at
                                        ' the next read, even in a running cycle.
                                        nextLeg2 = 1
                                        ' A failed compare ends the cycle with nothing sent. The
                                        ' flipped nextLeg2 is not read again before the next cycle
                                        ' resets it.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Forward move of slot 2, with the configured distance as
                                        ' given.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Same transition as the profile 0 branch. A profile value
                                        ' other than 0 or 1 leaves in_move at 3 and starts
                                        ' nothing.
                                        nextLeg2 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Only the start routine differs from the branch above;
                                        ' the arguments match it one for one.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg2 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' Sleep holds this thread for the whole delay, so
                                            ' changes that other threads make to in_move are seen
                                            ' only afterwards.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Stores 3 only if in_move still holds 1 at the moment of
                                        ' the compare.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Sets nextLeg2 back to 2 so that the following finished
                                        ' poll sends the forward distance again.
                                        nextLeg2 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' The return move of slot 2 multiplies the distance by -1,
                                        ' so 5000 sends -5000.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' For a distance of 5000 the return move records -1,
                                            ' the opposite of the forward move's 1.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 return move: the same flip of nextLeg2 and the
                                        ' same compare as the profile 0 branch above.
                                        nextLeg2 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Negated distance, as in the _tr_ return move, so both
                                        ' profiles end each pair where it began.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' The opposite sign rule of the forward branches,
                                            ' applied after the start call returns.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.1.1.
                        End If
                        ' .1.1
                    Else ' direction
                        ' .1.2
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' Starting at 1 sends the first finished poll into the nextLeg2 = 1
                            ' branch, so the first move of this block carries the negated
                            ' distance.
                            nextLeg2 = 1
                            ' .1.2.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Message processing once per poll, as in the block above.
                                Application.DoEvents()

                                ' The Else block polls the same card axis as the block above; only
                                ' the starting value of nextLeg2 differs.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.2.1.1
                                If motionDone = 0 And nextLeg2 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' The pause before a forward move in this block,
                                            ' reached once the preceding return move has finished.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' If in_move is 0 after the pause, no compare is made,
                                            ' the start branches below do not match, and the loop
                                            ' condition ends the cycle.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Advances a zero-delay cycle from 1 to 3 so that the
                                        ' start branch below fires in this same poll.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' In this block the forward move is the second of each
                                        ' pair. With a distance of 300 the axis moves -300, then
                                        ' +300.
                                        nextLeg2 = 1
                                        ' Guard shared by every start branch: the move is sent
                                        ' only if in_move was still 3 at the compare.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Sends the distance unchanged; the return move in the
                                        ' branch below sends it negated.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' Forward sign rule: 1 if the distance is above 0,
                                        ' otherwise -1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 forward move for this block; the steps match
                                        ' the profile 0 branch above.
                                        nextLeg2 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Same argument list as the _tr_ forward move; only the
                                        ' routine differs.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg2 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' For a cycle in this block entered with in_move 1,
                                            ' this is the pause taken before the very first move.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' Same guarded store of 3 as elsewhere; a 0 written
                                            ' during the pause ends the cycle through the loop
                                            ' condition.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' With a zero delay, this compare is the only step between
                                        ' the end of one move and the start of the next.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' After this, the next finished poll takes the nextLeg2 =
                                        ' 2 branch above and sends the positive distance.
                                        nextLeg2 = 2
                                        ' If the compare fails, the cycle ends before the return
                                        ' move; the outer loop decides after 50 ms whether to
                                        ' start another.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Return move: the distance is multiplied by -1 before it
                                        ' is sent.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' A positive configured distance means this move went
                                            ' the other way, so -1 is recorded.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' The profile 1 branch sets nextLeg2 to 2 as well, so both
                                        ' profiles hand the next poll to the forward branch.
                                        nextLeg2 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' The _sr_ routine with the negated distance, mirroring
                                        ' the _tr_ call just above.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                  -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' Same inverse recording as the _tr_ return branch.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.2.1.
                        End If
                        ' .1.2
                    End If
                    ' .1.
                End If
                ' .1
            End If

            ' Reached after every outer pass, including one where a cycle has just ended. A new
            ' cycle for slot 2 therefore begins no sooner than 50 ms after the last one left.
            System.Threading.Thread.Sleep(50)

        Loop ' 1
    End Sub
    ''' <summary>
    ''' Same logic as the slot 1 loop, for slot 3, using Thread3_go, Thread3_plus and nextLeg3.
    ''' </summary>
    Public Sub Thread_repeat_mode_3()
        ' Own locals, as in the other two loops. plusDirection is taken from Thread3_plus.
        Dim plusDirection As Integer, axI As Integer
        ' Its value after each B_8144_motion_done call is the only status the finished tests look
        ' at.
        Dim motionDone As Integer

        ' Each pass checks bolInRWData, then Thread3_go, then the start direction, then the
        ' repeat-mode index, in the same order as slots 1 and 2.
        Do While True '1

            ' Processes pending messages for this loop's thread once per outer pass.
            Application.DoEvents()

            ' While bolInRWData is True, this pass only sleeps. A cycle already running inside the
            ' inner loop is not affected by it.
            If bolInRWData = False Then

                ' Read once per outer pass, so a change to Thread3_plus during a running cycle is
                ' picked up only when the next cycle begins.
                plusDirection = Thread3_plus
                ' If in_move, intChoiceAxisNoa or intSelectedIndexa has fewer than four elements,
                ' the first read with this index throws IndexOutOfRangeException, which propagates
                ' out of this method and ends the loop.
                axI = 3
                ' .1           
                If Thread3_go = 1 Then
                    ' .1.
                    If plusDirection = 1 Then ' direction
                        ' .1.1
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' nextLeg3 has the same meaning for slot 3 as nextLeg1 for slot
                            ' 1.
                            nextLeg3 = 2
                            ' .1.1.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Once per poll, with no sleep between polls.
                                Application.DoEvents()

                                ' Only a status of 0 lets a finished branch run. Any other status
                                ' leaves in_move and nextLeg3 untouched for this poll.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.1.1.1
                                If motionDone = 0 And nextLeg3 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' With in_move 1 and a delay of 750, this thread
                                            ' sleeps about 750 ms before it tries to store 3.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            ' As in slot 1, a stop written during the pause is
                                            ' kept, so the loop exits instead of moving.
                                            Dim curMove As Integer = in_move(axI)
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Moves a zero-delay cycle straight from 1 to 3, provided
                                        ' no other thread has changed in_move.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' nextLeg3 goes to 1 before the compare, so the following
                                        ' finished poll sends the return move.
                                        nextLeg3 = 1
                                        ' A failed compare ends the cycle with no move sent.
                                        ' nextLeg3 is reset before the next cycle reads it.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Forward move of slot 3, with the distance as configured
                                        ' for its card axis.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' Forward sign rule, applied after the start call has
                                        ' returned.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 counterpart; a profile value other than 0 or 1
                                        ' starts nothing and leaves in_move at 3.
                                        nextLeg3 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Same arguments as the _tr_ call above, in the same
                                        ' order.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg3 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' Blocks this thread for the configured delay before
                                            ' the return move may start.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' A 0 written during the pause is not overwritten
                                            ' here, so the loop condition ends the cycle.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Turns 1 into 3 only while in_move is still 1.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Hands the next finished poll back to the forward branch.
                                        nextLeg3 = 2
                                        ' If the compare fails, the return move is not sent and
                                        ' the cycle ends.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Return move of slot 3, with the distance multiplied by
                                        ' -1.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' The inverse recording of the return move: a distance
                                            ' of 5000 records -1.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 return move, with the same state changes as
                                        ' the profile 0 branch.
                                        nextLeg3 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Negated distance, so each pair of moves nets zero
                                        ' commanded travel with either profile.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' Same inverse rule as the _tr_ return branch.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.1.1.
                        End If
                        ' .1.1
                    Else ' direction
                        ' .1.2
                        If intSelectedIndexa(axI) = 0 Then ' repeat mode

                            ' Else block of slot 3. Starting at 1 makes its first move the negated
                            ' distance.
                            nextLeg3 = 1
                            ' .1.2.1                                               
                            Do While in_move(axI) > 0 '                                             2

                                ' Message processing once per poll, as in every inner loop.
                                Application.DoEvents()

                                ' Same card axis as the block above. Only the order of the forward
                                ' and return moves differs.
                                Call PCI_8144.B_8144_motion_done(intChoiceAxisNoa(axI), motionDone)
                                ' .1.2.1.1
                                If motionDone = 0 And nextLeg3 = 2 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' The pause before each forward move of this block,
                                            ' which follows a return move.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' Stores 3 only if in_move still holds the value read
                                            ' after the pause.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' With a delay of 0, the next move starts in this poll.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Second move of each pair in this block: with a distance
                                        ' of 300, the axis goes -300, then +300.
                                        nextLeg3 = 1
                                        ' Guard before any move is sent: the compare must find 3
                                        ' and leave 1.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Sends the configured distance unchanged.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        ' Forward sign rule: 1 above 0, otherwise -1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 forward move, with the same transition as the
                                        ' profile 0 branch above.
                                        nextLeg3 = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Same arguments as the _tr_ forward move.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))

                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        End If
                                    End If

                                ElseIf motionDone = 0 And nextLeg3 = 1 Then ' finished

                                    ' delay                                                ( 120304 )

                                    If in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa(axI)) <> 0 Then
                                            ' For a cycle of this block entered with in_move 1,
                                            ' this is the first pause, taken before the first
                                            ' return move.
                                            Call System.Threading.Thread.Sleep(Single_axis_move_delay(intChoiceAxisNoa(axI)))
                                            Dim curMove As Integer = in_move(axI)
                                            ' A 0 written by another thread during the pause
                                            ' stays, and the cycle ends without moving.
                                            If curMove <> 0 Then System.Threading.Interlocked.CompareExchange(in_move(axI), 3, curMove)
                                        End If
                                    ElseIf in_move(axI) = 1 And Single_axis_move_delay(intChoiceAxisNoa(axI)) = 0 Then
                                        ' Skips the pause when the delay is 0, going from 1 to 3
                                        ' within this poll.
                                        System.Threading.Interlocked.CompareExchange(in_move(axI), 3, 1)
                                    End If
                                    ' ********************************************************

                                    If in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 0 Then
                                        ' After this return move, the next finished poll sends the
                                        ' positive distance.
                                        nextLeg3 = 2
                                        ' On a failed compare the cycle ends, and the outer loop
                                        ' may start a new one 50 ms later.
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' First move of a cycle in this block: the distance
                                        ' multiplied by -1.
                                        Call PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' Records the opposite of the configured distance's
                                            ' sign, as every return branch does.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    ElseIf in_move(axI) = 3 And Single_axis_move_profile(intChoiceAxisNoa(axI)) = 1 Then
                                        ' Profile 1 return move, with the same nextLeg3 flip and
                                        ' compare as above.
                                        nextLeg3 = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move(axI), 1, 3) <> 3 Then Exit Do
                                        ' Negated distance, matching the _tr_ call just above.
                                        Call PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa(axI), _
                                    -1 * Single_axis_move_position_rel(intChoiceAxisNoa(axI)), Single_axis_move_speed_min(intChoiceAxisNoa(axI)), Single_axis_move_speed_max(intChoiceAxisNoa(axI)), Single_axis_move_time_acc(intChoiceAxisNoa(axI)))
                                        ' do move
                                        If Single_axis_move_position_rel(intChoiceAxisNoa(axI)) > 0 Then
                                            ' Same inverse recording as the _tr_ return branch.
                                            move_direction(intChoiceAxisNoa(axI)) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa(axI)) = 1
                                        End If
                                    End If
                                End If
                            Loop ' .1.2.1.
                        End If
                        ' .1.2
                    End If
                    ' .1.
                End If
                ' .1
            End If

            ' The sleep between outer passes. While Thread3_go is not 1, or in_move is 0 or below,
            ' this loop only wakes about every 50 ms to check again.
            System.Threading.Thread.Sleep(50)

        Loop ' 1
    End Sub
End Class
