' Keeps the four-axis motion panel in step with a PCI-8158 card and with the per-axis parameter
' arrays. On each tick, Timer1 polls I/O bits, speed and position for the four chosen axes
' (intChoiceAxisNo1 to 4). It shows them in lamps, text boxes and a chart, and re-enables an
' axis's controls once a non-repeating move has finished. DisplayData copies the stored arrays,
' indexed by the chosen axis numbers, into the parameter fields and captions. The TextChanged
' handlers copy edited fields back into those arrays after a numeric check. Both directions share
' para_flag and the axis choices, and the tick is guarded by timer1go and bolInRWData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports AxADUILib
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports AxDBGRAPHLib

Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form

#Region "SimpleMotionControl"

    ''' <summary>
    ''' Polls the card for all four chosen axes and refreshes lamps, speed boxes, chart and position
    ''' boxes, in that order, then unlocks controls for axes whose single move has ended.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        Dim ioStatus, motionstatus As Integer
        Dim feedbackPos As Integer
        Dim dSpeed As Double

        ' Any runtime error jumps to errhandle, which only clears timer1go, so one failed read
        ' abandons the rest of this tick without a message.
        On Error GoTo errhandle

        ' Runs only when the selected card string is "PCI-8158". Any other card type leaves the
        ' display untouched on every tick.
        If ChoiceCardType = "PCI-8158" Then
            ' The tick proceeds only while IsInitializing is True; when it is False the handler
            ' returns at once.
            If DefInstance.IsInitializing = False Then Exit Sub
            ' While bolInRWData is True the whole poll is skipped, so card reads here do not run
            ' alongside that other data exchange.
            If bolInRWData = False Then
                ' timer1go guards against overlapping ticks: it is set before any card call and
                ' cleared at the end or in errhandle, and a tick that finds it set does nothing.
                If timer1go = False Then
                    timer1go = True

                    ' Bit n of ioStatus goes to lamp index 14 - n, so the order is reversed.
                    ' For example, a status of 5 (bits 0 and 2) lights indices 14 and 12. Only
                    ' bits 0 to 14 are shown. Each call passes the masked value, which is either 0
                    ' or that bit's weight, not 0 or 1.
                    B_8158_get_io_status(intChoiceAxisNo1, ioStatus)
                    DBoolean5.SetState(14, 1 And ioStatus)
                    DBoolean5.SetState(13, 2 And ioStatus)
                    DBoolean5.SetState(12, 4 And ioStatus)
                    DBoolean5.SetState(11, 8 And ioStatus)
                    DBoolean5.SetState(10, 16 And ioStatus)
                    DBoolean5.SetState(9, 32 And ioStatus)
                    DBoolean5.SetState(8, 64 And ioStatus)
                    DBoolean5.SetState(7, 128 And ioStatus)
                    DBoolean5.SetState(6, 256 And ioStatus)
                    DBoolean5.SetState(5, 512 And ioStatus)
                    DBoolean5.SetState(4, 1024 And ioStatus)
                    DBoolean5.SetState(3, 2048 And ioStatus)
                    DBoolean5.SetState(2, 4096 And ioStatus)
                    DBoolean5.SetState(1, 8192 And ioStatus)
                    DBoolean5.SetState(0, 16384 And ioStatus)

                    ' Axes 2, 3 and 4 use the same reversed bit-to-lamp mapping as axis 1, into
                    ' DBoolean8, DBoolean9 and DBoolean10. ioStatus is reused, so each call
                    ' overwrites the previous axis's bits.
                    B_8158_get_io_status(intChoiceAxisNo2, ioStatus)
                    DBoolean8.SetState(14, 1 And ioStatus)
                    DBoolean8.SetState(13, 2 And ioStatus)
                    DBoolean8.SetState(12, 4 And ioStatus)
                    DBoolean8.SetState(11, 8 And ioStatus)
                    DBoolean8.SetState(10, 16 And ioStatus)
                    DBoolean8.SetState(9, 32 And ioStatus)
                    DBoolean8.SetState(8, 64 And ioStatus)
                    DBoolean8.SetState(7, 128 And ioStatus)
                    DBoolean8.SetState(6, 256 And ioStatus)
                    DBoolean8.SetState(5, 512 And ioStatus)
                    DBoolean8.SetState(4, 1024 And ioStatus)
                    DBoolean8.SetState(3, 2048 And ioStatus)
                    DBoolean8.SetState(2, 4096 And ioStatus)
                    DBoolean8.SetState(1, 8192 And ioStatus)
                    DBoolean8.SetState(0, 16384 And ioStatus)

                    B_8158_get_io_status(intChoiceAxisNo3, ioStatus)
                    DBoolean9.SetState(14, 1 And ioStatus)
                    DBoolean9.SetState(13, 2 And ioStatus)
                    DBoolean9.SetState(12, 4 And ioStatus)
                    DBoolean9.SetState(11, 8 And ioStatus)
                    DBoolean9.SetState(10, 16 And ioStatus)
                    DBoolean9.SetState(9, 32 And ioStatus)
                    DBoolean9.SetState(8, 64 And ioStatus)
                    DBoolean9.SetState(7, 128 And ioStatus)
                    DBoolean9.SetState(6, 256 And ioStatus)
                    DBoolean9.SetState(5, 512 And ioStatus)
                    DBoolean9.SetState(4, 1024 And ioStatus)
                    DBoolean9.SetState(3, 2048 And ioStatus)
                    DBoolean9.SetState(2, 4096 And ioStatus)
                    DBoolean9.SetState(1, 8192 And ioStatus)
                    DBoolean9.SetState(0, 16384 And ioStatus)

                    B_8158_get_io_status(intChoiceAxisNo4, ioStatus)
                    DBoolean10.SetState(14, 1 And ioStatus)
                    DBoolean10.SetState(13, 2 And ioStatus)
                    DBoolean10.SetState(12, 4 And ioStatus)
                    DBoolean10.SetState(11, 8 And ioStatus)
                    DBoolean10.SetState(10, 16 And ioStatus)
                    DBoolean10.SetState(9, 32 And ioStatus)
                    DBoolean10.SetState(8, 64 And ioStatus)
                    DBoolean10.SetState(7, 128 And ioStatus)
                    DBoolean10.SetState(6, 256 And ioStatus)
                    DBoolean10.SetState(5, 512 And ioStatus)
                    DBoolean10.SetState(4, 1024 And ioStatus)
                    DBoolean10.SetState(3, 2048 And ioStatus)
                    DBoolean10.SetState(2, 4096 And ioStatus)
                    DBoolean10.SetState(1, 8192 And ioStatus)
                    DBoolean10.SetState(0, 16384 And ioStatus)

                    ' dSpeed is reused for all four axes and is read straight into the array slot
                    ' below, so each slot holds only its own axis's reading.
                    B_8158_get_current_speed(intChoiceAxisNo1, dSpeed)

                    ' Multiplying by the axis's move_direction entry signs the speed. For example,
                    ' if the card reports 1500 and move_direction holds -1, the box and chart show
                    ' -1500.
                    velcityarray(0) = dSpeed * move_direction(intChoiceAxisNo1)
                    ' CStr gives no leading space for positive values, unlike the Str calls used
                    ' for the position boxes.
                    Show_Vel_1.Text = CStr(velcityarray(0))

                    B_8158_get_current_speed(intChoiceAxisNo2, dSpeed)
                    velcityarray(1) = dSpeed * move_direction(intChoiceAxisNo2)
                    Show_Vel_2.Text = CStr(velcityarray(1))

                    B_8158_get_current_speed(intChoiceAxisNo3, dSpeed)
                    velcityarray(2) = dSpeed * move_direction(intChoiceAxisNo3)
                    Show_Vel_3.Text = CStr(velcityarray(2))

                    B_8158_get_current_speed(intChoiceAxisNo4, dSpeed)
                    velcityarray(3) = dSpeed * move_direction(intChoiceAxisNo4)
                    Show_Vel_4.Text = CStr(velcityarray(3))

                    ' Plots all four entries of velcityarray in one call, so the array must be
                    ' filled for every axis before this line.
                    Call DChart1.PlotCharts(velcityarray, 4)

                    ' Str puts a leading space before non-negative numbers, so a position of 250
                    ' shows as " 250" and -250 shows as "-250".
                    B_8158_get_position(intChoiceAxisNo1, feedbackPos)
                    Command_Position_1.Text = Str(feedbackPos)

                    B_8158_get_position(intChoiceAxisNo2, feedbackPos)
                    Command_Position_2.Text = Str(feedbackPos)

                    B_8158_get_position(intChoiceAxisNo3, feedbackPos)
                    Command_Position_3.Text = Str(feedbackPos)

                    B_8158_get_position(intChoiceAxisNo4, feedbackPos)
                    Command_Position_4.Text = Str(feedbackPos)

                    ' Unlocking happens only when repeat mode is off. A motion_done value of 0, or
                    ' of 16 to 21 inclusive, counts as finished. In VB, And binds tighter than Or,
                    ' which gives the same grouping as the parentheses suggest.
                    If Repeat_Mode_OFF_1.Checked = True Then
                        motionstatus = B_8158_motion_done(intChoiceAxisNo1)
                        If (motionstatus = 0) Or (motionstatus >= 16) And (motionstatus <= 21) Then
                            ' Checking that Frame6 is still disabled means the buttons are
                            ' switched on once per finished move, not on every tick. Save_Config
                            ' and Close_Renamed are shared by all four axes, so any finished axis
                            ' enables them.
                            If Frame6.Enabled = False Then
                                Next_Card_1.Enabled = True
                                Next_Axis_1.Enabled = True
                                Frame6.Enabled = True
                                cmd_GO_UP_1.Enabled = True
                                cmd_GO_DOWN_1.Enabled = True
                                Save_Config.Enabled = True
                                Close_Renamed.Enabled = True
                            End If
                        End If
                    End If

                    ' Axes 2, 3 and 4 repeat the axis 1 check with their own frame and buttons,
                    ' and each again enables the shared Save_Config and Close_Renamed.
                    If Repeat_Mode_OFF_2.Checked = True Then
                        motionstatus = B_8158_motion_done(intChoiceAxisNo2)
                        If (motionstatus = 0) Or (motionstatus >= 16) And (motionstatus <= 21) Then
                            If Frame8.Enabled = False Then
                                Next_Card_2.Enabled = True
                                Next_Axis_2.Enabled = True
                                Frame8.Enabled = True
                                cmd_GO_UP_2.Enabled = True
                                cmd_GO_DOWN_2.Enabled = True
                                Save_Config.Enabled = True
                                Close_Renamed.Enabled = True
                            End If
                        End If
                    End If

                    If Repeat_Mode_OFF_3.Checked = True Then
                        motionstatus = B_8158_motion_done(intChoiceAxisNo3)
                        If (motionstatus = 0) Or (motionstatus >= 16) And (motionstatus <= 21) Then
                            If Frame10.Enabled = False Then
                                Next_Card_3.Enabled = True
                                Next_Axis_3.Enabled = True
                                Frame10.Enabled = True
                                cmd_GO_UP_3.Enabled = True
                                cmd_GO_DOWN_3.Enabled = True
                                Save_Config.Enabled = True
                                Close_Renamed.Enabled = True
                            End If
                        End If
                    End If

                    If Repeat_Mode_OFF_4.Checked = True Then
                        motionstatus = B_8158_motion_done(intChoiceAxisNo4)
                        If (motionstatus = 0) Or (motionstatus >= 16) And (motionstatus <= 21) Then
                            If Frame12.Enabled = False Then
                                Next_Card_4.Enabled = True
                                Next_Axis_4.Enabled = True
                                Frame12.Enabled = True
                                cmd_GO_UP_4.Enabled = True
                                cmd_GO_DOWN_4.Enabled = True
                                Save_Config.Enabled = True
                                Close_Renamed.Enabled = True
                            End If
                        End If
                    End If
                    ' Cleared only on the normal path. The error path clears it at errhandle, so a
                    ' failure never leaves the timer locked out.
                    timer1go = False

                End If
            End If
        End If
        Exit Sub

' Clearing the flag here lets the next tick poll again after a card call or display update raised
' an error.
errhandle:
        timer1go = False

    End Sub


    ''' <summary>
    ''' Pushes the stored parameters of the four chosen axes into the form and relabels frames and
    ''' buttons with the current card and axis numbers. Setting each Text raises that box's
    ''' TextChanged handler, which can write the value back unless para_flag is 1.
    ''' </summary>
    Private Sub DisplayData()

        'Use the Sub DisplayData to show the parameters of axis1~4.
        'Axis1
        Repeat_Mode_ON_1.Checked = CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))
        Repeat_Mode_OFF_1.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo1))

        ' A nonzero profile checks the S-curve option and 0 checks the T-curve option, which
        ' matches the enable rule for the S fields further down.
        Vel_S_Curve_1.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo1))
        Vel_T_Curve_1.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo1))

        'panduan servo on edge
        grp_SVON_logic_A_1.Checked = CBool(SVON_logic(intChoiceAxisNo1))
        grp_SVON_logic_A_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo1))

        ' Str output carries a leading space for non-negative values; IsNumeric still accepts it
        ' when the TextChanged handlers re-read it.
        Distance1.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo1))

        Position1_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo1))

        Position1_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo1))

        Start_Velocity_1.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo1))
        S_Acceleration_1.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo1))

        ' The stored delay is divided by 1000 for display, so a stored 2500 appears as " 2.5".
        Move_Delay_1.Text = Str(Single_axis_move_delay(intChoiceAxisNo1) / 1000)


        ' With profile 0 (T-curve) the S acceleration and deceleration boxes are greyed out; any
        ' other profile value enables them.
        If Single_axis_move_profile(intChoiceAxisNo1) = 0 Then
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If

        'Axis2
        Repeat_Mode_ON_2.Checked = CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))
        Repeat_Mode_OFF_2.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo2))

        Vel_S_Curve_2.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo2))
        Vel_T_Curve_2.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo2))

        'panduan servo on edge
        grp_SVON_logic_B_1.Checked = CBool(SVON_logic(intChoiceAxisNo2))
        grp_SVON_logic_B_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo2))


        Distance2.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo2))

        Position2_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo2))

        Position2_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo2))


        Start_Velocity_2.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo2))
        Maximum_Velocity_2.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo2))
        T_Acceleration_2.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo2))
        T_Deceleration_2.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo2))
        S_Acceleration_2.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo2))
        S_Deceleration_2.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo2))

        Move_Delay_2.Text = Str(Single_axis_move_delay(intChoiceAxisNo2) / 1000)


        If Single_axis_move_profile(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If

        'Axis3
        Repeat_Mode_ON_3.Checked = CBool(Single_axis_move_repeat_mode(intChoiceAxisNo3))
        Repeat_Mode_OFF_3.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo3))

        Vel_S_Curve_3.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo3))
        Vel_T_Curve_3.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo3))

        'panduan servo on edge
        grp_SVON_logic_C_1.Checked = CBool(SVON_logic(intChoiceAxisNo3))
        grp_SVON_logic_C_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo3))

        Distance3.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo3))

        Position3_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo3))

        Position3_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo3))


        Start_Velocity_3.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo3))
        Maximum_Velocity_3.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo3))
        T_Acceleration_3.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo3))
        T_Deceleration_3.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo3))
        S_Acceleration_3.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo3))
        S_Deceleration_3.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo3))

        Move_Delay_3.Text = Str(Single_axis_move_delay(intChoiceAxisNo3) / 1000)


        If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
            S_Acceleration_3.Enabled = False
            S_Deceleration_3.Enabled = False
        Else
            S_Acceleration_3.Enabled = True
            S_Deceleration_3.Enabled = True
        End If

        'Axis4
        Repeat_Mode_ON_4.Checked = CBool(Single_axis_move_repeat_mode(intChoiceAxisNo4))
        Repeat_Mode_OFF_4.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo4))

        Vel_S_Curve_4.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo4))
        Vel_T_Curve_4.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo4))

        'panduan servo on edge
        grp_SVON_logic_D_1.Checked = CBool(SVON_logic(intChoiceAxisNo4))
        grp_SVON_logic_D_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo4))

        Distance4.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo4))

        Position4_1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo4))

        Position4_2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo4))


        Start_Velocity_4.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo4))
        Maximum_Velocity_4.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo4))
        T_Acceleration_4.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo4))
        T_Deceleration_4.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo4))
        S_Acceleration_4.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo4))
        S_Deceleration_4.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo4))

        Move_Delay_4.Text = Str(Single_axis_move_delay(intChoiceAxisNo4) / 1000)


        If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
            S_Acceleration_4.Enabled = False
            S_Deceleration_4.Enabled = False
        Else
            S_Acceleration_4.Enabled = True
            S_Deceleration_4.Enabled = True
        End If

        ' Frame captions combine card and axis numbers, for example card 0 axis 3 gives "Card 0
        ' Axis 3".
        Frame6.Text = "Card " & intChoiceCardNo1 & " Axis " & intChoiceAxisNo1
        Frame8.Text = "Card " & intChoiceCardNo2 & " Axis " & intChoiceAxisNo2
        Frame10.Text = "Card " & intChoiceCardNo3 & " Axis " & intChoiceAxisNo3
        Frame12.Text = "Card " & intChoiceCardNo4 & " Axis " & intChoiceAxisNo4

        'Set the title name of reset_function page
        Button1.Text = "Axis" & intChoiceAxisNo1 & " Reset"
        Button2.Text = "Axis" & intChoiceAxisNo2 & " Reset"
        Button3.Text = "Axis" & intChoiceAxisNo3 & " Reset"
        Button4.Text = "Axis" & intChoiceAxisNo4 & " Reset"

        Label20.Text = "Axis " & intChoiceAxisNo1 & ":"
        Label21.Text = "Axis " & intChoiceAxisNo2 & ":"
        Label110.Text = "Axis " & intChoiceAxisNo3 & ":"
        Label112.Text = "Axis " & intChoiceAxisNo4 & ":"

        'Set the title name of homerun page
        Frame9.Text = "Axis " & intChoiceAxisNo1
        Frame2.Text = "Axis " & intChoiceAxisNo2
        Frame4.Text = "Axis " & intChoiceAxisNo3
        Frame5.Text = "Axis " & intChoiceAxisNo4

    End Sub

    'UPGRADE_WARNING: Event Start_Velocity_1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged

        ' Start velocity edits for axis 1 are written to Single_axis_move_speed_min. The handler
        ' continues only while IsInitializing is True.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle


        ' When para_flag is 1 the edit is left in the box and not stored.
        If para_flag = 1 Then Exit Sub

        ' Text that is not numeric, including an empty box, is replaced at once by the stored
        ' value. That assignment raises this handler again, and the restored text then passes and
        ' is stored unchanged.
        If IsNumeric(Start_Velocity_1.Text) = True Then
            ' Under Option Strict Off the string is converted implicitly to the array's element
            ' type. If that conversion fails, control goes to errhandle.
            Single_axis_move_speed_min(intChoiceAxisNo1) = Start_Velocity_1.Text
        Else
            Start_Velocity_1.Text = Single_axis_move_speed_min(intChoiceAxisNo1)
        End If

        Exit Sub

errhandle:
        ' Any error in the handler, including a failed conversion, produces this same message, and
        ' the array keeps its previous value.
        MsgBox("Float Number required ")
        Exit Sub

    End Sub


    'UPGRADE_WARNING: Event Maximum_Velocity_1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged

        ' Stores the axis 1 maximum velocity and then rescales the chart with the largest maximum
        ' among the four axes.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle

        If para_flag = 1 Then Exit Sub

        If IsNumeric(Maximum_Velocity_1.Text) = True Then
            Single_axis_move_speed_max(intChoiceAxisNo1) = Maximum_Velocity_1.Text
        Else
            Maximum_Velocity_1.Text = Single_axis_move_speed_max(intChoiceAxisNo1)
        End If


        ' The first axis whose box is greater than or equal to all three others wins, so ties go
        ' to the lower-numbered axis. For example, 100, 300, 200, 300 selects axis 2. If any of
        ' the four boxes cannot be converted by CDbl, control goes to errhandle.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And _
        CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And _
        CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then

            ' The chosen axis's stored array value is passed to DChartMaxMin, not the box text
            ' that won the comparison.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))

        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And _
            CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And _
            CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then

            ' Axis 2 is reached only when axis 1 is not the largest, or ties with nothing larger.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And _
            CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And _
            CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then

            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            ' Reached when none of axes 1 to 3 is at least as large as all the others, so axis 4
            ' holds the strict maximum.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If

        Exit Sub

errhandle:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub

    'UPGRADE_WARNING: Event Distance21.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Carries no Handles clause, and after its guards it exits without storing anything.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle

        If para_flag = 1 Then Exit Sub

        Exit Sub

errhandle:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub

    'UPGRADE_WARNING: Event T_Deceleration_1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged

        ' Same validate-or-restore pattern as start velocity, writing the axis 1 deceleration time
        ' into Single_axis_move_time_dec.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Deceleration_1.Text) = True Then
            Single_axis_move_time_dec(intChoiceAxisNo1) = T_Deceleration_1.Text
        Else
            T_Deceleration_1.Text = Single_axis_move_time_dec(intChoiceAxisNo1)
        End If

        Exit Sub

errhandle:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub


    'UPGRADE_WARNING: Event T_Acceleration_1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged

        ' Same pattern for the axis 1 acceleration time. A non-numeric edit is replaced by the
        ' value in Single_axis_move_time_acc.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle

        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Acceleration_1.Text) = True Then
            Single_axis_move_time_acc(intChoiceAxisNo1) = T_Acceleration_1.Text
        Else
            T_Acceleration_1.Text = Single_axis_move_time_acc(intChoiceAxisNo1)
        End If

        Exit Sub

errhandle:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub
    'UPGRADE_WARNING: Event Start_Velocity_2.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged

        ' Axis 2 counterpart of the start velocity handler, indexing Single_axis_move_speed_min by
        ' intChoiceAxisNo2.
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo errhandle


        If para_flag = 1 Then Exit Sub

        ' As with axis 1, an empty or non-numeric box falls back to the stored value, and the
        ' re-raised event stores it unchanged.
        If IsNumeric(Start_Velocity_2.Text) = True Then
            Single_axis_move_speed_min(intChoiceAxisNo2) = Start_Velocity_2.Text
        Else
            Start_Velocity_2.Text = Single_axis_move_speed_min(intChoiceAxisNo2)
        End If

        Exit Sub

errhandle:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub

#End Region

End Class
