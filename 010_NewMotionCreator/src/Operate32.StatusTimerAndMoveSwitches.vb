' Keeps the operation screen for one PCI-8132 axis in step with the card. Text boxes write motion
' parameters into the per-axis arrays, and the servo radio buttons switch servo power. A timer
' tick polls speed, I/O bits, interrupts, positions and the motion-done state into labels and
' lamps. Every per-axis read and write is indexed by the shared intChoiceAxisNo, so changing the
' selected axis redirects all of them at once. The mode keys (DBoolean1) set Move_Mode, which the
' run keys (DBoolean2) use to pick a card start call, and the stop key (DBoolean3) latches
' play_key_s, which blocks run clicks until it is released. Run, stop, interrupt and polling code
' share Play, Move_Play, in_move, switch1/switch2 and ABSOLUTE_Move_Repeat_Mode, and
' get_axis_status releases the run keys once the card reports the axis done.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Convert

Partial Friend Class Operate32
    Inherits System.Windows.Forms.Form
#Region "Vital Sub despcriptions"

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  S_Deceleration_TextChanged <<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Place the Motion Parameter - S Curve Deceleration on the Screen
    '
    '   INPUT   -> Display the S Curve Deceleration
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> MP_S_Deceleration [ ] (global SUB)
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' IsNumeric rejects text that cannot be converted, such as an empty box or letters, so
        ' those cases go to the Else branch instead of throwing in the conversion.
        If VB.IsNumeric(S_Deceleration.Text) Then
            ' The value is stored only for the currently selected axis, so the same box edits a
            ' different array slot after the axis selection changes.
            MP_S_Deceleration(intChoiceAxisNo) = CType(S_Deceleration.Text, Double)
        Else
            ' Restores the last stored value for this axis. Setting Text raises TextChanged again,
            ' and because the formatted number is numeric, that second pass stores the same value
            ' again and does not loop.
            S_Deceleration.Text = VB.Format(MP_S_Deceleration(intChoiceAxisNo), "")
        End If
    End Sub


    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  Move_Delay_TextChanged <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Place the Motion Parameter - Move Delay Time on the Screen
    '
    '   INPUT   -> Display the Move Delay Time
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> MP_Delay [ ] (global SUB)
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Same rule as the S-curve deceleration box: numeric text is stored per axis, and anything
        ' else is replaced by the stored value.
        If VB.IsNumeric(Move_Delay.Text) Then
            MP_Delay(intChoiceAxisNo) = CType(Move_Delay.Text, Double)
        Else
            ' The reverted text re-enters this handler once, passes IsNumeric and rewrites the
            ' unchanged value, which ends the chain.
            Move_Delay.Text = VB.Format(MP_Delay(intChoiceAxisNo), "")
        End If
    End Sub


#End Region

#Region "Secondary Sub despcriptions"
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  SVON_High_CheckedChanged <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Response for the Servo-on command from users 
    '
    '   INPUT   -> Control Servo in Operation Screen
    '              Servo Power Switch : On ---------- Servo-on
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> SVON_State[] (global SUB)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub SVON_High_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SVON_High.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CheckedChanged also fires when this button is unchecked, so testing Checked makes only
        ' the newly selected button of the SVON_High/SVON_Low pair act. The late-bound
        ' eventSender.Checked compiles because Option Strict is Off.
        If eventSender.Checked Then
            ' The screen's per-axis servo record is written first and the card is then told; 1
            ' here means on, matching the 0 written by SVON_Low.
            SVON_State(intChoiceAxisNo) = 1
            Call B_8132_Set_SVON(intChoiceAxisNo, 1)
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<


    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  SVON_Low_CheckedChanged <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Response for the Servo-off command from users 
    '
    '   INPUT   -> Control Servo in Operation Screen
    '              Servo Power Switch : Off ---------- Servo-off
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> SVON_State[] (global SUB)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub SVON_Low_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SVON_Low.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Acts only for the button that became checked, so selecting SVON_High does not also run
        ' this off path when SVON_Low clears.
        If eventSender.Checked Then
            ' Value 0 records servo off for the selected axis before the same card call is made
            ' with 0.
            SVON_State(intChoiceAxisNo) = 0
            Call B_8132_Set_SVON(intChoiceAxisNo, 0)
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    Private Sub process_io_status(ByVal io_sts As Integer)

        ' Decodes the status word by testing it against each flag from inp_sts down to pos_limit
        ' and subtracting the flag when it is present. This works as a bit test only while each
        ' flag value exceeds the sum of all flags tested after it, so the order of the blocks
        ' below must stay as it is. io_sts is ByVal, so the subtraction does not change the
        ' caller's value. Lamps use OLE colours in BGR order: &HFF00 is green for set and &HFF is
        ' red for clear.
        If (INP_Enable_320(intChoiceAxisNo) = 1) Then
            If (io_sts >= inp_sts) Then
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - inp_sts
            Else
                IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If
        Else
            ' With INP checking disabled, the bit is still removed so it cannot be mistaken for a
            ' lower flag, and the lamp is forced black (&H0) whatever the bit says.
            If (io_sts >= inp_sts) Then
                io_sts = io_sts - inp_sts
            End If
            IO_Status_INP.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If

        ' Hypothetically, if erc_sts were 64 and rdy_sts 16 with nothing larger set, io_sts 80
        ' lights ERC, leaves 16, skips the smaller int test, and then lights RDY.
        If (io_sts >= erc_sts) Then
            IO_Status_ERC.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - erc_sts
        Else
            IO_Status_ERC.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        ' int_sts has no lamp on this screen; its bit is only removed so that the following tests
        ' see only the remaining flags.
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If
        If (io_sts >= int_sts) Then
            io_sts = io_sts - int_sts
        End If

        ' Ready, servo-on, alarm, index and origin each follow the same pattern: green and
        ' subtract when set, red when clear.
        If (io_sts >= rdy_sts) Then
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - rdy_sts
        Else
            IO_Status_RDY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= svon_sts) Then
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - svon_sts
        Else
            IO_Status_SVON.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= alm_switch) Then
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - alm_switch
        Else
            IO_Status_ALM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= idx_switch) Then
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - idx_switch
        Else
            IO_Status_EZ.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= org_limit) Then
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - org_limit
        Else
            IO_Status_ORG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        ' The slow-down lamps follow SD_Enable_320 for the selected axis in the same way INP
        ' follows INP_Enable_320.
        If (SD_Enable_320(intChoiceAxisNo) = 1) Then
            If (io_sts >= nsd_switch) Then
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - nsd_switch
            Else
                IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If

            If (io_sts >= psd_switch) Then
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
                io_sts = io_sts - psd_switch
            Else
                IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If
        Else
            ' With slow-down disabled, both bits are still stripped in order, so the limit tests
            ' below stay correct, and both lamps show black.
            If (io_sts >= nsd_switch) Then
                io_sts = io_sts - nsd_switch
            End If
            IO_Status_MSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)

            If (io_sts >= psd_switch) Then
                io_sts = io_sts - psd_switch
            End If
            IO_Status_PSD.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
        End If

        ' The end-limit flags are tested last because they are the smallest values; by this point
        ' all larger flags have been removed.
        If (io_sts >= neg_limit) Then
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - neg_limit
        Else
            IO_Status_MEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If

        If (io_sts >= pos_limit) Then
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            io_sts = io_sts - pos_limit
        Else
            IO_Status_PEL.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
    End Sub

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  get_motion_status <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Refresh the screen to show the Position Information
    '
    '   INPUT   -> call B_8132_get_position DLL  (get Actual Position Data)
    '              call B_8132_get_command  DLL  (get Command Position Data)
    '              Position Error Range -> Pos_Err_Range[]
    '
    '   OUTUT   -> Display Position Information and In Position state on the Screen
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub get_motion_status()
        Dim pos, cmd, error_pos As Double
        Dim rounded_value As Integer
        ' Command position is read only in absolute and relative modes. In every other mode it is
        ' taken as 0, so the error shown is simply the negated actual position.
        If (Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE) Then
            Call B_8132_get_command(intChoiceAxisNo, cmd)
        Else
            cmd = 0
        End If
        ' The actual position is always read from the card, whatever the mode.
        Call B_8132_get_position(intChoiceAxisNo, pos)
        ' Error is command minus actual. For example, cmd 100 and pos 99.876 give about 0.124,
        ' which the next steps turn into 0.12.
        error_pos = cmd - pos
        ' Rounds to two decimals by scaling by 100, applying CInt and dividing back. CInt rounds
        ' halves to even, so 0.125 becomes 0.12 while 0.375 becomes 0.38. A scaled value outside
        ' the Integer range, beyond about ±21,474,836.47, throws an overflow.
        error_pos = error_pos * 100
        rounded_value = CInt(error_pos)
        error_pos = rounded_value
        error_pos = error_pos / 100
        ' The command is rounded to two decimals the same way and with the same range limit; the
        ' actual position is shown unrounded.
        cmd = cmd * 100
        rounded_value = CInt(cmd)
        cmd = rounded_value
        cmd = cmd / 100
        ' Str puts a leading space before non-negative numbers and a minus sign before negative
        ' ones.
        Command_Position.Text = Str(cmd)
        Actual_Position.Text = Str(pos)
        Error_Position.Text = Str(error_pos)

        ' The label shows Yes only when the range and the error share a sign and |error| ≤
        ' |range|. Zero counts as either sign because of the >= and <= tests. For example, range
        ' 0.5 with error 0.3 gives Yes, range 0.5 with error -0.1 gives No, and range 0 with error
        ' 0 gives Yes. Black text means Yes and red (&HFF) means No.
        If (Pos_Err_Range(intChoiceAxisNo) >= 0 And error_pos >= 0) Then
            If (System.Math.Abs(Pos_Err_Range(intChoiceAxisNo)) >= System.Math.Abs(error_pos)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
                In_Position_Label.Text = "Yes"
            Else
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
                In_Position_Label.Text = "No"
            End If
        ElseIf (Pos_Err_Range(intChoiceAxisNo) <= 0 And error_pos <= 0) Then
            If (System.Math.Abs(Pos_Err_Range(intChoiceAxisNo)) >= System.Math.Abs(error_pos)) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
                In_Position_Label.Text = "Yes"
            Else
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
                In_Position_Label.Text = "No"
            End If
        Else
            ' Any mix of signs ends here and always gives No, however small the error is.
            If (Pos_Err_Range(intChoiceAxisNo) >= 0 And error_pos <= 0) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
                In_Position_Label.Text = "No"
            End If
            If (Pos_Err_Range(intChoiceAxisNo) <= 0 And error_pos >= 0) Then
                In_Position_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
                In_Position_Label.Text = "No"
            End If
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  get_axis_status <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Determine the motion is finished or not
    '
    '   INPUT   -> call B_8132_motion_done DLL  (get status from 8132 card)
    '              
    '   OUTUT   -> Display the status on the Operate32 Screen
    '              Motion Status [] (global SUB)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub get_axis_status()
        Dim motionDone As Byte
        Dim runKeyOn As Boolean
        ' A return of 0 is shown as still in motion, and any other value as stopped. The raw byte
        ' is also kept in Motion_Status for the selected axis and shown in Motion_Done_Status.
        motionDone = B_8132_motion_done(intChoiceAxisNo)
        Motion_Status(intChoiceAxisNo) = motionDone
        If motionDone = 0 Then
            In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
            In_Motion_Label.Text = "Yes"
        Else
            In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
            In_Motion_Label.Text = "No"

            ' Once the axis has stopped, each run key still on (index 1 forward, index 0 backward)
            ' is switched off and Move_Play is cleared. A new click is then needed to start
            ' another move.
            runKeyOn = DBoolean2.GetState(1)
            If runKeyOn = True Then
                DBoolean2.SetState(1, 0)
                Move_Play(intChoiceAxisNo) = 0
            End If

            runKeyOn = DBoolean2.GetState(0)
            If runKeyOn = True Then
                DBoolean2.SetState(0, 0)
                Move_Play(intChoiceAxisNo) = 0
            End If

        End If
        Motion_Done_Status.Text = Str(motionDone)
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  Timer_Tick  <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Response for the timer tick event
    '
    '   INPUT   -> Control Refresh time 
    '              Timer Ienabled Property -> true ---------- start timer tick
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> Show Actual Speed on Screen
    '              Call B_8132_get_current_speed DLL (Get Actual Speed Value)
    '              Call B_8132_get_io_status DLL (Get 8132 IO Status)
    '              Call process_io_status Subroutine (convert status to input for show)
    '              Call Display_INT_Status Subroutine (Show Interruption Status)
    '              Call get_motion_status Subroutine (show position information on screen)
    '              Call get_axis_status Subroutine (show if motion is complete on screen)
    '              Call B_8132_DI DLL (show digital input status on screen)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub Timer_Renamed_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer_Renamed.Tick
        ' All polling is skipped unless the selected card type string is exactly "PCI-8132".
        If (ChoiceCardType = "PCI-8132") Then
            Dim ioStatus As Integer
            Dim current_speed As Double
            If Not DefInstance.IsInitializing Then Exit Sub

            ' Speed is read from the card except in continuous mode, where the screen shows 0.
            If (Move_Mode(intChoiceAxisNo) <> CONTINUOUS_MOVE_MODE) Then
                Call B_8132_get_current_speed(intChoiceAxisNo, current_speed)
            Else
                current_speed = 0
            End If

            Show_Vel.Text = Str(current_speed)

            ' ioStatus starts at 0, so process_io_status receives 0 if the call leaves it
            ' unchanged.
            ioStatus = 0
            Call B_8132_get_io_status(intChoiceAxisNo, ioStatus)
            Call process_io_status(ioStatus)

            ' Interrupts are handled before the position and done reads. This way a repeat move
            ' ended by an interrupt gets its stop in the same tick, before get_axis_status checks
            ' the axis.
            Call Display_INT_Status()
            Call get_motion_status()
            Call get_axis_status()

            Dim diStatus As Integer
            ' The digital inputs are read for the whole card (intChoiceCardNo), not for the
            ' selected axis.
            B_8132_DI(intChoiceCardNo, diStatus)
            ' For diStatus within 0..65535 this equals the bitwise inverse of its low 16 bits.
            ' Example: 65534 gives 1.
            DI_B.Value = 65535 - diStatus

        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  Display_INT_Status <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Check if the Interruption shown in screen is the status we need or not
    '
    '   INPUT   -> call B_8132_get_int_status DLL
    '              check interrupt status if it is 8388608 (&H800000) or 16 --- > stop the repeat move
    '
    '   OUTUT   -> Show the Interruption Status on the screen
    '        
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub Display_INT_Status()
        Dim int_axis, int_status As Integer
        ' INT_occur32 is a shared flag. Each time it is set, the event is shown once, because the
        ' flag is cleared further down.
        If (INT_occur32) Then
            ' The status is read for the axis that raised the interrupt (INT_Axis32), which can
            ' differ from the selected axis.
            B_8132_get_int_status(INT_Axis32, int_status)
            ' Status 16 or &H800000 ends an active repeat move on the selected axis. Repeat mode
            ' is cleared, the axis decelerates using |MP_Deceleration|, and Play is reset. Any
            ' other status, or no repeat in progress, is only displayed.
            If (int_status = 16 And (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) <> 0)) Then
                ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                B_8132_v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                Play = False
            ElseIf (int_status = &H800000 And (ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) <> 0)) Then
                ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                B_8132_v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                Play = False
            End If
            int_axis = INT_Axis32
            Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFS)
            Int_Occur_Lab.Text = "Yes"
            ' Hex shows 16 as " 10" and &H800000 as " 800000".
            Me.Int_Status.Text = " " & Hex(int_status)
            INT_occur32 = False
            ' The status is filed under the interrupting axis, and Current_INT_Axis remembers that
            ' axis for Clear_INT_Click.
            Interrupt_Status(int_axis) = int_status
            Current_INT_Axis = int_axis
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  Clear_INT_Click  <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Response for Clear Interruption event 
    '
    '   INPUT   -> Press "CLR" Button on screen
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> Reser the Status and Interrupt_Status[ ] (global SUB)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub Clear_INT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Clear_INT.Click
        ' Clears only the display and the stored status of the last interrupting axis, which may
        ' not be the selected axis. INT_occur32 is not touched, so a pending event is still shown
        ' on the next tick.
        Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
        Int_Occur_Lab.Text = "No"
        Int_Status.Text = " 0"
        Interrupt_Status(Current_INT_Axis) = 0
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    ' 5-Mode Select Key Click Event
    ' A-->Move to Position 1 / Position 2 (absolute) mode
    ' B-->Forward / Backward (relative) mode
    ' C-->Velocity Move mode
    ' D-->Manual Move mode
    ' E-->Home Move mode

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  DBoolean1_ButtonClick  <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Response for the Mode select event
    '
    '   INPUT   -> Click one of the 5-Mode select button
    '              A-->Move to Position 1 / Position 2 (absolute) mode
    '              B-->Forward / Backward (relative) mode
    '              C-->Velocity Move mode
    '              D-->Manual Move mode
    '              E-->Home Move mode
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> Switch mode according the button pressed
    '              Call S_Curve_Enable_Disable Subroutine (based on the play mode set the curve)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        Dim absoluteOn, relativeOn, velocityOn, manualOn, homeOn As Boolean
        ' Reads all five mode keys; index 4 is absolute and index 0 is home.
        absoluteOn = DBoolean1.GetState(4)
        relativeOn = DBoolean1.GetState(3)
        velocityOn = DBoolean1.GetState(2)
        manualOn = DBoolean1.GetState(1)
        homeOn = DBoolean1.GetState(0)

        ' A mode is taken only when exactly one key is on. None or several on falls to the Else,
        ' which disables the speed-profile control and leaves Move_Mode as it was.
        If (absoluteOn = True And relativeOn = False And velocityOn = False And manualOn = False And homeOn = False) Then
            ' The speed-profile control is enabled only in absolute and relative modes.
            CMD_Speed_Profile.Enabled = True
            Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE
            ' S_Curve_Enable_Disable is called after Move_Mode is set, so it sees the new mode.
            Call S_Curve_Enable_Disable()
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
        ElseIf (absoluteOn = False And relativeOn = True And velocityOn = False And manualOn = False And homeOn = False) Then

            CMD_Speed_Profile.Enabled = True
            Move_Mode(intChoiceAxisNo) = RELATIVE_MODE
            Call S_Curve_Enable_Disable()

            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
        ElseIf (absoluteOn = False And relativeOn = False And velocityOn = True And manualOn = False And homeOn = False) Then
            ' Velocity mode leaves the run-key captions from the previous mode unchanged.
            CMD_Speed_Profile.Enabled = False
            Move_Mode(intChoiceAxisNo) = CONTINUOUS_MOVE_MODE
            Call S_Curve_Enable_Disable()

        ElseIf (absoluteOn = False And relativeOn = False And velocityOn = False And manualOn = True And homeOn = False) Then
            CMD_Speed_Profile.Enabled = False
            Move_Mode(intChoiceAxisNo) = MANUAL_MOVE_MODE
            Call S_Curve_Enable_Disable()
            ' Manual mode cancels any repeat and starts the manual move at once with MP_Max_vel.
            ' The run keys later only record direction 0.
            ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0

            Call B_8132_manu_move(intChoiceAxisNo, MP_Max_vel(intChoiceAxisNo))
        ElseIf (absoluteOn = False And relativeOn = False And velocityOn = False And manualOn = False And homeOn = True) Then
            CMD_Speed_Profile.Enabled = False
            ' Home mode uses home_move_mode2, which is the value DBoolean2 matches to start the
            ' home move.
            Move_Mode(intChoiceAxisNo) = home_move_mode2
            Call S_Curve_Enable_Disable()
        Else
            CMD_Speed_Profile.Enabled = False
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE DBoolean2_ButtonClick  <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Move Axis according Mode selected (move start point)
    '
    '   INPUT   -> Click Servo Motor Run Button
    '              Call B_8132_get_command DLL (Based on controlled axis number readback the Command Position)
    '              Call B_8132_get_position DLL (Based on controlled axis number readback the Actual Position)
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> Move the Controlled axis based on the Mode Selected
    '              Set Play flag to initiate the timer tick
    '              Set the speed direction
    '              call B_8132_start_r_move DLL (relative movement with t curve)
    '              call B_8132_start_t_move DLL (relative movement with t curve, different acceleration and deceleration)
    '              call B_8132_start_rs_move DLL (relative movement with s curve)
    '              call B_8132_start_a_move DLL (absolute movement with t curve)
    '              call B_8132_start_s_move DLL (absolute movement with s curve)
    '              call B_8132_start_ta_move DLL (absolute movement with t curve, different acceleration and deceleration)
    '              call B_8132_start_tas_move DLL (absolute movement with s curve, different acceleration and deceleration)
    '              call B_8132_v_move DLL (velocity movement)
    '              call B_8132_home_move DLL (home movement)
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    Private Sub DBoolean2_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        Dim pos, cmd As Double
        Dim forwardOn, backwardOn As Boolean

        ' A nonzero in_move means a repeat is armed or running, so the click is refused.
        ' Velocity32's TopMost is dropped around MsgBox so the message can appear above it, and
        ' then restored.
        If (in_move <> 0) Then
            Velocity32.DefInstance.TopMost = False
            MsgBox("In repreat mode moving")
            Velocity32.DefInstance.TopMost = True
            Exit Sub
        End If

        ' While the stop key is latched on (play_key_s), run clicks do nothing until DBoolean3 is
        ' switched off again.
        If (play_key_s = True) Then
            Exit Sub
        End If

        ' Index 1 is forward and index 0 is backward. Both on or both off starts nothing and
        ' leaves Play and Move_Play unchanged.
        forwardOn = DBoolean2.GetState(1)
        backwardOn = DBoolean2.GetState(0)

        If (forwardOn = True And backwardOn = False) Then
            ' Move_Play 1 marks a forward run; get_axis_status resets it to 0 once the axis
            ' reports done.
            Move_Play(intChoiceAxisNo) = 1
            Select Case Move_Mode(intChoiceAxisNo)
                Case ABSOLUTE_MODE
                    ' Repeat_Mode 0 means a single move; any other value only arms the repeat
                    ' flags in the Else branch.
                    If (Repeat_Mode(intChoiceAxisNo) = 0) Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        ' Curve_Mode 0 selects the T-curve calls, and any other value the S-curve
                        ' calls. The symmetric call is used only when the signed acceleration and
                        ' deceleration are equal. For example, 5000 and -5000 are unequal, so
                        ' start_ta_move is called and receives 5000 and 5000 after Abs.
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                Call B_8132_start_a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))

                                ' Direction comes from comparing the command and actual positions
                                ' right after the start call; equal values give -1.
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call B_8132_start_ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else
                            ' The symmetric S-curve call also needs the S-acceleration and
                            ' S-deceleration to match. Otherwise start_tas_move receives all four
                            ' magnitudes.
                            If ((MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo)) And (MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo))) Then
                                Call B_8132_start_s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))

                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call B_8132_start_tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        End If
                    Else
                        ' Repeat is only armed here. ABSOLUTE_Move_Repeat_Mode 1 marks a forward
                        ' start, switch1/switch2 are cleared, and in_move is set, which blocks
                        ' further run clicks until the stop key clears it. No card command is
                        ' issued in this branch.
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
                Case RELATIVE_MODE
                    If (Repeat_Mode(intChoiceAxisNo) = 0) Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                ' Forward uses OM_Distance as stored (×1), and direction follows
                                ' its sign, so a distance of 0 gives -1.
                                Call B_8132_start_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                If (OM_Distance(intChoiceAxisNo) > 0) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call B_8132_start_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                If (OM_Distance(intChoiceAxisNo) > 0) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If

                        Else
                            ' The relative S-curve path has a single call with no separate
                            ' deceleration, so MP_Deceleration and the S-deceleration are not used
                            ' here.
                            Call B_8132_start_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            If (OM_Distance(intChoiceAxisNo) > 0) Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        ' This arms a forward relative repeat with the same flags as the absolute
                        ' repeat branch; no move starts from this handler.
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
                Case CONTINUOUS_MOVE_MODE
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    ' Velocity mode passes positive start and maximum velocities for forward, and
                    ' direction is always 1.
                    Call B_8132_v_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo) * 1, MP_Max_vel(intChoiceAxisNo) * 1, System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                    move_direction(intChoiceAxisNo) = 1
                Case MANUAL_MOVE_MODE
                    ' The manual move was already started by DBoolean1; here only direction 0 is
                    ' recorded.
                    move_direction(intChoiceAxisNo) = 0
                Case home_move_mode2
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    ' The home move takes the same arguments from both run keys. Direction follows
                    ' the sign of MP_Max_vel, not the key pressed.
                    Call B_8132_home_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                    If (MP_Max_vel(intChoiceAxisNo) > 0) Then
                        move_direction(intChoiceAxisNo) = 1
                    Else
                        move_direction(intChoiceAxisNo) = -1
                    End If
            End Select
            ' Play is set after every mode, including manual and an armed repeat, and also when
            ' Move_Mode matches no case.
            Play = True
        ElseIf (forwardOn = False And backwardOn = True) Then
            ' Move_Play 2 marks a backward run; the Position2 target and the negated distances
            ' below are chosen from it.
            Move_Play(intChoiceAxisNo) = 2
            Select Case Move_Mode(intChoiceAxisNo)
                Case ABSOLUTE_MODE
                    If (Repeat_Mode(intChoiceAxisNo) = 0) Then

                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0

                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                ' Backward absolute moves go to OM_Position2 and use the same
                                ' curve and symmetry selection as the forward branch.
                                Call B_8132_start_a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call B_8132_start_ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)
                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else
                            If ((MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo)) And (MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo))) Then
                                Call B_8132_start_s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)

                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call B_8132_start_tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                Call B_8132_get_command(intChoiceAxisNo, cmd)
                                Call B_8132_get_position(intChoiceAxisNo, pos)

                                If (cmd > pos) Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        End If
                    Else
                        ' ABSOLUTE_Move_Repeat_Mode 2 marks a repeat started backward; the flags
                        ' are reset exactly as in the forward branch.
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
                Case RELATIVE_MODE
                    If (Repeat_Mode(intChoiceAxisNo) = 0) Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then

                                ' Backward negates the distance. For example, OM_Distance 1000
                                ' moves -1000 with direction -1, while a stored -1000 moves +1000
                                ' with direction 1.
                                Call B_8132_start_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                If (OM_Distance(intChoiceAxisNo) > 0) Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            Else
                                Call B_8132_start_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                If (OM_Distance(intChoiceAxisNo) > 0) Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            End If
                        Else
                            Call B_8132_start_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * -1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)), System.Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            If (OM_Distance(intChoiceAxisNo) > 0) Then
                                move_direction(intChoiceAxisNo) = -1
                            Else
                                move_direction(intChoiceAxisNo) = 1
                            End If
                        End If
                    Else
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
                Case CONTINUOUS_MOVE_MODE
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    ' Both velocities are negated for backward, and direction is always -1.
                    Call B_8132_v_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo) * -1, MP_Max_vel(intChoiceAxisNo) * -1, System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                    move_direction(intChoiceAxisNo) = -1
                Case MANUAL_MOVE_MODE
                    move_direction(intChoiceAxisNo) = 0
                Case home_move_mode2
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    ' The call is identical to the forward home branch, so the backward key does
                    ' not reverse the home search.
                    Call B_8132_home_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), System.Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                    If (MP_Max_vel(intChoiceAxisNo) > 0) Then
                        move_direction(intChoiceAxisNo) = 1
                    Else
                        move_direction(intChoiceAxisNo) = -1
                    End If
            End Select
            Play = True
        End If
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE  End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE DBoolean3_ButtonClick  <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    '
    '   FUNCTION: Stop the motion if users pressed the emergence stop button
    '
    '   INPUT   -> Press Servo Motor Stop Button
    '              Call B_8132_v_stop DLL (Based on controlled axis number Stop the motion)
    '       eventSender  System.Object    
    '       eventArgs*   System.EventArgs 
    '
    '   OUTUT   -> Stop the motion
    '              Reset play flag to stop the timer tick
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private Sub DBoolean3_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick

        ' The stop key's state becomes the play_key_s latch that DBoolean2 checks. in_move is
        ' cleared on every click, press or release, so an armed repeat no longer blocks the run
        ' keys.
        play_key_s = DBoolean3.GetState(0)
        in_move = 0
        If (play_key_s = True) Then
            ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
            ' The stop uses a fixed 0.1 here, unlike the interrupt stop, which passes
            ' |MP_Deceleration|; repeat mode and Play are cleared only on the press.
            Call B_8132_v_stop(intChoiceAxisNo, 0.1)
            Play = False
        End If
        ' switch1 and switch2 are cleared on every stop-key click, the same reset that is done
        ' when a repeat is armed.
        switch1 = False
        switch2 = False
    End Sub
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> SUBROUTINE End <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

#End Region
End Class
