' Drives one motion card from a form. The move, stop and mode buttons call the B_8154_db52
' routines for the card chosen by intChoiceCardNo. Timer1 polls the I/O bits, the master and slave
' positions and the command, plots two of them, and mirrors the results of five background wait
' threads onto indicator lamps. Load reads the configuration, sets up the button groups and starts
' the threads, and only then sets IsInitializing, which every button handler and the timer require
' to be True. Shared flags order the work: timer1go, DBoolean2go, bolInRWData and para_flag keep
' the timer, the move press, the save and the control refresh from overlapping. Closed stops and
' closes the card, then aborts the threads.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class DB8152Operate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lazily created instance returned by DefInstance; it is rebuilt once the old form is
    ''' disposed, so each reopen gets fresh fields and fresh threads.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152Operate54
    ''' <summary>
    ''' True only while the DefInstance getter is running the constructor.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Builds a new form when none exists or the last one was disposed. The setter can replace the
    ''' instance, and setting it to Nothing forces a rebuild on the next read.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152Operate54
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152Operate54()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As DB8152Operate54)
            m_vb6FormDefInstance = value
        End Set
    End Property
    ''' <summary>
    ''' True while Save_Config writes the configuration; Timer1 skips its ticks meanwhile so it does
    ''' not poll the card during the save.
    ''' </summary>
    Dim bolInRWData As Boolean
    ''' <summary>
    ''' Slave motion mode for each card, in 17 slots indexed by intChoiceCardNo: 2 for home, 1 for
    ''' relative and 0 for constant velocity, set by the DBoolean1 handler.
    ''' </summary>
    Dim DB8152_Slave_Motion_Mode(16) As Integer

    ''' <summary>
    ''' para_flag is 1 while DisplayData fills the controls, so DBoolean1 clicks raised by that
    ''' refresh are ignored. timer1go keeps Timer1 from re-entering, and DBoolean2go is True while a
    ''' move press is handled, which also makes Timer1 skip.
    ''' </summary>
    Dim para_flag As Integer, in_move As Integer, timer1go As Boolean, DBoolean2go As Boolean
    ''' <summary>
    ''' Copy of intChoiceAxisNo taken when a move button is pressed.
    ''' </summary>
    Dim intChoiceAxisNoa As Integer

    ''' <summary>
    ''' Timer1 shows these five flags on the INT_S lamps, Normal1 through Normal4 on indices 4 to 1
    ''' and Error on index 0.
    ''' </summary>
    Dim bolwait_Error_interrupt As Boolean
    Dim bolwait_Normal1_interrupt As Boolean
    Dim bolwait_Normal2_interrupt As Boolean
    Dim bolwait_Normal3_interrupt As Boolean
    Dim bolwait_Normal4_interrupt As Boolean

    ''' <summary>
    ''' Timer1 maps each result onto the INT_B and INT_E lamps: 0 lights INT_B, 1000 clears both,
    ''' and any other value lights INT_E.
    ''' </summary>
    Dim retwait_Error_interrupt As Integer
    Dim retwait_Normal1_interrupt As Integer
    Dim retwait_Normal2_interrupt As Integer
    Dim retwait_Normal3_interrupt As Integer
    Dim retwait_Normal4_interrupt As Integer

    ''' <summary>
    ''' Each thread is built with the form and bound to its wait procedure. Load starts them and
    ''' Closed aborts them, and because a .NET thread can be started only once, running them again
    ''' needs a new form instance.
    ''' </summary>
    Dim Thread_error_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_error_interrupt)
    Dim Thread_normal1_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_normal1_interrupt)
    Dim Thread_normal2_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_normal2_interrupt)
    Dim Thread_normal3_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_normal3_interrupt)
    Dim Thread_normal4_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_normal4_interrupt)

    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean

    ''' <summary>
    ''' Handlers and Timer1 act only while this is True; Load sets it as its last step and Closed
    ''' clears it. The handlers read it through DefInstance, so they follow the default instance's
    ''' flag rather than this object's own.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property
    Private m_IsInitializing As Boolean

    ''' <summary>
    ''' Records the slave motion mode for the current card and relabels the two move buttons, based
    ''' on the three-way DBoolean1 group.
    ''' </summary>
    Private Sub DBoolean1_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        Dim bHomeMove, bRelativeMove, bVelocityMove As Boolean

        If DefInstance.IsInitializing = False Then Exit Sub
        ' Skips clicks raised while DisplayData refreshes the controls, and ignores button numbers
        ' above 2.
        If para_flag = 1 Then Exit Sub
        If e.buttonNo > 2 Then Exit Sub

        bHomeMove = (DBoolean1.GetState(0) <> 0)
        bRelativeMove = (DBoolean1.GetState(1) <> 0)
        bVelocityMove = (DBoolean1.GetState(2) <> 0)

        ' Exactly one state must be on; any other mix leaves the stored mode and the labels
        ' unchanged. For example, states (0,1,0) store mode 1 and set the Forward/Backward labels.
        If bHomeMove = True And bRelativeMove = False And bVelocityMove = False Then
            Play_Key2.Text = "Home Move-"
            Play_Key1.Text = "Home Move+"
            DB8152_Slave_Motion_Mode(intChoiceCardNo) = 2
        ElseIf bHomeMove = False And bRelativeMove = True And bVelocityMove = False Then
            DB8152_Slave_Motion_Mode(intChoiceCardNo) = 1
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
        ElseIf bHomeMove = False And bRelativeMove = False And bVelocityMove = True Then
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            DB8152_Slave_Motion_Mode(intChoiceCardNo) = 0
        End If

    End Sub
    ''' <summary>
    ''' Starts a move when move button 1 or 0 is pressed and restores the setup buttons on release.
    ''' Button 1 passes the velocity as typed and button 0 negates it, so a Velocity of "500"
    ''' becomes -500.
    ''' </summary>
    Private Sub DBoolean2_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo moveErr
        ' DBoolean2go blocks a second press while this one is handled and makes Timer1 skip. A
        ' press that arrives while it is True falls straight through to moveReleased.
        If DBoolean2go = False Then
            DBoolean2go = True
            If e.buttonNo > 1 Then
                DBoolean2go = False
                Exit Sub
            End If

            ' A release clears in_move and re-enables the setup buttons without calling the card.
            If e.state = 0 Then
                in_move = 0
                SetSetupButtonsEnabled(True)
                DBoolean2go = False
                Exit Sub
            Else
                ' The setup buttons stay disabled for the move until a release or the Stop button
                ' enables them again.
                SetSetupButtonsEnabled(False)
                intChoiceAxisNoa = intChoiceAxisNo
                If (e.buttonNo = 1) Then
                    ' DBoolean6 state 1 selects the ECAM path and state 0 the slave move path. On
                    ' either path DBoolean6 is greyed and switched to an indicator so the run mode
                    ' cannot change mid-move; DBoolean3 restores it.
                    If DBoolean6.GetState(1) = 1 Then
                        DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                        DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        ' DBoolean5 state 2 starts ECAM mode 0, and state 0 starts mode 1. State 1
                        ' first sets the start position from SRST_Point, then starts mode 2.
                        If DBoolean5.GetState(2) = 1 Then
                            'ECAM 746.38um
                            B_8154_db52_start_ecam(intChoiceCardNo, 0)
                        ElseIf DBoolean5.GetState(1) = 1 Then
                            'ECAM 737.04um
                            B_8154_db52_set_start_position(intChoiceCardNo, SRST_Point.Text)
                            B_8154_db52_start_ecam(intChoiceCardNo, 2)
                        ElseIf DBoolean5.GetState(0) = 1 Then
                            'ECAM 1000um (unit: um)
                            B_8154_db52_start_ecam(intChoiceCardNo, 1)
                        Else
                            'Can't Find Right Mode
                            MsgBox("Press 'ECAM Mode' Button First")
                            ' With no ECAM mode chosen, both move buttons are popped out, so
                            ' moveReleased re-enables the setup buttons.
                            DBoolean2.SetState(0, 0)
                            DBoolean2.SetState(1, 0)
                        End If
                    ElseIf DBoolean6.GetState(0) = 1 Then
                        DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                        DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        ' Velocity and Distance text pass straight through on this path; only the
                        ' direction-0 branch converts Velocity with CInt before negating it.
                        If (DBoolean1.GetState(2) = 1) Then
                            'constant velocity
                            B_8154_db52_slave_v_move(intChoiceCardNo, Velocity.Text)
                        ElseIf DBoolean1.GetState(1) = 1 Then
                            'relative position
                            B_8154_db52_slave_r_move(intChoiceCardNo, Distance.Text, Velocity.Text)
                        ElseIf DBoolean1.GetState(0) = 1 Then
                            'home move
                            B_8154_db52_slave_home_move(intChoiceCardNo, Velocity.Text)
                        Else
                            MsgBox("Press 'Slave Motion Mode' Button First")
                            DBoolean2.SetState(0, 0)
                            DBoolean2.SetState(1, 0)
                        End If
                    Else
                        MsgBox("Press 'Run Mode' Button First")
                        DBoolean2.SetState(0, 0)
                        DBoolean2.SetState(1, 0)
                    End If
                Else
                    ' Mirrors the button-1 branch, except that the slave moves get the negated
                    ' velocity; the ECAM starts take no direction.
                    If DBoolean6.GetState(1) = 1 Then
                        DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                        DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        If DBoolean5.GetState(2) = 1 Then
                            'ECAM 746.38um
                            B_8154_db52_start_ecam(intChoiceCardNo, 0)
                        ElseIf DBoolean5.GetState(1) = 1 Then
                            'ECAM 737.04um
                            B_8154_db52_set_start_position(intChoiceCardNo, SRST_Point.Text)
                            B_8154_db52_start_ecam(intChoiceCardNo, 2)
                        ElseIf DBoolean5.GetState(0) = 1 Then
                            'ECAM 1000um (unit: um)
                            B_8154_db52_start_ecam(intChoiceCardNo, 1)
                        Else
                            'Can't Find Right Mode
                            MsgBox("Press 'ECAM Mode' Button First")
                            DBoolean2.SetState(0, 0)
                            DBoolean2.SetState(1, 0)
                        End If
                    ElseIf DBoolean6.GetState(0) = 1 Then
                        DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbIndicator
                        DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
                        If DBoolean1.GetState(2) = 1 Then
                            'constant velocity
                            B_8154_db52_slave_v_move(intChoiceCardNo, -1 * CInt(Velocity.Text))
                        ElseIf DBoolean1.GetState(1) = 1 Then
                            'relative position
                            B_8154_db52_slave_r_move(intChoiceCardNo, Distance.Text, -1 * CInt(Velocity.Text))
                        ElseIf DBoolean1.GetState(0) = 1 Then
                            'home move
                            B_8154_db52_slave_home_move(intChoiceCardNo, -1 * CInt(Velocity.Text))
                        Else
                            MsgBox("Press 'Slave Motion Mode' Button First")
                            DBoolean2.SetState(0, 0)
                            DBoolean2.SetState(1, 0)
                        End If
                    Else
                        MsgBox("Press 'Run Mode' Button First")
                        DBoolean2.SetState(0, 0)
                        DBoolean2.SetState(1, 0)
                    End If

                End If
                ' Cleared here on the completed path; moveErr clears it when an error occurs.
                DBoolean2go = False
            End If

        End If

moveReleased:
        ' Both move buttons are released when nothing was started, so the setup buttons are
        ' enabled again.
        If DBoolean2.GetState(0) = 0 And DBoolean2.GetState(1) = 0 Then
            SetSetupButtonsEnabled(True)
        End If
        Exit Sub
' On any error both move buttons are popped out and the guard is cleared. Resume moveReleased then
' re-enables the setup buttons, because both states are now 0.
moveErr:
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)
        DBoolean2go = False
        Resume moveReleased
    End Sub

    ''' <summary>Enables or disables the setup buttons that a move press disables.</summary>
    Private Sub SetSetupButtonsEnabled(ByVal enabled As Boolean)
        Next_Card.Enabled = enabled
        Setup_Config.Enabled = enabled
        Save_Config.Enabled = enabled
        Set_ECAM_Tab_Bn.Enabled = enabled
        Set_Comp_data_Bn.Enabled = enabled
        Set_Master_Position_Bn.Enabled = enabled
        Set_Slave_Position_Bn.Enabled = enabled
        Set_Slave_Comm_Bn.Enabled = enabled
    End Sub

    Private Sub DB8152Operate54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Starts on the last card slot.
        intChoiceCardNo = MAX_CARDS_PCI_8154 - 1

        Call Load_Config54()
        ' Makes DBoolean6 a two-button radio group and DBoolean1 and DBoolean5 three-button
        ' groups. This keeps at most one state on in each group, which the mode checks in the move
        ' and stop handlers depend on.
        DBoolean6.ButtonNum = 2
        DBoolean6.RadioButton = True
        DBoolean1.ButtonNum = 3
        DBoolean1.RadioButton = True
        DBoolean5.ButtonNum = 3
        DBoolean5.RadioButton = True
        DBoolean3.Caption = "Stop"


        ' para_flag stays 1 while DisplayData writes the controls, so the DBoolean1 handler
        ' ignores any clicks this raises.
        para_flag = 1
        Call DisplayData()

        DChart1.ClearPlots()
        ' Fixes the Y range for Timer1's plot at 0 through 100000.
        DChart1.YAxis.Maximum = 100000
        DChart1.YAxis.Minimum = 0

        para_flag = 0


        ' The threads start before IsInitializing is set, so Timer1 reads their results only once
        ' they are running.
        Thread_normal1_int.Start()
        Thread_normal2_int.Start()
        Thread_normal3_int.Start()
        Thread_normal4_int.Start()
        Thread_error_int.Start()

        ' Set last so that no handler or tick acts on a half-built form.
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' The card is emergency-stopped and closed first, then a 100 ms pause, then the threads are
    ''' aborted. The flags are cleared last so later events exit.
    ''' </summary>
    Private Sub DB8152Operate54_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        B_8154_db52_emg_stop(intChoiceCardNo)
        B_8154_db52_close(intChoiceCardNo)

        System.Threading.Thread.Sleep(100)
        Thread_normal1_int.Abort()
        Thread_normal2_int.Abort()
        Thread_normal3_int.Abort()
        Thread_normal4_int.Abort()
        Thread_error_int.Abort()

        bolDB8152Operate54a = False
        DefInstance.IsInitializing = False
    End Sub
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        Dim pos As Integer
        Dim chartData(1) As Double
        On Error GoTo errhandle
        ' Runs only for the matching card type string and a ready form. The tick is skipped while
        ' a save, an earlier tick or a move press is in progress.
        If ChoiceCardType <> "PCI-8154" Then Exit Sub
        If DefInstance.IsInitializing = False Then Exit Sub
        If bolInRWData = True Then Exit Sub
        If timer1go = True Then Exit Sub
        If DBoolean2go = True Then Exit Sub
        ' Cleared on both exits, including errhandle. Each I/O bit k from 0 to 14 then goes to
        ' DBoolean4 index 14 minus k, and the masked value itself is passed. So io_sts = &H5 sets
        ' index 14 to 1, index 13 to 0 and index 12 to 4.
        timer1go = True

        'DIO
        B_8154_db52_get_io_status(intChoiceCardNo, io_sts)

        'limit1
        DBoolean4.SetState(14, io_sts And &H1)
        'limit2
        DBoolean4.SetState(13, io_sts And &H2)
        'org1
        DBoolean4.SetState(12, io_sts And &H4)
        'org2
        DBoolean4.SetState(11, io_sts And &H8)
        'alm1
        DBoolean4.SetState(10, io_sts And &H10)
        'alm2
        DBoolean4.SetState(9, io_sts And &H20)
        'arc1
        DBoolean4.SetState(8, io_sts And &H40)
        'arc2
        DBoolean4.SetState(7, io_sts And &H80)
        'svon1
        DBoolean4.SetState(6, io_sts And &H100)
        'svon2
        DBoolean4.SetState(5, io_sts And &H200)
        'in1
        DBoolean4.SetState(4, io_sts And &H400)
        'in2
        DBoolean4.SetState(3, io_sts And &H800)
        'in3
        DBoolean4.SetState(2, io_sts And &H1000)
        'in4
        DBoolean4.SetState(1, io_sts And &H2000)
        'in5
        DBoolean4.SetState(0, io_sts And &H4000)


        '-----Show Chart data
        ReDim chartData(1)
        ' The same variable pos is reused, and each read overwrites the previous value before it
        ' is shown.
        B_8154_db52_get_master_position(intChoiceCardNo, pos)
        ' pos is overwritten by each read. The slave position goes to chartData(1) and the command
        ' goes to chartData(0).
        Get_Master_Position.Text = Str(pos)
        B_8154_db52_get_slave_position(intChoiceCardNo, pos)
        chartData(1) = pos
        Get_Slave_Position.Text = Str(pos)
        B_8154_db52_get_command(intChoiceCardNo, pos)
        chartData(0) = pos
        Get_Slave_Comm.Text = Str(pos)

        ' The Double array is passed as an Object for the ActiveX chart call.
        ' The 2 matches the two values in chartData. The Y axis is fixed to 0 through 100000 in
        ' Load.
        DChart1.PlotCharts(chartData, 2)

        '--------------------------------------------------Normal Interrupt 1
        If retwait_Normal1_interrupt = 0 Then
            ' Lamp index 4 is Normal1, down to index 1 for Normal4 and index 0 for Error; the same
            ' indices are used on INT_B, INT_E and INT_S.
            INT_B.SetState(4, 1)
            INT_E.SetState(4, 0)
        ElseIf retwait_Normal1_interrupt = 1000 Then
            INT_B.SetState(4, 0)
            INT_E.SetState(4, 0)
        Else
            INT_B.SetState(4, 0)
            INT_E.SetState(4, 1)
        End If

        '--------------------------------------------------Normal Interrupt 2
        If retwait_Normal2_interrupt = 0 Then
            INT_B.SetState(3, 1)
            INT_E.SetState(3, 0)
        ElseIf retwait_Normal2_interrupt = 1000 Then
            INT_B.SetState(3, 0)
            INT_E.SetState(3, 0)
        Else
            INT_B.SetState(3, 0)
            INT_E.SetState(3, 1)
        End If

        '--------------------------------------------------Normal Interrupt 3
        If retwait_Normal3_interrupt = 0 Then
            INT_B.SetState(2, 1)
            INT_E.SetState(2, 0)
        ElseIf retwait_Normal3_interrupt = 1000 Then
            INT_B.SetState(2, 0)
            INT_E.SetState(2, 0)
        Else
            INT_B.SetState(2, 0)
            INT_E.SetState(2, 1)
        End If

        '--------------------------------------------------Normal Interrupt 4
        If retwait_Normal4_interrupt = 0 Then
            INT_B.SetState(1, 1)
            INT_E.SetState(1, 0)
        ElseIf retwait_Normal4_interrupt = 1000 Then
            INT_B.SetState(1, 0)
            INT_E.SetState(1, 0)
        Else
            INT_B.SetState(1, 0)
            INT_E.SetState(1, 1)
        End If

        '--------------------------------------------------Error Interrupt
        If retwait_Error_interrupt = 0 Then
            INT_B.SetState(0, 1)
            INT_E.SetState(0, 0)
        ElseIf retwait_Error_interrupt = 1000 Then
            INT_B.SetState(0, 0)
            INT_E.SetState(0, 0)
        Else
            INT_B.SetState(0, 0)
            INT_E.SetState(0, 1)
        End If


        'interrupt indication
        If bolwait_Normal1_interrupt = True Then
            INT_S.SetState(4, 1)
        Else
            INT_S.SetState(4, 0)
        End If

        If bolwait_Normal2_interrupt = True Then
            INT_S.SetState(3, 1)
        Else
            INT_S.SetState(3, 0)
        End If

        If bolwait_Normal3_interrupt = True Then
            INT_S.SetState(2, 1)
        Else
            INT_S.SetState(2, 0)
        End If

        If bolwait_Normal4_interrupt = True Then
            INT_S.SetState(1, 1)
        Else
            INT_S.SetState(1, 0)
        End If

        If bolwait_Error_interrupt = True Then
            INT_S.SetState(0, 1)
        Else
            INT_S.SetState(0, 0)
        End If


        timer1go = False
        Exit Sub
' Any error ends the tick silently; clearing timer1go lets the next tick run instead of leaving
' the timer blocked.
errhandle:
        timer1go = False
    End Sub

    ''' <summary>
    ''' Stops the active motion when the Stop button is pressed, then releases the move buttons and
    ''' the Stop button itself.
    ''' </summary>
    Private Sub DBoolean3_ButtonClick_1(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.state = 1 Then
            ' Restores DBoolean6 to a clickable control with its colors, undoing the indicator
            ' state set when the move started.
            DBoolean6.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean6.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            ' Follows the same mode selection as the start. Each ECAM mode stops with its matching
            ' number, any slave mode uses slave_stop, and an emergency stop is issued when neither
            ' run mode is chosen.
            If DBoolean6.GetState(1) = 1 Then
                If DBoolean5.GetState(2) = 1 Then
                    'ECAM 746.38um
                    B_8154_db52_stop_ecam(intChoiceCardNo, 0)
                ElseIf DBoolean5.GetState(1) = 1 Then
                    'ECAM 737.04um
                    B_8154_db52_set_start_position(intChoiceCardNo, SRST_Point.Text)
                    B_8154_db52_stop_ecam(intChoiceCardNo, 2)
                ElseIf DBoolean5.GetState(0) = 1 Then
                    'ECAM 1000um (unit: um)
                    B_8154_db52_stop_ecam(intChoiceCardNo, 1)
                Else
                    MsgBox("Press 'ECAM Mode' Button First")
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
            ElseIf DBoolean6.GetState(0) = 1 Then
                If (DBoolean1.GetState(2) = 1) Then
                    'constant velocity
                    B_8154_db52_slave_stop(intChoiceCardNo)
                ElseIf DBoolean1.GetState(1) = 1 Then
                    'relative position
                    B_8154_db52_slave_stop(intChoiceCardNo)
                ElseIf DBoolean1.GetState(0) = 1 Then
                    'home move
                    B_8154_db52_slave_stop(intChoiceCardNo)
                Else
                    MsgBox("Press 'Slave Motion Mode' Button First")
                    DBoolean2.SetState(0, 0)
                    DBoolean2.SetState(1, 0)
                End If
            Else
                B_8154_db52_emg_stop(intChoiceCardNo)
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
            End If


            ' Both move buttons are popped out. The 300 ms sleep blocks the UI thread before the
            ' Stop button is released.
            in_move = 0
            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
            System.Threading.Thread.Sleep(300)
            DBoolean3.SetState(0, 0)

            SetSetupButtonsEnabled(True)
        End If

    End Sub

    ''' <summary>
    ''' Clears the timer and move guards before switching, so a stale flag cannot block ticks or
    ''' presses for the next card. para_flag wraps the refresh as it does in Load.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
        timer1go = False
        DBoolean2go = False
        in_move = 0

        para_flag = 1
        NextChoiceCardNo(CARDS_PCI_8154_Status)
        DisplayData()
        DisplayCardInfo()
        para_flag = 0

    End Sub


    ''' <summary>
    ''' bolInRWData makes Timer1 skip its ticks while the configuration is written; the message
    ''' names the two files under WinDir.
    ''' </summary>
    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        bolInRWData = True
        Save_Config54()
        MsgBox("Save to " & WinDir & "\8154.ini & 8154MC.ini")
        bolInRWData = False
    End Sub

    ''' <summary>
    ''' Clears the open flag and IsInitializing before closing so that handlers and ticks stop
    ''' acting; Closed then clears them again.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bolDB8152Operate54a = False
        DefInstance.IsInitializing = False
        Me.Close()
        in_move = 0
    End Sub

End Class
