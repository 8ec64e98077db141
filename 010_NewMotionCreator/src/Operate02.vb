' Runs an operator panel for one PCI-8102 motion axis: loading picks a card and axis, reads the
' saved settings, fills the fields, starts four background threads and writes the stored digital
' outputs to the card. Timer1 then polls the axis status, speed, positions, motion state, GPIO
' lines and interrupt wait results into indicator controls. The timer1go, DBoolean2go and
' bolInRWData flags keep a tick from overlapping another tick, a motion action or a config save.
' The Stop button halts the axis and re-enables the inputs, the Next buttons change the selection,
' and closing stops the axis, closes the related forms and aborts the threads.
Option Strict Off
Option Explicit On

Imports System
Imports System.Threading


Partial Friend Class Operate02
	Inherits System.Windows.Forms.Form
    'thread define

    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Move_Delay As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Text5_3 As System.Windows.Forms.TextBox
    Public WithEvents Text5_2 As System.Windows.Forms.TextBox
    Public WithEvents Text5_1 As System.Windows.Forms.TextBox
    Public WithEvents Command_Position As System.Windows.Forms.TextBox
    Public WithEvents grp_Single_axis_move_repeat_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_repeat_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Single_axis_move_profile_1 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Creates the form lazily when there is none or the held one is disposed, and raises
    ''' m_InitializingDefInstance only around that construction; the setter swaps in another
    ''' instance directly.
    ''' </summary>
    Public Shared Property DefInstance() As Operate02
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Operate02()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Operate02)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' True only after loading finishes, and set false on closing; handlers read it through
    ''' DefInstance and do nothing while it is false.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

	Private Sub CMD_P_change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click
        ' The button caption is the only record of whether the curve window is open, so both
        ' branches must keep it in step.
        If CMD_Show_Vel.Text = "Show Curve" Then
            Velocity02.DefInstance.Show()
            CMD_Show_Vel.Text = "Close Curve"
        Else
            Velocity02.DefInstance.Close()
            CMD_Show_Vel.Text = "Show Curve"
        End If
	End Sub
	
	Private Sub CMD_V_Change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	Private Sub Operate02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The axis index is the card index times two, so with MAX_CARDS_PCI_8102 = 4 the panel
        ' starts on card 3, axis 6.
        intChoiceCardNo = MAX_CARDS_PCI_8102 - 1
        intChoiceAxisNo = (MAX_CARDS_PCI_8102 - 1) * 2

		Call Load_Config02()
        DBoolean1.ButtonNum = 5
        DBoolean1.RadioButton = True
        DO_B_Set.ButtonNum = 4
        db_8102_GPIO_DO.ButtonNum = 16
        DBoolean3.Caption = "Stop"
        ' para_flag = 1 makes Text6_TextChanged return early while DisplayData writes the fields
        ' from code.
        para_flag = 1
        DisplayData()
        para_flag = 0
        Thread_0.Start()
        Thread_normal_int.Start()
        Thread_error_int.Start()
        Thread_gpio_int.Start()
        ' Pushes the current values of the output button groups to the card so the hardware
        ' matches the indicators.
        B_8102_set_gpio_output2_n(intChoiceCardNo, db_8102_GPIO_DO.Value)
        B_8102_set_gpio_output_n(intChoiceCardNo, DO_B_Set.Value)

        ' Set last so Timer1 and the button handlers only act once setup is complete.
        DefInstance.IsInitializing = True
        IsInitializing = True
		
	End Sub
	
	Private Sub Operate02_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Text7 holds the last motion state text from Timer1; "Wait INP" gets an emergency stop,
        ' any other state a slow-down stop using the axis's stored deceleration time.
        If Text7.Text = "Wait INP" Then
            B_8102_emg_stop(intChoiceAxisNo)
        Else
            B_8102_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))
        End If

        Velocity02.DefInstance.Close()
        SpeedProfile02b.DefInstance.Close()
		CMD_Show_Vel.Text = "Show Curve"
        ' The threads are aborted after the stop command and the window closes, so the axis is
        ' halted before its wait loops end.
        Thread_0.Abort()
        Thread_normal_int.Abort()
        Thread_error_int.Abort()
        Thread_gpio_int.Abort()
		bolOperate02a = False
		DefInstance.IsInitializing = False
	End Sub
	
	Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
        ' Option Strict Off lets the text pass straight to the call. The command counter takes
        ' CInt of the value, which rounds half to even, so "10.5" gives 10. Resetting the error
        ' counter and the target keeps Text5_2 from showing a jump.
        B_8102_set_position(intChoiceAxisNo, Text6.Text)
        B_8102_set_command(intChoiceAxisNo, CInt(CDbl(Text6.Text)))
        B_8102_reset_error_counter(intChoiceAxisNo)
        B_8102_reset_target_pos(intChoiceAxisNo, Text6.Text)
	End Sub
	
	Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged
		Dim dTmp As Double
		
		' If the text is not numeric, dTmp is still 0, so the box is reset to "0". That raises
		' this event again, but "0" is numeric, so it stops there.
		If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo TextErrHandler

        If para_flag = 1 Then
            Exit Sub
        End If

		
		If IsNumeric(Text6.Text) Then
			dTmp = Val(Text6.Text)
		Else
			Text6.Text = dTmp
		End If
		
		Exit Sub
TextErrHandler: 
		MsgBox("Float Number required ")
		
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim commandPos As Integer
        Dim lCUR_pos_dat As Double
        Dim lTar_pos_dat As Double
        Dim lcur_spd_dat As Double


        ' Any failure in the tick jumps to the handler, which clears timer1go so later ticks are
        ' not blocked.
        On Error GoTo TimerErrHandler

        If ChoiceCardType <> "PCI-8102" Then
            Exit Sub
        End If

        If Not DefInstance.IsInitializing Then Exit Sub
        If bolInRWData Then
            Exit Sub
        End If

        ' timer1go blocks a tick from starting while another is running; DBoolean2go also skips
        ' it.
        If timer1go = True Or DBoolean2go = True Then Exit Sub

        timer1go = True

        ' Status bits 0 to 14 fill the lamps in reverse order, so bit 2 (value 4) drives lamp 12.
        ' SetState gets the masked value, such as 4, not a 0 or 1.
        B_8102_get_io_status(intChoiceAxisNo, io_sts)
        DBoolean4.SetState(14, 1 And io_sts)
        DBoolean4.SetState(13, 2 And io_sts)
        DBoolean4.SetState(12, 4 And io_sts)
        DBoolean4.SetState(11, 8 And io_sts)
        DBoolean4.SetState(10, 16 And io_sts)
        DBoolean4.SetState(9, 32 And io_sts)
        DBoolean4.SetState(8, 64 And io_sts)
        DBoolean4.SetState(7, 128 And io_sts)
        DBoolean4.SetState(6, 256 And io_sts)
        DBoolean4.SetState(5, 512 And io_sts)
        DBoolean4.SetState(4, 1024 And io_sts)
        DBoolean4.SetState(3, 2048 And io_sts)
        DBoolean4.SetState(2, 4096 And io_sts)
        DBoolean4.SetState(1, 8192 And io_sts)
        DBoolean4.SetState(0, 16384 And io_sts)

        ' In move mode 3 the speed is shown as 0 without asking the card.
        If (Single_axis_move_mode(intChoiceAxisNo) <> 3) Then
            B_8102_get_current_speed(intChoiceAxisNo, lcur_spd_dat)
        Else
            lcur_spd_dat = 0.0#
        End If
        Show_Vel.Text = Str(lcur_spd_dat)
       
        B_8102_get_command(intChoiceAxisNo, commandPos)
        Command_Position.Text = Str(commandPos)

        B_8102_get_position(intChoiceAxisNo, lCUR_pos_dat)
        Text5_1.Text = Str(lCUR_pos_dat)

        ' The position error is the command count minus the feedback rounded to an integer:
        ' command 1000 with feedback 997.6 gives 1000 - 998 = 2.
        Text5_2.Text = Str(commandPos - CInt(lCUR_pos_dat))

        B_8102_get_target_pos(intChoiceAxisNo, lTar_pos_dat)
        Text5_3.Text = Str(lTar_pos_dat)

        ' io_sts is reused here for the motion-done code, which Check_io_sts turns into the status
        ' text.
        io_sts = B_8102_motion_done(intChoiceAxisNo)
        Text7.Text = Check_io_sts(io_sts)

       
        ' In repeat mode 0, with Next_Card disabled and motion_done returning 0, the move buttons
        ' get their normal colours back and both are released through their own click handler with
        ' state 0.
        If (grp_Single_axis_move_repeat_mode_0.Checked = True) Then
            If ((B_8102_motion_done(intChoiceAxisNo)) = 0) And Next_Card.Enabled = False Then
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
                DBoolean2.SetState(0, 0)
                DBoolean2.SetState(1, 0)
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(0, 0))
                DBoolean2_ButtonClick(DBoolean2, New AxADUILib._DDBooleanEvents_ButtonClickEvent(1, 0))
            End If
        End If

        ' Only output bits 0-1 and input bits 0-3 of the first GPIO group are shown.
        B_8102_get_gpio_output_n(intChoiceCardNo, Do_Data)

        B_8102_get_gpio_input_n(intChoiceCardNo, DI_Data)
        DO_B.SetState(0, &H1 And Do_Data)
        DO_B.SetState(1, &H2 And Do_Data)

        DI_B.SetState(0, &H1 And DI_Data)
        DI_B.SetState(1, &H2 And DI_Data)
        DI_B.SetState(2, &H4 And DI_Data)
        DI_B.SetState(3, &H8 And DI_Data)

        ' DI_Data is overwritten with the 16-bit second input group, one lamp per bit.
        B_8102_get_gpio_input2_n(intChoiceCardNo, DI_Data)
        Dim i As Integer

        i = 0
        Do While i <= 15
            Dim lTemp As Integer
            ' Shift binds tighter than And, so this is (1 << i) And DI_Data. The result is reduced
            ' to 0 or 1 because bit 15 (32768) would overflow a Short.
            lTemp = 1 << i And DI_Data
            If lTemp <> 0 Then
                lTemp = 1
            End If
            db_8102_GPIO_DI.SetState(i, lTemp)
            i = i + 1
        Loop

        ' A wait result of 0 lights the B lamp, 1000 clears both lamps, and any other value lights
        ' the E lamp. Row 2 is the normal interrupt, row 1 the error interrupt and row 0 the GPIO
        ' interrupt, and the next two blocks follow the same rule.
        If retwait_Normal_interrupt = 0 Then
            INT_B.SetState(2, 1)
            INT_E.SetState(2, 0)
        Else
            If retwait_Normal_interrupt = 1000 Then
                INT_B.SetState(2, 0)
                INT_E.SetState(2, 0)
            Else
                INT_B.SetState(2, 0)
                INT_E.SetState(2, 1)
            End If
        End If

        If retwait_Error_interrupt = 0 Then
            INT_B.SetState(1, 1)
            INT_E.SetState(1, 0)
        Else
            If retwait_Error_interrupt = 1000 Then
                INT_B.SetState(1, 0)
                INT_E.SetState(1, 0)
            Else
                INT_B.SetState(1, 0)
                INT_E.SetState(1, 1)
            End If
        End If

        If retwait_gpio_interrupt = 0 Then
            INT_B.SetState(0, 1)
            INT_E.SetState(0, 0)
        Else
            If retwait_gpio_interrupt = 1000 Then
                INT_B.SetState(0, 0)
                INT_E.SetState(0, 0)
            Else
                INT_B.SetState(0, 0)
                INT_E.SetState(0, 1)
            End If
        End If

        ' INT_S shows whether each interrupt wait flag is currently set.
        If bolwait_Normal_interrupt = True Then
            INT_S.SetState(2, 1)
        Else
            INT_S.SetState(2, 0)
        End If

        If bolwait_Error_interrupt = True Then
            INT_S.SetState(1, 1)
        Else
            INT_S.SetState(1, 0)
        End If
        If bolwait_gpio_interrupt = True Then
            INT_S.SetState(0, 1)
        Else
            INT_S.SetState(0, 0)
        End If
        timer1go = False
        Exit Sub

TimerErrHandler:
        timer1go = False

    End Sub
	
	''' <summary>
	''' Acts only on a press (state 1). This stop uses a fixed 0.1 deceleration, unlike the stored
	''' value used when closing.
	''' </summary>
	Private Sub DBoolean3_ButtonClick(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.state = 1 Then
            If Text7.Text = "Wait INP" Then
                B_8102_emg_stop(intChoiceAxisNo)
            Else
                B_8102_sd_stop(intChoiceAxisNo, 0.1)
            End If
            in_move = 0
            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
            ' The 300 ms sleep blocks the UI thread before the stop button is released and the
            ' inputs are re-enabled.
            System.Threading.Thread.Sleep(300)

            DBoolean3.SetState(0, 0)

            Next_Card.Enabled = True
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True

            DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
            DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)

            grp_Single_axis_move_repeat_mode_0.Enabled = True
            grp_Single_axis_move_repeat_mode_1.Enabled = True
            grp_Single_axis_move_profile_0.Enabled = True
            grp_Single_axis_move_profile_1.Enabled = True
            Move_Delay.Enabled = True

            Distance.Enabled = True
            Start_Velocity.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True

        End If

    End Sub

	''' <summary>
	''' Clearing the guard flags first lets Timer1 run again after the switch, and para_flag keeps
	''' the refreshed fields from triggering Text6 validation.
	''' </summary>
	Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
		timer1go = False
		DBoolean2go = False
		in_move = 0
		para_flag = 1
        NextChoiceCardNo(CARDS_PCI_8102_Status)
        DisplayData()
        DisplayCardInfo()
		para_flag = 0
	End Sub
	
	Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
		
		timer1go = False
        DBoolean2go = False
		in_move = 0
        para_flag = 1
        NextCoiceAxisNo(CARDS_PCI_8102_Status)
        DisplayData()
        DisplayCardInfo()
        ' Retitles the curve window with the new card and axis numbers.
        Velocity02.DefInstance.Text = "PCI-8102 Card Number = " + Str(intChoiceCardNo) + "      Axis Number = " + Str(intChoiceAxisNo)
        para_flag = 0
	End Sub
	
	Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		' Timer1 skips its ticks while bolInRWData is set. The flag is cleared only after the
		' message box is dismissed, so polling stays paused until then.
		bolInRWData = True
        Save_Config02()
        MsgBox("Save to " & WinDir & "\8102.ini & 8102MC.ini")
		bolInRWData = False
	End Sub
	
	Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		' The flags are cleared before Close so the handlers stop acting before the Closed handler
		' stops the axis and the threads.
		bolOperate02a = False
		DefInstance.IsInitializing = False
		Me.Close()
		in_move = 0
    End Sub

End Class
