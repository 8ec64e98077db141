' Runs the operation form for one motion card: buttons pick a run mode and sub-mode, start a move
' in either direction, stop it, switch cards and save settings, while a timer polls the card's
' I/O, positions and wait-thread results into indicators and a chart. Four normal wait threads and
' one error wait thread start at load and are aborted at close; they share the retwait_* and
' bolwait_* fields, which the timer reads. Handlers act only after Load sets IsInitializing to
' True as its last step, and Closed clears it again. The flags timer1go, DBoolean2go and
' bolInRWData stop the timer from polling while a tick is already running, while a direction press
' is being handled, or while settings are being saved.
Imports System.Threading

Partial Friend Class DB8152Operate58
    Inherits System.Windows.Forms.Form

#Region "Default Instance"

    ''' <summary>
    ''' The single shared instance handed out by DefInstance. It is rebuilt when it is Nothing or
    ''' disposed, so reopening after a close gives a new form with new wait threads.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152Operate58
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The getter builds the form lazily. The setter replaces the shared instance, and if it is set
    ''' to Nothing the next Get builds a new one.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152Operate58
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152Operate58()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Save_Config_Click holds this True for the whole save and its message box, so Timer1_Tick
    ''' skips polling until the save is done.
    ''' </summary>
    Private bolInRWData As Boolean
    ''' <summary>
    ''' Per-card slave sub-mode written by DBoolean1: 2 is home, 1 is relative, 0 is velocity. It
    ''' has 17 slots, indices 0 to 16, indexed by intChoiceCardNo.
    ''' </summary>
    Private DB8152_Slave_Motion_Mode(16) As Integer
    ''' <summary>
    ''' Set to 1 while Load and Next_Card refresh the controls, so DBoolean1 state changes raised
    ''' during a refresh don't rewrite the mode or the button captions.
    ''' </summary>
    Private para_flag As Integer
    Private in_move As Integer
    ''' <summary>
    ''' Re-entrancy guards: timer1go marks a tick in progress and DBoolean2go marks a direction
    ''' press in progress. Each tick exits while either one is set.
    ''' </summary>
    Private timer1go As Boolean
    Private DBoolean2go As Boolean
    ''' <summary>
    ''' Copy of intChoiceAxisNo taken when a move press starts.
    ''' </summary>
    Dim intChoiceAxisNoa As Integer
    Private bolwait_Error_interrupt, bolwait_Normal1_interrupt, bolwait_Normal2_interrupt, bolwait_Normal3_interrupt, bolwait_Normal4_interrupt As Boolean
    ''' <summary>
    ''' Written by the wait threads. The timer maps 0, 1000 and any other value onto the INT_B and
    ''' INT_E indicators.
    ''' </summary>
    Private retwait_Error_interrupt As Integer
    Private retwait_Normal1_interrupt As Integer
    Private retwait_Normal2_interrupt As Integer
    Private retwait_Normal3_interrupt As Integer
    Private retwait_Normal4_interrupt As Integer
    ''' <summary>
    ''' Created with the form, started once in Load and aborted in Closed. A Thread object cannot be
    ''' started twice, so waiting again needs a new form instance.
    ''' </summary>
    Private Thread_error_int As Thread = New Thread(AddressOf Thread_wait_error_interrupt)
    Private Thread_normal1_int As Thread = New Thread(AddressOf Thread_wait_normal1_interrupt)
    Private Thread_normal2_int As Thread = New Thread(AddressOf Thread_wait_normal2_interrupt)
    Private Thread_normal3_int As Thread = New Thread(AddressOf Thread_wait_normal3_interrupt)
    Private Thread_normal4_int As Thread = New Thread(AddressOf Thread_wait_normal4_interrupt)
    Private m_IsInitializing As Boolean

    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean

    ''' <summary>
    ''' Set True at the end of Load and False on close. Every handler exits unless it is True on the
    ''' shared instance.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    ''' <summary>
    ''' Only buttons 0 to 2 count, and only when exactly one of them is on. For example, button 1 on
    ''' with 0 and 2 off gives mode 1 and the Forward/Backward captions. The handler is ignored
    ''' while para_flag is 1.
    ''' </summary>
    Private Sub DBoolean1_ButtonClick(sender As Object, e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        Dim bolHomeMove, bolRelativeMove, bolVelocityMove As Boolean
        ' Checks DefInstance rather than Me, so this relies on the open form being the shared
        ' instance.
        If Not DefInstance.IsInitializing Then Exit Sub
        If para_flag <> 1 Then
            If (e.buttonNo <= 2) Then
                bolHomeMove = Me.DBoolean1.GetState(0)
                bolRelativeMove = Me.DBoolean1.GetState(1)
                bolVelocityMove = Me.DBoolean1.GetState(2)
                If (bolHomeMove = True And bolRelativeMove = False And bolVelocityMove = False) Then
                    Play_Key2.Text = "Home Move-"
                    Play_Key1.Text = "Home Move+"
                    DB8152_Slave_Motion_Mode(intChoiceCardNo) = 2
                Else
                    If (bolHomeMove = False And bolRelativeMove = True And bolVelocityMove = False) Then
                        DB8152_Slave_Motion_Mode(intChoiceCardNo) = 1
                        Play_Key2.Text = "Backward Move"
                        Play_Key1.Text = "Forward Move"
                    Else
                        If (bolHomeMove = False And bolRelativeMove = False And bolVelocityMove = True) Then
                            Play_Key2.Text = "Backward Move"
                            Play_Key1.Text = "Forward Move"
                            DB8152_Slave_Motion_Mode(intChoiceCardNo) = 0
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Button 1 starts a move in the plus direction and button 0 in the minus direction. A release
    ''' only re-enables the setup buttons. While DBoolean2go is set, repeat events are ignored and
    ''' Timer1 skips polling, including while a message box is open.
    ''' </summary>
    Private Sub DBoolean2_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        If Not DefInstance.IsInitializing Then Exit Sub
        If Not DBoolean2go Then
            DBoolean2go = True
            Try
            If (e.buttonNo <= 1) Then
                ' State 0 means the button was released: in_move is cleared and nothing is sent to
                ' the card.
                If e.state = 0 Then
                    in_move = 0
                    SetSetupButtonsEnabled(True)
                    DBoolean2go = False
                Else
                    ' Setup buttons are disabled before any card call so settings can't change
                    ' during a move. The check after the branches re-enables them if the press was
                    ' rejected.
                    SetSetupButtonsEnabled(False)
                    intChoiceAxisNoa = intChoiceAxisNo
                    If (e.buttonNo = 1) Then
                        ' ECAM is checked before SLAVE, so ECAM takes precedence if both DBoolean6
                        ' states read as on.
                        If (Me.DBoolean6.GetState(1) = 1) Then ' seletect ECAM mode
                            ' dbIndicator and grey colours lock the mode selector while moving.
                            ' The stop button sets dbControl and the blue colours again.
                            Me.DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                            Me.DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                            Me.DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

                            ' DBoolean5 picks the ECAM start variant, checked in the order state
                            ' 2, state 1, state 0. State 2 passes 0 and state 0 passes 1; state 1
                            ' first loads the start position from SRST_Point and then passes 2.
                            If (Me.DBoolean5.GetState(2) = 1) Then  ' Start
                                B_8158_db52_start_ecam(intChoiceCardNo, 0)
                            Else
                                If (Me.DBoolean5.GetState(1) = 1) Then
                                    ' CInt throws on non-numeric text. The exception leaves
                                    ' through Finally, which clears DBoolean2go, but the setup
                                    ' buttons stay disabled.
                                    B_8158_db52_set_start_position(intChoiceCardNo, CInt(SRST_Point.Text))
                                    B_8158_db52_start_ecam(intChoiceCardNo, 2)
                                Else
                                    If (Me.DBoolean5.GetState(0) = 1) Then
                                        B_8158_db52_start_ecam(intChoiceCardNo, 1)
                                    Else
                                        MsgBox("Press 'ECAM Mode' Button First")
                                        ' Releasing both direction buttons lets the check after
                                        ' the branches re-enable the setup buttons.
                                        DBoolean2.SetState(0, 0)
                                        DBoolean2.SetState(1, 0)
                                    End If
                                End If
                            End If
                        Else
                            If (Me.DBoolean6.GetState(0) = 1) Then ' seletect SLAVE mode
                                Me.DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                                Me.DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                                Me.DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

                                ' DBoolean1 picks the sub-mode, checked in the order state 2
                                ' (velocity), state 1 (relative), state 0 (home). Speed and
                                ' distance come from the Velocity and Distance text boxes.
                                If (Me.DBoolean1.GetState(2) = 1) Then
                                    Call B_8158_db52_slave_v_move(intChoiceCardNo, CInt(Velocity.Text))
                                Else
                                    If (Me.DBoolean1.GetState(1) = 1) Then
                                        Call B_8158_db52_slave_r_move(intChoiceCardNo, CInt(Distance.Text), CInt(Velocity.Text))
                                    Else
                                        If (Me.DBoolean1.GetState(0) = 1) Then
                                            Call B_8158_db52_slave_home_move(intChoiceCardNo, CInt(Velocity.Text))
                                        Else
                                            MsgBox("Press 'Slave Motion Mode' Button First")
                                            DBoolean2.SetState(0, 0)
                                            DBoolean2.SetState(1, 0)
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Press 'Run Mode' Button First")
                                DBoolean2.SetState(0, 0)
                                DBoolean2.SetState(1, 0)
                            End If
                        End If
                    Else ' move -

                        ' The minus ECAM branch makes the same calls as the plus branch, so
                        ' direction does not change the ECAM call.
                        If (Me.DBoolean6.GetState(1) = 1) Then ' seletect ECAM mode
                            Me.DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                            Me.DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                            Me.DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

                            If (Me.DBoolean5.GetState(2) = 1) Then  ' Start
                                B_8158_db52_start_ecam(intChoiceCardNo, 0)

                            Else
                                If (Me.DBoolean5.GetState(1) = 1) Then
                                    B_8158_db52_set_start_position(intChoiceCardNo, CInt(SRST_Point.Text))
                                    B_8158_db52_start_ecam(intChoiceCardNo, 2)

                                Else
                                    If (Me.DBoolean5.GetState(0) = 1) Then
                                        B_8158_db52_start_ecam(intChoiceCardNo, 1)
                                    Else
                                        MsgBox("Press 'ECAM Mode' Button First")
                                        DBoolean2.SetState(0, 0)
                                        DBoolean2.SetState(1, 0)
                                    End If
                                End If
                            End If

                        Else
                            If (Me.DBoolean6.GetState(0) = 1) Then ' seletect SLAVE mode
                                Me.DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                                Me.DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                                Me.DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)

                                If (Me.DBoolean1.GetState(2) = 1) Then
                                    ' The minus direction negates only the speed, so a Velocity of
                                    ' "500" is sent as -500. In relative mode, Distance is passed
                                    ' unchanged alongside the negated speed.
                                    Call B_8158_db52_slave_v_move(intChoiceCardNo, -1 * CInt(Velocity.Text))
                                Else
                                    If (Me.DBoolean1.GetState(1) = 1) Then
                                        Call B_8158_db52_slave_r_move(intChoiceCardNo, CInt(Distance.Text), -1 * CInt(Velocity.Text))
                                    Else
                                        If (Me.DBoolean1.GetState(0) = 1) Then
                                            Call B_8158_db52_slave_home_move(intChoiceCardNo, -1 * CInt(Velocity.Text))
                                        Else
                                            MsgBox("Press 'Slave Motion Mode' Button First")
                                            DBoolean2.SetState(0, 0)
                                            DBoolean2.SetState(1, 0)
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Press 'Run Mode' Button First")
                                DBoolean2.SetState(0, 0)
                                DBoolean2.SetState(1, 0)
                            End If
                        End If
                    End If
                    ' Both direction buttons are released when nothing was started, so the
                    ' configuration buttons are enabled again.
                    If Me.DBoolean2.GetState(0) = 0 And Me.DBoolean2.GetState(1) = 0 Then
                        SetSetupButtonsEnabled(True)
                    End If
                    DBoolean2go = False
                End If
            Else
                DBoolean2go = False
            End If
            Finally
                ' Clears the guard on every exit from the Try, including an exception from CInt,
                ' so later presses and timer ticks are not blocked.
                DBoolean2go = False
            End Try
        End If
    End Sub

    Private Sub DB8152Operate58_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts on the last card index, and Next_Card steps on from here.
        intChoiceCardNo = MAX_CARDS_PCI_8158 - 1
        Load_Config58()
        ' Radio behaviour keeps one state on per selector, so the first-match checks in the start
        ' and stop handlers have a single answer.
        DBoolean6.ButtonNum = 2
        DBoolean6.RadioButton = True
        DBoolean1.ButtonNum = 3
        DBoolean1.RadioButton = True
        DBoolean5.ButtonNum = 3
        DBoolean5.RadioButton = True
        DBoolean3.Caption = "Stop"
        ' para_flag is 1 during DisplayData so DBoolean1 events raised by the refresh don't change
        ' modes.
        para_flag = 1
        DisplayData()
        DChart1.ClearPlots()
        ' Fixes the chart's Y range at 0 to 100000 for the command and slave-position plots.
        DChart1.YAxis.Maximum = 100000
        DChart1.YAxis.Minimum = 0
        para_flag = 0
        ' The wait threads start here, once per form instance. IsInitializing is set last, so no
        ' handler or tick acts until the configuration has loaded.
        Call Thread_normal1_int.Start()
        Call Thread_normal2_int.Start()
        Call Thread_normal3_int.Start()
        Call Thread_normal4_int.Start()
        Call Thread_error_int.Start()
        DefInstance.IsInitializing = True
    End Sub

    Private Sub DB8152Operate58_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Stops and closes the card before the wait threads are aborted. The flags are cleared
        ' afterwards, so handlers and the timer on the shared instance stop acting.
        Call B_8158_db52_emg_stop(intChoiceCardNo)
        Call B_8158_db52_close(intChoiceCardNo)
        System.Threading.Thread.Sleep(100)
        Thread_normal1_int.Abort()
        Thread_normal2_int.Abort()
        Thread_normal3_int.Abort()
        Thread_normal4_int.Abort()
        Thread_error_int.Abort()
        bolDB8152Operate58a = False
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Each tick reads the I/O word, the master and slave positions and the command, plots the
    ''' command and slave position, and then mirrors the wait-thread results.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error GoTo ErrHandler
        Dim chartData() As Double
        Dim pos As Integer
        ' A tick is skipped if the card type string doesn't match, if Load hasn't finished, during
        ' a save, or while a tick or press is already in progress.
        If ChoiceCardType <> "PCI-8158" Then Exit Sub
        If DefInstance.IsInitializing = False Then Exit Sub
        If bolInRWData = True Then Exit Sub
        If timer1go = True Or DBoolean2go = True Then Exit Sub
        timer1go = True
        Call B_8158_db52_get_io_status(intChoiceCardNo, io_sts)
        ' Bits map in reverse: bit 0 (&H1) goes to state 14 and bit 14 (&H4000) to state 0. Each
        ' call passes the masked value, so with io_sts = &H5, state 14 gets 1, state 12 gets 4 and
        ' the others get 0.
        DBoolean4.SetState(14, &H1 And io_sts)
        DBoolean4.SetState(13, &H2 And io_sts)
        DBoolean4.SetState(12, &H4 And io_sts)
        DBoolean4.SetState(11, &H8 And io_sts)
        DBoolean4.SetState(10, &H10 And io_sts)
        DBoolean4.SetState(9, &H20 And io_sts)
        DBoolean4.SetState(8, &H40 And io_sts)
        DBoolean4.SetState(7, &H80 And io_sts)
        DBoolean4.SetState(6, &H100 And io_sts)
        DBoolean4.SetState(5, &H200 And io_sts)
        DBoolean4.SetState(4, &H400 And io_sts)
        DBoolean4.SetState(3, &H800 And io_sts)
        DBoolean4.SetState(2, &H1000 And io_sts)
        DBoolean4.SetState(1, &H2000 And io_sts)
        DBoolean4.SetState(0, &H4000 And io_sts)
        'Get_Master_Position_Bn
        ReDim chartData(1)
        ' One pos variable serves all three reads. Each value is copied to a text box or chartData
        ' before the next call overwrites it.
        Call B_8158_db52_get_master_position(intChoiceCardNo, pos)
        Get_Master_Position.Text = Str(pos)
        Call B_8158_db52_get_slave_position(intChoiceCardNo, pos)
        chartData(1) = pos
        ' Get_Slave_Position_Bn
        Get_Slave_Position.Text = Str(pos)
        Call B_8158_db52_get_command(intChoiceCardNo, pos)
        ' chartData(0) holds the command and chartData(1) the slave position. The master position
        ' is shown but not plotted.
        chartData(0) = pos
        Get_Slave_Comm.Text = Str(pos)
        DChart1.PlotCharts(chartData, 2)

        ' For each wait result, 0 lights INT_B, 1000 clears both indicators, and any other value
        ' lights INT_E. Normal1 to Normal4 use indices 4 down to 1, and the error wait uses index
        ' 0.
        If retwait_Normal1_interrupt = 0 Then
            Call Me.INT_B.SetState(4, 1)
            Call Me.INT_E.SetState(4, 0)
        Else
            If retwait_Normal1_interrupt = 1000 Then
                Call Me.INT_B.SetState(4, 0)
                Call Me.INT_E.SetState(4, 0)
            Else
                Call Me.INT_B.SetState(4, 0)
                Call Me.INT_E.SetState(4, 1)
            End If
        End If
        If retwait_Normal2_interrupt = 0 Then
            Call Me.INT_B.SetState(3, 1)
            Call Me.INT_E.SetState(3, 0)
        Else
            If retwait_Normal2_interrupt = 1000 Then
                Call Me.INT_B.SetState(3, 0)
                Call Me.INT_E.SetState(3, 0)
            Else
                Call Me.INT_B.SetState(3, 0)
                Call Me.INT_E.SetState(3, 1)
            End If
        End If
        If retwait_Normal3_interrupt = 0 Then
            Call Me.INT_B.SetState(2, 1)
            Call Me.INT_E.SetState(2, 0)
        Else
            If retwait_Normal3_interrupt = 1000 Then
                Call Me.INT_B.SetState(2, 0)
                Call Me.INT_E.SetState(2, 0)
            Else
                Call Me.INT_B.SetState(2, 0)
                Call Me.INT_E.SetState(2, 1)
            End If
        End If
        If retwait_Normal4_interrupt = 0 Then
            Call Me.INT_B.SetState(1, 1)
            Call Me.INT_E.SetState(1, 0)
        Else
            If retwait_Normal4_interrupt = 1000 Then
                Call Me.INT_B.SetState(1, 0)
                Call Me.INT_E.SetState(1, 0)
            Else
                Call Me.INT_B.SetState(1, 0)
                Call Me.INT_E.SetState(1, 1)
            End If
        End If
        If retwait_Error_interrupt = 0 Then
            Call Me.INT_B.SetState(0, 1)
            Call Me.INT_E.SetState(0, 0)
        Else
            If retwait_Error_interrupt = 1000 Then
                Call Me.INT_B.SetState(0, 0)
                Call Me.INT_E.SetState(0, 0)
            Else
                Call Me.INT_B.SetState(0, 0)
                Call Me.INT_E.SetState(0, 1)
            End If
        End If

        ' INT_S uses the same index order and shows the bolwait flags.
        If (bolwait_Normal1_interrupt = True) Then
            Call Me.INT_S.SetState(4, 1)
        Else
            Call Me.INT_S.SetState(4, 0)
        End If
        If (bolwait_Normal2_interrupt = True) Then
            Call Me.INT_S.SetState(3, 1)
        Else
            Call Me.INT_S.SetState(3, 0)
        End If
        If (bolwait_Normal3_interrupt = True) Then
            Call Me.INT_S.SetState(2, 1)
        Else
            Call Me.INT_S.SetState(2, 0)
        End If
        If (bolwait_Normal4_interrupt = True) Then
            Call Me.INT_S.SetState(1, 1)
        Else
            Call Me.INT_S.SetState(1, 0)
        End If
        If (bolwait_Error_interrupt = True) Then
            Call Me.INT_S.SetState(0, 1)
        Else
            Call Me.INT_S.SetState(0, 0)
        End If

        ' The guard is cleared here on a normal end, and ErrHandler clears it too, so an error in
        ' a card call doesn't block later ticks.
        timer1go = False

        Exit Sub
ErrHandler:
        timer1go = False
    End Sub

    ''' <summary>
    ''' Acts only on a press (state 1). It unlocks the run-mode selector with its blue colours,
    ''' sends the stop that matches the current mode, releases the direction buttons and then
    ''' releases itself.
    ''' </summary>
    Private Sub DBoolean3_ButtonClick_1(sender As Object, e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.state = 1 Then
            Me.DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbControl
            Me.DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            Me.DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            If (Me.DBoolean6.GetState(1) = 1) Then ' ECAM Mode
                If (Me.DBoolean5.GetState(2) = 1) Then  ' Start
                    ' The ECAM stop passes the same variant number that start_ecam got for the
                    ' selected DBoolean5 state, and variant 2 reloads the start position first.
                    B_8158_db52_stop_ecam(intChoiceCardNo, 0)
                Else
                    If (Me.DBoolean5.GetState(1) = 1) Then
                        B_8158_db52_set_start_position(intChoiceCardNo, CInt(SRST_Point.Text))
                        B_8158_db52_stop_ecam(intChoiceCardNo, 2)
                    Else
                        If (Me.DBoolean5.GetState(0) = 1) Then
                            B_8158_db52_stop_ecam(intChoiceCardNo, 1)
                        Else
                            MsgBox("Press 'ECAM Mode' Button First")
                            DBoolean2.SetState(0, 0)
                            DBoolean2.SetState(1, 0)
                        End If
                    End If
                End If
            Else
                If (Me.DBoolean6.GetState(0) = 1) Then ' SLAVE Mode
                    ' All three slave sub-modes send the same stop. Only the case with no sub-mode
                    ' differs, and it shows a message.
                    If (Me.DBoolean1.GetState(2) = 1) Then
                        B_8158_db52_slave_stop(intChoiceCardNo)
                    Else
                        If (Me.DBoolean1.GetState(1) = 1) Then
                            B_8158_db52_slave_stop(intChoiceCardNo)
                        Else
                            If (Me.DBoolean1.GetState(0) = 1) Then
                                B_8158_db52_slave_stop(intChoiceCardNo)
                            Else
                                MsgBox("Press 'Slave Motion Mode' Button First")
                                DBoolean2.SetState(0, 0)
                                DBoolean2.SetState(1, 0)
                            End If
                        End If
                    End If
                Else
                    ' If neither run mode is selected, an emergency stop is sent.
                    B_8158_db52_emg_stop(intChoiceCardNo)
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)

                End If
            End If
            in_move = 0
            Call Me.DBoolean2.SetState(0, 0)
            Call Me.DBoolean2.SetState(1, 0)
            ' Blocks the UI thread for 300 ms and then releases the stop button, so it behaves
            ' like a momentary button.
            System.Threading.Thread.Sleep(300)
            Call Me.DBoolean3.SetState(0, 0)
            SetSetupButtonsEnabled(True)
        End If
    End Sub

    ''' <summary>Enables or disables the setup buttons that a move press disables.</summary>
    Private Sub SetSetupButtonsEnabled(ByVal enabled As Boolean)
        ' Called with False when a move press starts, and with True on release, on a rejected
        ' press and on stop.
        Me.Next_Card.Enabled = enabled
        Me.Setup_Config.Enabled = enabled
        Me.Save_Config.Enabled = enabled
        Me.Set_ECAM_Tab_Bn.Enabled = enabled
        Me.Set_Comp_data_Bn.Enabled = enabled
        Me.Set_Master_Position_Bn.Enabled = enabled
        Me.Set_Slave_Position_Bn.Enabled = enabled
        Me.Set_Slave_Comm_Bn.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Resets both guards and in_move so a press or tick left pending on the old card doesn't block
    ''' the new one. para_flag brackets the refresh, as in Load.
    ''' </summary>
    Private Sub Next_Card_Click(sender As Object, e As EventArgs) Handles Next_Card.Click
        timer1go = False
        DBoolean2go = False
        in_move = 0
        para_flag = 1
        NextChoiceCardNo(CARDS_PCI_8158_Status)
        DisplayData()
        DisplayCardInfo()
        para_flag = 0
    End Sub

    Private Sub Save_Config_Click(sender As Object, e As EventArgs) Handles Save_Config.Click
        ' The flag stays True through the message box. The box is modal, but timers keep ticking
        ' in its message loop, so this flag is what keeps Timer1 from polling during a save.
        bolInRWData = True
        Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")
        bolInRWData = False
    End Sub

    Private Sub Close_Renamed_Click(sender As Object, e As EventArgs)
        ' Clears the flags before Close so the timer stops acting at once. in_move is reset after
        ' Close returns.
        bolDB8152Operate58a = False
        DefInstance.IsInitializing = False
        Me.Close()
        in_move = 0
    End Sub

End Class
