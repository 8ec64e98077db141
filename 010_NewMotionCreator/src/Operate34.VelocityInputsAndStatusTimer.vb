' Keeps the selected axis's motion settings in per-axis arrays indexed by intChoiceAxisNo, fed
' from text boxes, radio buttons and a mode button group, and polls that axis on each timer tick.
' The tick reads the current speed, decodes the I/O status word into coloured lamps, shows any
' pending interrupt, compares command and actual position, and checks whether motion has finished.
' Every handler and the tick return at once unless DefInstance.IsInitializing is True. The tick
' also does nothing unless ChoiceCardType is "PCI-8134". Lamp colours are OLE values: &HFF00 is
' green for a set bit, &HFF is red for a clear bit, and &H0 is black for a disabled input.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate34
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The nine lamp boxes are recoloured only by process_io_status, and Show_Vel is refreshed on
	''' each timer tick.
	''' </summary>
	Public WithEvents IO_Status_PSD As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MSD As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ORG As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_EZ As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ALM As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_SVON As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_RDY As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ERC As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_INP As System.Windows.Forms.PictureBox
	Public WithEvents Show_Vel As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Acts only on the event where the button becomes checked, so the unchecking event of the
    ''' other curve button does nothing. Curve_Mode 1 enables the S-curve acceleration and
    ''' deceleration fields.
    ''' </summary>
    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo) = 1
            S_Decel_Label.Enabled = True
            S_Accel_Label.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets Curve_Mode back to 0 and greys out the S-curve fields, so values typed there stay
    ''' stored but cannot be edited.
    ''' </summary>
    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo) = 0
            S_Decel_Label.Enabled = False
            S_Accel_Label.Enabled = False
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is stored into User_define_pos by implicit conversion, which Option Strict Off
    ''' allows. Any other text is replaced with the last stored value. Because that replacement
    ''' fires TextChanged again with numeric text, the stored value is kept unchanged. For example,
    ''' typing "12a" after 12 restores "12".
    ''' </summary>
    Private Sub Set_Position_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Set_Position_1.Text) Then
            User_define_pos = Set_Position_1.Text
        Else
            Set_Position_1.Text = Format(User_define_pos)
        End If
    End Sub


    ''' <summary>
    ''' KeyAscii is 0 only for the null character, so that key alone is swallowed and every other
    ''' key reaches the box.
    ''' </summary>
    Private Sub Set_Position_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Set_Position_1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The accepted range is -134217728 to 134217727, which is -2^27 to 2^27-1. The check uses the
    ''' value last accepted by Set_Position_1_TextChanged, not the text currently in the box.
    ''' </summary>
    Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
        If User_define_pos > 134217727 Or User_define_pos < -134217728 Then
            MsgBox("Value Not InRange (134217728~134217727)")
        Else
            Call set_position(intChoiceAxisNo, User_define_pos)
        End If
    End Sub


    ''' <summary>
    ''' Follows the same accept-or-revert pattern as Set_Position_1, but writes only the selected
    ''' axis's entry, so each axis keeps its own start velocity.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Start_Velocity.Text) Then
            MP_Start_vel(intChoiceAxisNo) = Start_Velocity.Text
        Else
            Start_Velocity.Text = Format(MP_Start_vel(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' Swallows only the null character.
    ''' </summary>
    Private Sub Start_Velocity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Start_Velocity.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Stores the maximum velocity per axis. The manual-mode branch of DBoolean1_ButtonClick passes
    ''' this value to manu_move.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Maximum_Velocity.Text) Then
            MP_Max_vel(intChoiceAxisNo) = Maximum_Velocity.Text
        Else
            Maximum_Velocity.Text = Format(MP_Max_vel(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Maximum_Velocity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Maximum_Velocity.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Stores the acceleration per axis with the accept-or-revert pattern. Non-numeric text shows
    ''' the previous value again.
    ''' </summary>
    Private Sub Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Acceleration.Text) Then
            MP_Acceleration(intChoiceAxisNo) = Acceleration.Text
        Else
            Acceleration.Text = Format(MP_Acceleration(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Acceleration_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Acceleration.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Stores the deceleration per axis. Display_INT_Status later passes its absolute value to
    ''' v_stop, so a negative entry still stops with a positive rate.
    ''' </summary>
    Private Sub Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Deceleration.Text) Then
            MP_Deceleration(intChoiceAxisNo) = Deceleration.Text
        Else
            Deceleration.Text = Format(MP_Deceleration(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Deceleration_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Deceleration.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' S-curve acceleration is stored even while the field is disabled in T-curve mode, because the
    ''' value is kept per axis.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(S_Acceleration.Text) Then
            MP_S_Acceleration(intChoiceAxisNo) = S_Acceleration.Text
        Else
            S_Acceleration.Text = Format(MP_S_Acceleration(intChoiceAxisNo))
        End If
    End Sub

    Private Sub S_Acceleration_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles S_Acceleration.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' S-curve deceleration uses the same accept-or-revert handling as the other parameters.
    ''' </summary>
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(S_Deceleration.Text) Then
            MP_S_Deceleration(intChoiceAxisNo) = S_Deceleration.Text
        Else
            S_Deceleration.Text = Format(MP_S_Deceleration(intChoiceAxisNo))
        End If
    End Sub

    Private Sub S_Deceleration_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles S_Deceleration.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Stores the move delay per axis. Text that is not a number brings back the stored value.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If IsNumeric(Move_Delay.Text) Then
            MP_Delay(intChoiceAxisNo) = Move_Delay.Text
        Else
            Move_Delay.Text = Format(MP_Delay(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Move_Delay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Move_Delay.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Records the servo-on state for the selected axis before sending 1 to the card. SVON_State
    ''' then matches what was last commanded.
    ''' </summary>
    Private Sub SVON_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SVON_High.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If (eventSender.Checked) Then
            SVON_State(intChoiceAxisNo) = 1
            Call W_8134_Set_SVON(intChoiceAxisNo, 1)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of SVON_High for level 0, again acting only on the event where the button becomes
    ''' checked.
    ''' </summary>
    Private Sub SVON_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SVON_Low.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If (eventSender.Checked) Then
            SVON_State(intChoiceAxisNo) = 0
            Call W_8134_Set_SVON(intChoiceAxisNo, 0)
        End If
    End Sub

    ''' <summary>
    ''' Decodes io_sts by testing each status constant against the remaining value and subtracting
    ''' it when present. This works as bit decoding only if each constant is a single bit and they
    ''' are tested from the largest down, so a higher bit is removed before a lower test runs. For
    ''' example, with only the rdy and svon bits set, INP, ERC and the int tests fail, the RDY test
    ''' subtracts rdy_sts, and then the SVON test still sees svon_sts.
    ''' </summary>
    Private Sub process_io_status(ByVal io_sts As Integer)

        ' When the in-position input is disabled, its bit is still subtracted so it cannot satisfy
        ' a later test, and the lamp is shown black.
        If INP_Enable_340(intChoiceAxisNo) = 1 Then       'added to show the In Position Status LED
            If io_sts >= inp_sts Then
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If
        Else
            If io_sts >= inp_sts Then
                io_sts = io_sts - inp_sts
            End If
            IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If

        If io_sts >= erc_sts Then
            IO_Status_ERC.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - erc_sts
        Else
            IO_Status_ERC.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        ' int_sts has no lamp. Its weight is removed up to twice here so the lower tests see only
        ' the bits below it.
        If io_sts >= int_sts Then
            io_sts = io_sts - int_sts
        End If
        If io_sts >= int_sts Then
            io_sts = io_sts - int_sts
        End If
        If io_sts >= rdy_sts Then
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        If io_sts >= svon_sts Then
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        If io_sts >= alm_switch Then
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        If io_sts >= idx_switch Then
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        If io_sts >= org_limit Then
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        ' With the slow-down inputs disabled, both bits are still stripped and both lamps turn
        ' black, keeping the limit tests below correct.
        If SD_Enable_340(intChoiceAxisNo) = 1 Then
            If io_sts >= nsd_switch Then
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If
            If io_sts >= psd_switch Then
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If
        Else
            If io_sts >= nsd_switch Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
            If io_sts >= psd_switch Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If
        ' The limit inputs are tested last, so they must be the smallest of the constants tested
        ' here.
        If io_sts >= neg_limit Then
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
        If io_sts >= pos_limit Then
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
    End Sub

    ''' <summary>
    ''' Command position is read only in absolute or relative mode; in other modes it counts as 0,
    ''' so the error becomes minus the actual position.
    ''' </summary>
    Private Sub get_motion_status()
        Dim Command_Pos As Double ' added for the motion status textbox
        Dim Act_Pos As Double
        Dim Err_Pos As Double

        If Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE Or Move_Mode(intChoiceAxisNo) = RELATIVE_MODE Then
            Call get_command(intChoiceAxisNo, Command_Pos)
        Else
            Command_Pos = 0
        End If
        Call get_position(intChoiceAxisNo, Act_Pos)

        ' The error is computed from the unrounded command position, and only afterwards are both
        ' values rounded for display.
        Err_Pos = Command_Pos - Act_Pos

        ' Rounds to two decimals by scaling by 100 and converting to Long, whose rounding sends
        ' halves to the even number. For example, 1.2345 gives 123.45, then 123, then 1.23. Values
        ' beyond the Long range make CLng throw.
        Err_Pos = Err_Pos * 100
        Dim tempLong As Long
        tempLong = CLng(Err_Pos)
        Err_Pos = tempLong
        Err_Pos = Err_Pos / 100

        Command_Pos = Command_Pos * 100
        tempLong = CLng(Command_Pos)
        Command_Pos = tempLong
        Command_Pos = Command_Pos / 100

        ' Str puts a leading space before non-negative numbers. The actual position is shown
        ' unrounded.
        Command_Position.Text = Str(Command_Pos)
        Actual_Position.Text = Str(Act_Pos)
        Error_Position.Text = Str(Err_Pos)

        ' Reports "Yes" only when the allowed range and the error have the same sign (zero counts
        ' as either) and |range| >= |error|. For example, range 5 with error 3 gives Yes, range 5
        ' with error -3 gives No, and error 0 gives Yes for any range.
        If ((Pos_Err_Range(intChoiceAxisNo) >= 0) And (Err_Pos >= 0)) Then
            If (System.Math.Abs(Pos_Err_Range(intChoiceAxisNo)) >= System.Math.Abs(Err_Pos)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
                In_Position_Label.Text = "Yes"
            Else
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
                In_Position_Label.Text = "No"
            End If
        ElseIf ((Pos_Err_Range(intChoiceAxisNo) <= 0) And (Err_Pos <= 0)) Then
            If (System.Math.Abs(Pos_Err_Range(intChoiceAxisNo)) >= System.Math.Abs(Err_Pos)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
                In_Position_Label.Text = "Yes"
            Else
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
                In_Position_Label.Text = "No"
            End If
        Else
            If ((Pos_Err_Range(intChoiceAxisNo) >= 0) And (Err_Pos <= 0)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
                In_Position_Label.Text = "No"
            End If
            If ((Pos_Err_Range(intChoiceAxisNo) <= 0) And (Err_Pos >= 0)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
                In_Position_Label.Text = "No"
            End If
        End If


    End Sub
	
	''' <summary>
	''' motion_done returns 0 while the axis is moving. The raw value is stored in Motion_Status and
	''' shown as text.
	''' </summary>
	Private Sub get_axis_status()
		Dim Move_Play_Key As Boolean
        Dim motionDone As Byte

		motionDone = motion_done(intChoiceAxisNo)
        Motion_Status(intChoiceAxisNo) = motionDone
		If motionDone = 0 Then 'is moving
			In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
			In_Motion_Label.Text = "Yes"
		Else
			In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			In_Motion_Label.Text = "No"
			' Once motion has stopped, any pressed play button in DBoolean2 (states 0 and 1) is
			' released and Move_Play is cleared, so the buttons track the end of a move.
			Move_Play_Key = DBoolean2.GetState(1)
			If Move_Play_Key Then
				DBoolean2.SetState(1, 0)
				Move_Play(intChoiceAxisNo) = 0
			End If
			Move_Play_Key = DBoolean2.GetState(0)
			If Move_Play_Key Then
				DBoolean2.SetState(0, 0)
				Move_Play(intChoiceAxisNo) = 0
			End If
		End If
        Motion_Done_Status.Text = Str(motionDone)
    End Sub
	
    ''' <summary>
    ''' Each step draws on the same selected axis, and Display_INT_Status runs before the position
    ''' and motion checks. A stop that Display_INT_Status issues is therefore seen by
    ''' get_axis_status only on a later tick.
    ''' </summary>
    Private Sub Timer_Renamed_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer_Renamed.Tick
        Dim Axis_Vel As Double

        If ChoiceCardType = "PCI-8134" Then       'added to ensure process correct card
            If Not DefInstance.IsInitializing Then Exit Sub
            ' In continuous mode the speed is not read and 0 is shown instead.
            If Move_Mode(intChoiceAxisNo) <> CONTINUOUS_MOVE_MODE Then
                Call B_8134_get_current_speed(intChoiceAxisNo, Axis_Vel)
            Else
                Axis_Vel = 0
            End If
            Show_Vel.Text = Str(Axis_Vel)
            Dim ioStatus As Integer
            ' ioStatus starts at 0, so if get_io_status leaves it unchanged every lamp reads off: red, or
            ' black where disabled.
            ioStatus = 0
            Call get_io_status(intChoiceAxisNo, ioStatus)
            process_io_status(ioStatus)
            Call Display_INT_Status()
            Call get_motion_status()
            Call get_axis_status()
        End If
    End Sub

    ''' <summary>
    ''' INT_occur34 is set outside this file. Clearing it here means each interrupt is shown once.
    ''' The status is read for INT_Axis34, which may differ from the selected axis, but the repeat
    ''' stop always acts on intChoiceAxisNo.
    ''' </summary>
    Private Sub Display_INT_Status()
        Dim int_axis As Integer
        Dim Status As Integer
        If INT_occur34 Then
            Call get_int_status(INT_Axis34, Status)
            ' These are exact equality tests, not bit tests, so a status that combines 16 or
            ' &H800000 with other bits does not stop the repeated absolute move.
            If ((Status = 16) And (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) <> 0)) Then
                ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                Call v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                Play = False
            ElseIf ((Status = &H800000) And (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) <> 0)) Then
                ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                Call v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                Play = False
            End If
            int_axis = INT_Axis34
            Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            Int_Occur_Lab.Text = "Yes"
            ' The status is shown in hex. It is kept in Interrupt_Status and Current_INT_Axis so
            ' Clear_INT can reset that entry.
            Int_Status.Text = " " & Hex(Status)
            INT_occur34 = False
            Interrupt_Status(int_axis) = Status
            Current_INT_Axis = int_axis
        End If
    End Sub

    ''' <summary>
    ''' Clears only the display and the stored status of the axis last recorded by
    ''' Display_INT_Status. It does not touch INT_occur34, so an interrupt still pending is shown
    ''' again on the next tick.
    ''' </summary>
    Private Sub Clear_INT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Clear_INT.Click
        Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
        Int_Occur_Lab.Text = "No"
        Int_Status.Text = " 0"
        Interrupt_Status(Current_INT_Axis) = 0

    End Sub

    ''' <summary>
    ''' States 0 to 4 of DBoolean1 are home, manual, velocity, relative and absolute. A mode is
    ''' chosen only when exactly one is on; any other combination leaves Move_Mode unchanged.
    ''' </summary>
    Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        Dim homeOn As Boolean
		Dim manualOn As Boolean
		Dim velocityOn As Boolean
		Dim relativeOn As Boolean
		Dim absoluteOn As Boolean
		absoluteOn = CBool(DBoolean1.GetState(4))
		relativeOn = CBool(DBoolean1.GetState(3))
		velocityOn = CBool(DBoolean1.GetState(2))
		manualOn = CBool(DBoolean1.GetState(1))
		homeOn = CBool(DBoolean1.GetState(0))
		' Only the absolute and relative modes rename the play keys. The other modes keep whatever
		' captions were set last.
		If (absoluteOn = True) And (relativeOn = False) And (velocityOn = False) And (manualOn = False) And (homeOn = False) Then
            Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE
			Play_Key2.Text = "Move to Position2"
			Play_Key1.Text = "Move to Position1"
		ElseIf (absoluteOn = False) And (relativeOn = True) And (velocityOn = False) And (manualOn = False) And (homeOn = False) Then 
            Move_Mode(intChoiceAxisNo) = RELATIVE_MODE
			Play_Key2.Text = "Backward Move"
			Play_Key1.Text = "Forward Move"
		ElseIf (absoluteOn = False) And (relativeOn = False) And (velocityOn = True) And (manualOn = False) And (homeOn = False) Then 
            Move_Mode(intChoiceAxisNo) = CONTINUOUS_MOVE_MODE
		ElseIf (absoluteOn = False) And (relativeOn = False) And (velocityOn = False) And (manualOn = True) And (homeOn = False) Then 
            ' Manual mode cancels any repeated absolute move and starts manu_move at once with the
            ' axis's maximum velocity, instead of waiting for a play key.
            Move_Mode(intChoiceAxisNo) = MANUAL_MOVE_MODE
            ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0 'add for manual move
            Call manu_move(intChoiceAxisNo, MP_Max_vel(intChoiceAxisNo))
        ElseIf (absoluteOn = False) And (relativeOn = False) And (velocityOn = False) And (manualOn = False) And (homeOn = True) Then 
            Move_Mode(intChoiceAxisNo) = home_move_mode2
        End If
    End Sub

End Class
