' Drives a repeating back-and-forth single-axis move on a PCI_8144 card and waits for the card's
' motion and GPIO interrupts, alongside the click, text and right-click help handlers for the
' controls involved. Thread_repeat_mode_0 polls the card for a finished move and starts the next
' leg with the opposite sign, after an optional per-axis delay, as long as in_move stays positive.
' Thread_wait_normal_interrupt waits for a motion interrupt only when Start_Wait_Interrupt has
' armed it, while Thread_wait_gpio_interrupt waits for a GPIO interrupt on every pass. Both
' interrupt loops report into Yes/No labels and counters that the clear buttons reset. None of the
' loops returns, and each one skips its card calls while bolInRWData is true and sleeps between
' passes.
Option Strict Off
Option Explicit On

Partial Friend Class Operate44
    Inherits System.Windows.Forms.Form

    'two pointer,that wiil always point to the current direction of IO's value,will be compared in each loop'

    Sub Thread_repeat_mode_0()

        ' Snapshot of Thread0_plus taken on each outer pass; it only selects which sign the first
        ' leg after entering the repeat loop gets.
        Dim plusDirection As Integer
        ' Static keeps nextLeg between calls, but it is set again before each inner loop.
        Static nextLeg As Integer
        ' Filled by B_8144_motion_done on every inner pass and tested against 0.
        Dim motionDone As Short
        ' Endless outer loop: when bolInRWData is true or Thread0_go is not 1, a pass does nothing
        ' but sleep 50 ms.
        Do While True
            Application.DoEvents()
            If Not bolInRWData Then
                plusDirection = Thread0_plus 'when using "OnClick",it will be false'

                'when clicked the plus will be add 1'
                If Thread0_go = 1 Then


                    ' Traced with Single_axis_move_position_rel = 500: this branch commands +500,
                    ' -500, +500 and so on after each finished move, and the Else branch commands
                    ' -500, +500 and so on.
                    If plusDirection = 1 Then
                        ' Only intSelectedIndexa = 1 runs the repeat logic; any other value makes
                        ' no card calls.
                        If intSelectedIndexa = 1 Then 'it means single '


                            ' With Thread0_plus equal to 1, nextLeg starts at 2, so the first
                            ' finished move is followed by a leg of
                            ' +Single_axis_move_position_rel.
                            nextLeg = 2
                            ' in_move drives the state machine: 1 means a leg is running or its
                            ' delay is pending, 3 means the delay is over and the next leg may
                            ' start, and a value of 0 or less set from outside ends this loop at
                            ' its next check.
                            Do While in_move > 0
                                Application.DoEvents()

                                PCI_8144.B_8144_motion_done(intChoiceAxisNoa, motionDone)

                                ' Only motionDone = 0 is taken as a finished move. Any other
                                ' value leaves nextLeg and in_move unchanged for this pass.
                                If motionDone = 0 And nextLeg = 2 Then ' if move forward finished ,and variable"nextLeg" points to go forward, then turn around and move backward
                                    ' Only a positive delay sleeps; a zero delay takes the atomic
                                    ' promotion below instead.
                                    If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                            ' Blocks this thread for the per-axis delay in
                                            ' milliseconds, converted with CInt, so no polling
                                            ' happens during the pause.
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa)))
                                            ' Re-checks after the sleep so that an in_move of 0
                                            ' written during the pause is not turned back into 3.
                                            If in_move <> 0 Then
                                                in_move = 3
                                            End If
                                        End If
                                    ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                        ' With no delay, in_move goes from 1 to 3 atomically, and
                                        ' any other value is left alone.
                                        System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                    End If
                                    ' Profile 0 starts the leg with B_8144_start_tr_move and
                                    ' profile 1 with B_8144_start_sr_move; any other profile
                                    ' starts nothing, so in_move stays 3 and nextLeg is unchanged
                                    ' for the next pass.
                                    If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then ' equal 3 means that the delay is finished,so can start another backward movement'
                                        ' nextLeg is flipped before the move starts, so the next
                                        ' finished move triggers the opposite leg.
                                        nextLeg = 1
                                        ' The atomic 3 to 1 swap claims this transition; if
                                        ' in_move was changed elsewhere in the meantime, for
                                        ' example to 0, the inner loop ends without starting a
                                        ' move.
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        ' The arguments are the axis, the relative distance, the
                                        ' minimum and maximum speed and the acceleration time, all
                                        ' read from per-axis arrays indexed by intChoiceAxisNoa.
                                        PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        ' move_direction records the sign of the leg just
                                        ' commanded: a distance of 500 gives 1, and a distance of
                                        ' 0 falls to -1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa) = -1
                                        End If
                                    ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))


                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa)))
                                            If in_move <> 0 Then
                                                in_move = 3
                                            End If
                                        End If
                                    ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                    End If
                                    If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        ' The distance is negated, so a relative distance of 500
                                        ' commands -500.
                                        PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        ' Direction is the sign of the negated leg: 500 gives -1,
                                        ' and -300 commands +300 and gives 1.
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa) = 1
                                        End If
                                    ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                    Else
                        ' Same state machine as the branch above; only the starting nextLeg
                        ' differs.
                        If intSelectedIndexa = 1 Then 'it means single '
                            ' Here nextLeg starts at 1, so the first leg started after a finished
                            ' move is the negated distance.
                            nextLeg = 1
                            Do While in_move > 0
                                Application.DoEvents()

                                PCI_8144.B_8144_motion_done(intChoiceAxisNoa, motionDone)

                                ' Identical to the forward-leg handling in the branch above:
                                ' +Single_axis_move_position_rel is started and nextLeg becomes 1.
                                If motionDone = 0 And nextLeg = 2 Then ' if move forward finished ,and variable"nextLeg" points to go forward, then turn around and move backward
                                    If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa)))
                                            If in_move <> 0 Then
                                                in_move = 3
                                            End If
                                        End If
                                    ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                    End If
                                    If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then ' equal 3 means that the delay is finished,so can start another backward movement'
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa) = -1
                                        End If
                                    ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                        nextLeg = 1
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa, Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))


                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = 1
                                        Else
                                            move_direction(intChoiceAxisNoa) = -1
                                        End If
                                    End If
                                ElseIf motionDone = 0 And nextLeg = 1 Then
                                    If in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) > 0 Then
                                        If Single_axis_move_delay(intChoiceAxisNoa) <> 0 Then
                                            System.Threading.Thread.Sleep(CInt(Single_axis_move_delay(intChoiceAxisNoa)))
                                            If in_move <> 0 Then
                                                in_move = 3
                                            End If
                                        End If
                                    ElseIf in_move = 1 And Single_axis_move_delay(intChoiceAxisNoa) = 0 Then
                                        System.Threading.Interlocked.CompareExchange(in_move, 3, 1)
                                    End If
                                    If in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 0 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_tr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa) = 1
                                        End If
                                    ElseIf in_move = 3 And Single_axis_move_profile(intChoiceAxisNoa) = 1 Then
                                        nextLeg = 2
                                        If System.Threading.Interlocked.CompareExchange(in_move, 1, 3) <> 3 Then Exit Do
                                        PCI_8144.B_8144_start_sr_move(intChoiceAxisNoa, -1 * Single_axis_move_position_rel(intChoiceAxisNoa), Single_axis_move_speed_min(intChoiceAxisNoa), Single_axis_move_speed_max(intChoiceAxisNoa), Single_axis_move_time_acc(intChoiceAxisNoa))
                                        If Single_axis_move_position_rel(intChoiceAxisNoa) > 0 Then
                                            move_direction(intChoiceAxisNoa) = -1
                                        Else
                                            move_direction(intChoiceAxisNoa) = 1
                                        End If
                                    End If
                                End If
                            Loop
                        End If
                    End If
                End If
            End If
            ' 50 ms pause between outer passes; it is also reached once the inner loop has ended,
            ' after which the branch is re-entered but waits for in_move to become positive.
            System.Threading.Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Writes the DO_B_Set control's value, converted with CInt, to the GPIO output of card
    ''' intChoiceCardNo.
    ''' </summary>
    Private Sub DO_B_Set_ButtonClick(sender As Object, e As AxADUILib._DDBooleanEvents_ButtonClickEvent)
        PCI_8144.B_8144_set_gpio_output(intChoiceCardNo, CInt(Me.DO_B_Set.Value))
    End Sub

    ''' <summary>
    ''' Resets only the Yes/No label; int_count_number is left as it is.
    ''' </summary>
    Private Sub IntOccurClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntOccurClear.Click
        IntOccur.Text = ("No")
    End Sub

    ''' <summary>
    ''' Waits for a motion interrupt once for each time bolwait_Normal_interrupt is set, and counts
    ''' the successful waits.
    ''' </summary>
    Sub Thread_wait_normal_interrupt()
        Do While True
            Application.DoEvents()
            If Not bolInRWData Then
                If bolwait_Normal_interrupt = True Then
                    ' The factor comes from the text box through CInt at this moment, so text that
                    ' cannot be converted throws on this thread; -1 is passed as the last
                    ' argument.
                    retwait_Normal_interrupt = PCI_8144.B_8144_wait_single_motion_interrupt(intChoiceAxisNo, CInt(Me.txtint_factor.Text), -1)
                    ' Only a return of 0 marks an occurrence and increments the counter; any other
                    ' return changes no display.
                    If retwait_Normal_interrupt = 0 Then
                        IntOccur.Text = ("Yes")
                        int_count_number = int_count_number + 1
                        IntCount.Text = CStr(int_count_number)
                    End If
                    ' Disarms after every wait, whatever the result, so each arming by
                    ' Start_Wait_Interrupt yields at most one wait.
                    bolwait_Normal_interrupt = False
                End If
            End If
            Threading.Thread.Sleep(100)
        Loop
    End Sub
    ''' <summary>
    ''' Zeroes the shared counter and its label together, so the next occurrence shows 1.
    ''' </summary>
    Private Sub IntCounterClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntCounterClear.Click
        int_count_number = 0
        IntCount.Text = CStr(int_count_number)
    End Sub

    ''' <summary>
    ''' Keeps Int_Bit_No in step with the text: "12" stores 12, and non-numeric text such as "abc"
    ''' is replaced by the last stored number.
    ''' </summary>
    Private Sub txtint_factor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtint_factor.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo PROC_ERR
        ' While para_flag is 1, edits are ignored and Int_Bit_No keeps its value.
        If para_flag = 1 Then GoTo EXIT_PROC
        If IsNumeric(txtint_factor.Text) Then
            Int_Bit_No = CInt(txtint_factor.Text)
        Else
            ' Writing the stored value back raises TextChanged again, this time with numeric text.
            txtint_factor.Text = CStr(Int_Bit_No)
            GoTo EXIT_PROC
        End If
        Exit Sub

' Reached when CInt fails on text that IsNumeric accepts, such as "1e20", which overflows Integer.
PROC_ERR:
        MsgBox("Integer required ")
EXIT_PROC:

    End Sub

    ''' <summary>
    ''' Programs the card's motion interrupt factor for the selected axis and arms or disarms the
    ''' waiting thread to match.
    ''' </summary>
    Public Sub Start_Wait_Interrupt()
        ' The conversion to Short throws an overflow exception for factors outside -32768 to 32767,
        ' before anything reaches the card.
        PCI_8144.B_8144_set_motion_interrupt_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


        ' Only a factor of 1 arms Thread_wait_normal_interrupt; any other value clears an arming
        ' not yet picked up, but a wait already blocked in the card call is not affected by this
        ' flag.
        If int_factor(intChoiceAxisNo) = 1 Then
            bolwait_Normal_interrupt = True
        Else
            bolwait_Normal_interrupt = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the motion loop, this one needs no arming flag and waits for a GPIO interrupt on
    ''' every pass while bolInRWData is false.
    ''' </summary>
    Sub Thread_wait_gpio_interrupt()
        Do While True
            Application.DoEvents()
            If Not bolInRWData Then
                ' The bit number is read from GPIO_txtint_factor through CInt on each pass, and 2
                ' is passed as the last argument.
                retwait_gpio_interrupt = PCI_8144.B_8144_wait_single_gpio_interrupt(intChoiceCardNo, CInt(Me.GPIO_txtint_factor.Text), 2)
                ' A return of 0 sets the label to Yes and adds one to GPIO_int_count_number; any
                ' other return leaves both unchanged.
                If retwait_gpio_interrupt = 0 Then
                    GPIOIntOccur.Text = ("Yes")
                    GPIO_int_count_number = GPIO_int_count_number + 1
                    GPIOIntCount.Text = CStr(GPIO_int_count_number)
                End If
            End If
            Threading.Thread.Sleep(100)
        Loop
    End Sub
    ''' <summary>
    ''' Same validation as txtint_factor_TextChanged, applied to GPIOInt_Bit_No: numeric text is
    ''' stored, and other text is replaced by the last stored value.
    ''' </summary>
    Private Sub GPIO_txtint_factor_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles GPIO_txtint_factor.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo PROC_ERR
        If para_flag = 1 Then GoTo EXIT_PROC
        If IsNumeric(GPIO_txtint_factor.Text) Then
            GPIOInt_Bit_No = CInt(GPIO_txtint_factor.Text)
        Else
            GPIO_txtint_factor.Text = CStr(GPIOInt_Bit_No)
            GoTo EXIT_PROC
        End If
        Exit Sub

PROC_ERR:
        MsgBox("Integer required ")
EXIT_PROC:
    End Sub

    ''' <summary>
    ''' Clears only the GPIO Yes/No label; the GPIO counter is kept.
    ''' </summary>
    Private Sub GPIOIntOccurClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPIOIntOccurClear.Click
        GPIOIntOccur.Text = ("No")
    End Sub

    ''' <summary>
    ''' Resets the GPIO counter and its label together.
    ''' </summary>
    Private Sub GPIOIntCounterClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPIOIntCounterClear.Click
        GPIO_int_count_number = 0
        GPIOIntCount.Text = CStr(GPIO_int_count_number)
    End Sub

    ''' <summary>
    ''' A right-click, reported as button code 2 by this control, opens help keyed by the control's
    ''' name; other buttons do nothing.
    ''' </summary>
    Private Sub DBoolean3_MouseDownEvent1(sender As Object, e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = 2 Then
            frmhelp_txt("DBoolean3")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Handles DO_B_Set.ButtonClick and passes Value to the card's GPIO output without an explicit
    ''' conversion, which relies on Option Strict Off.
    ''' </summary>
    Private Sub DO_B_Set_ButtonClick_1(ByVal sender As Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B_Set.ButtonClick
        PCI_8144.B_8144_set_gpio_output(intChoiceCardNo, Me.DO_B_Set.Value)
    End Sub

    ''' <summary>
    ''' Sets the remaining pulses on the selected axis from the text box; text that CInt cannot
    ''' convert raises an exception before the card is called.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PCI_8144.B_8144_set_remaining_pulse(intChoiceAxisNo, CInt(Set_Remain_Pulse.Text))
    End Sub

    Private Sub DBoolean4_MouseDownEvent(sender As Object, e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean4.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = 2 Then
            frmhelp_txt("DBoolean4")
            Exit Sub
        End If

    End Sub

    Private Sub DBoolean5_MouseDownEvent(sender As Object, e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean5.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = 2 Then
            frmhelp_txt("DBoolean5")
            Exit Sub
        End If

    End Sub

    Private Sub DI_B_MouseDownEvent(sender As Object, e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DI_B.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = 2 Then
            frmhelp_txt("DI_B")
            Exit Sub
        End If

    End Sub

    Private Sub DO_B_Set_MouseDownEvent(sender As Object, e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DO_B_Set.MouseDownEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.button = 2 Then
            frmhelp_txt("DO_B_Set")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Standard WinForms controls test MouseButtons.Right here, where the ActiveX boolean controls
    ''' above compare a numeric button code; both open help with the control's name.
    ''' </summary>
    Private Sub Remain_Pulses_MouseDown(sender As Object, e As MouseEventArgs) Handles Remain_Pulses.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Remain_Pulses")
            Exit Sub
        End If

    End Sub

    Private Sub Button1_MouseDown(sender As Object, e As MouseEventArgs) Handles Button1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Button1")
            Exit Sub
        End If
    End Sub

    Private Sub txtint_factor_MouseDown(sender As Object, e As MouseEventArgs) Handles txtint_factor.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("txtint_factor")
            Exit Sub
        End If
    End Sub

    Private Sub IntOccurClear_MouseDown(sender As Object, e As MouseEventArgs) Handles IntOccurClear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("IntOccurClear")
            Exit Sub
        End If
    End Sub

    Private Sub IntCounterClear_MouseDown(sender As Object, e As MouseEventArgs) Handles IntCounterClear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("IntCounterClear")
            Exit Sub
        End If
    End Sub

    Private Sub GPIO_txtint_factor_MouseDown(sender As Object, e As MouseEventArgs) Handles GPIO_txtint_factor.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("GPIO_txtint_factor")
            Exit Sub
        End If
    End Sub

    Private Sub GPIOIntOccurClear_MouseDown(sender As Object, e As MouseEventArgs) Handles GPIOIntOccurClear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("GPIOIntOccurClear")
            Exit Sub
        End If
    End Sub

    Private Sub GPIOIntCounterClear_MouseDown(sender As Object, e As MouseEventArgs) Handles GPIOIntCounterClear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("GPIOIntCounterClear")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the command position of the selected axis from Set_Command_Position, converted with
    ''' CInt, so the same conversion rules as Button1 apply.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PCI_8144.B_8144_set_command(intChoiceAxisNo, CInt(Set_Command_Position.Text))

    End Sub

    ''' <summary>
    ''' The button caption doubles as the toggle state: only the exact text "Show Speed_Profile"
    ''' opens the window, and any other caption closes it and restores that text.
    ''' </summary>
    Private Sub CMD_Speed_Profile_Click(sender As Object, e As EventArgs) Handles CMD_Speed_Profile.Click
        If CMD_Speed_Profile.Text = "Show Speed_Profile" Then
            SpeedProfile44b.DefInstance.Show()
            CMD_Speed_Profile.Text = "Close Speed_Profile"
        Else
            SpeedProfile44b.DefInstance.Close()
            CMD_Speed_Profile.Text = "Show Speed_Profile"
        End If

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
