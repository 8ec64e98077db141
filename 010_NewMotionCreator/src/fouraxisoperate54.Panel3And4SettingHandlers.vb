Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports MotionCreatorPro.MathParser
Imports System.Text.StringBuilder
Partial Friend Class fouraxisoperate54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles edits to the axis 3 maximum velocity box. The value goes into
    ''' Single_axis_move_speed_max at index intChoiceAxisNo3, so the array slot follows whichever
    ''' axis number that variable holds rather than a fixed 3. After storing, the handler finds the
    ''' fastest of the four boxes and passes that axis's stored speed to DChartMaxMin, so the chart
    ''' scale follows the whole panel, not just this box.
    ''' </summary>
    Private Sub Maximum_Velocity_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_3.TextChanged
        ' The body runs only while DefInstance.IsInitializing is True. Otherwise the text change
        ' is neither stored nor checked, and the chart is not rescaled.
        If DefInstance.IsInitializing = False Then Exit Sub

        ' Any runtime error from here on shows the message and leaves the sub. This includes CDbl
        ' failures in the comparisons below. A value stored before the error stays stored.
        On Error GoTo ErrHandler
        ' While para_flag is 1, the box can be filled from code without writing back into the axis
        ' arrays or rescaling the chart.
        If para_flag = 1 Then Exit Sub

        ' IsNumeric screens the text before CDbl converts it, so an ordinary entry such as "12.5"
        ' stores 12.5. A partial entry such as a lone "-" or "." fails the test, so the box is
        ' reset to the stored speed while the user is still typing.
        If IsNumeric(Maximum_Velocity_3.Text) = True Then
            Single_axis_move_speed_max(intChoiceAxisNo3) = CDbl(Maximum_Velocity_3.Text)
        Else
            ' Writing the stored value back raises TextChanged again. That second pass finds
            ' numeric text, stores the same number and rescales the chart once more. An empty box
            ' also fails IsNumeric, so clearing the field restores the previous speed at once.
            Maximum_Velocity_3.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo3))
        End If

        ' The chart scale follows the largest of the four speed boxes, each read with CDbl. A
        ' non-numeric entry in any other axis's box raises an error here and ends in the handler
        ' below. Each test uses >=, so a tie goes to the lower-numbered axis: with 100, 250, 250
        ' and 80 the chart is scaled to axis 2's stored speed.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            ' The comparisons read the four boxes' text, but the value passed to DChartMaxMin
            ' comes from the array slot of the winning axis, chosen through that axis's
            ' intChoiceAxisNo variable.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            ' Reached when axis 1 is not at least as large as every other box and axis 2 is: with
            ' 100, 250, 200 and 80 the chart is scaled to axis 2.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            ' Axis 3 wins only when it is strictly above axes 1 and 2 and at least equal to axis
            ' 4. With 100, 200, 300 and 300 the tie with axis 4 goes to axis 3.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            ' The Else covers the one remaining case, in which axis 4 is strictly greater than
            ' each of axes 1 to 3, as with 100, 250, 250 and 300.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If

        ' Leaves before the label so that a successful pass does not show the error message.
        Exit Sub

ErrHandler:
        ' The message is the same whichever box held the text that CDbl could not convert,
        ' including another axis's speed box.
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 counterpart of the handler above, writing the slot at intChoiceAxisNo4. The same
    ''' four-way scan runs afterwards, so an edit to axis 4 can rescale the chart to another axis's
    ''' speed when axis 4 is not the largest.
    ''' </summary>
    Private Sub Maximum_Velocity_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        ' Returning here while para_flag is 1 also skips the rescale, so filling the boxes from
        ' code leaves the chart scale unchanged.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity_4.Text) = True Then
            ' Same rule as axis 3: store a numeric entry, otherwise put the stored value back,
            ' then rescale to the fastest axis.
            Single_axis_move_speed_max(intChoiceAxisNo4) = CDbl(Maximum_Velocity_4.Text)
        Else
            ' Rejected text is replaced with the stored speed. The TextChanged raised by this
            ' assignment stores that number again and runs the scan once more.
            Maximum_Velocity_4.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
        ' Ties resolve toward the lower axis: with all four boxes at 500 the first branch runs and
        ' axis 1's stored speed is used.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the axis 3 acceleration time at index intChoiceAxisNo3. Unlike the speed handlers,
    ''' this one makes no chart call, so a change goes only into the array.
    ''' </summary>
    Private Sub T_Acceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_3.Text) = True Then
            ' Acceleration time is stored as typed. Zero and negative numbers pass IsNumeric and
            ' are accepted.
            Single_axis_move_time_acc(intChoiceAxisNo3) = CDbl(T_Acceleration_3.Text)
        Else
            ' Restoring the stored time raises TextChanged again. That pass finds numeric text and
            ' writes the same number back.
            T_Acceleration_3.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 acceleration time, kept with the same store-or-restore rule at index
    ''' intChoiceAxisNo4.
    ''' </summary>
    Private Sub T_Acceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Acceleration_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(T_Acceleration_4.Text) = True Then
            Single_axis_move_time_acc(intChoiceAxisNo4) = CDbl(T_Acceleration_4.Text)
        Else
            ' The restored value is written with CStr, so it appears in the current culture's
            ' number format.
            T_Acceleration_4.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stores the axis 3 deceleration time at index intChoiceAxisNo3 in Single_axis_move_time_dec.
    ''' It is kept apart from the acceleration array, so the two times can differ.
    ''' </summary>
    Private Sub T_Deceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        ' Deceleration time follows the same rule as acceleration; the chart is not rescaled for
        ' either.
        If IsNumeric(T_Deceleration_3.Text) = True Then
            Single_axis_move_time_dec(intChoiceAxisNo3) = CDbl(T_Deceleration_3.Text)
        Else
            T_Deceleration_3.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 deceleration time, stored at index intChoiceAxisNo4 after the same checks.
    ''' </summary>
    Private Sub T_Deceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Deceleration_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration_4.Text) = True Then
            Single_axis_move_time_dec(intChoiceAxisNo4) = CDbl(T_Deceleration_4.Text)
        Else
            T_Deceleration_4.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Move delay for axis 3, stored at index intChoiceAxisNo3 after scaling. Code that reads
    ''' Single_axis_move_delay sees the scaled number, not the typed text.
    ''' </summary>
    Private Sub Move_Delay_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_3.Text) = True Then
            ' The typed delay is stored multiplied by 1000, and the reset path divides by 1000.
            ' The box and the array use different scales: typing 0.5 stores 500.
            Single_axis_move_delay(intChoiceAxisNo3) = CDbl(Move_Delay_3.Text) * 1000
        Else
            ' Restores the box in the typed scale, so a stored 500 shows as 0.5 and the next pass
            ' stores 500 again.
            Move_Delay_3.Text = CStr(Single_axis_move_delay(intChoiceAxisNo3) / 1000)
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The axis 4 delay uses the same factor of 1000 in both directions.
    ''' </summary>
    Private Sub Move_Delay_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Delay_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_4.Text) = True Then
            ' Example: typing 2 stores 2000, and typing 0.001 stores 1.
            Single_axis_move_delay(intChoiceAxisNo4) = CDbl(Move_Delay_4.Text) * 1000
        Else
            ' Dividing by 1000 turns a stored 2000 back into "2". The reset text then enters this
            ' handler again and stores 2000, not 2000000.
            Move_Delay_4.Text = CStr(Single_axis_move_delay(intChoiceAxisNo4) / 1000)
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Relative move distance for axis 3, kept in Single_axis_move_position_rel at index
    ''' intChoiceAxisNo3, apart from the two absolute position arrays.
    ''' </summary>
    Private Sub Distance3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance3.Text) = True Then
            ' Relative distance is stored as typed, sign included.
            Single_axis_move_position_rel(intChoiceAxisNo3) = CDbl(Distance3.Text)
        Else
            Distance3.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 relative distance. An entry such as -15.5 is stored as -15.5, with no conversion or
    ''' limit.
    ''' </summary>
    Private Sub Distance4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Distance4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance4.Text) = True Then
            Single_axis_move_position_rel(intChoiceAxisNo4) = CDbl(Distance4.Text)
        Else
            Distance4.Text = CStr(Single_axis_move_position_rel(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' First absolute target for axis 3, stored at index intChoiceAxisNo3 in
    ''' Single_axis_move_position_abs1.
    ''' </summary>
    Private Sub Position3_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position3_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position3_1.Text) = True Then
            ' The _1 boxes feed the first absolute target array; the _2 boxes feed
            ' Single_axis_move_position_abs2.
            Single_axis_move_position_abs1(intChoiceAxisNo3) = CDbl(Position3_1.Text)
        Else
            Position3_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' First absolute target for axis 4. An entry here does not change the value held for
    ''' Position4_2.
    ''' </summary>
    Private Sub Position4_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position4_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo4) = CDbl(Position4_1.Text)
        Else
            Position4_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Second absolute target for axis 3, held in Single_axis_move_position_abs2, so each axis
    ''' keeps two independent positions.
    ''' </summary>
    Private Sub Position3_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position3_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position3_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo3) = CDbl(Position3_2.Text)
        Else
            Position3_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Second absolute target for axis 4, stored and restored the same way as the first.
    ''' </summary>
    Private Sub Position4_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position4_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo4) = CDbl(Position4_2.Text)
        Else
            Position4_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The S-curve handlers here cover all four axes, starting with axis 1 at index
    ''' intChoiceAxisNo1. S_Acceleration values go to Single_axis_move_s_vsacc and S_Deceleration
    ''' values go to Single_axis_move_s_vsdec. None of them calls the chart.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(S_Acceleration_1.Text) = True Then
            ' Stored whenever the text changes, whichever profile is selected.
            Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)
        Else
            S_Acceleration_1.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo1))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 2 S-curve acceleration, stored at index intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_2.Text) = True Then
            Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)
        Else
            S_Acceleration_2.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo2))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The profile handlers below disable this box while profile 0 is chosen. A text change made
    ''' from code still reaches this handler even while the box is disabled.
    ''' </summary>
    Private Sub S_Acceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_3.Text) = True Then
            Single_axis_move_s_vsacc(intChoiceAxisNo3) = CDbl(S_Acceleration_3.Text)
        Else
            S_Acceleration_3.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 S-curve acceleration, stored at index intChoiceAxisNo4.
    ''' </summary>
    Private Sub S_Acceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Acceleration_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_4.Text) = True Then
            Single_axis_move_s_vsacc(intChoiceAxisNo4) = CDbl(S_Acceleration_4.Text)
        Else
            S_Acceleration_4.Text = CStr(Single_axis_move_s_vsacc(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Deceleration side of the S-curve for axis 1. It is stored separately from the acceleration
    ''' entry for the same axis.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_1.Text) = True Then
            Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)
        Else
            S_Deceleration_1.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo1))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 2 S-curve deceleration, stored at index intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_2.Text) = True Then
            Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)
        Else
            S_Deceleration_2.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo2))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 3 S-curve deceleration. The T-curve selection disables this box together with
    ''' S_Acceleration_3.
    ''' </summary>
    Private Sub S_Deceleration_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_3.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_3.Text) = True Then
            Single_axis_move_s_vsdec(intChoiceAxisNo3) = CDbl(S_Deceleration_3.Text)
        Else
            S_Deceleration_3.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo3))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Axis 4 S-curve deceleration, stored at index intChoiceAxisNo4.
    ''' </summary>
    Private Sub S_Deceleration_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Deceleration_4.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_4.Text) = True Then
            Single_axis_move_s_vsdec(intChoiceAxisNo4) = CDbl(S_Deceleration_4.Text)
        Else
            S_Deceleration_4.Text = CStr(Single_axis_move_s_vsdec(intChoiceAxisNo4))
        End If

        Exit Sub

ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' The radio-button handlers have no para_flag test and no error handler. Setting Checked from
    ''' code while para_flag is 1 still writes the repeat mode.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        ' Radio buttons raise CheckedChanged both for the button being cleared and the one being
        ' set. Only the newly checked one writes. sender is read late-bound, which Option Strict
        ' Off allows.
        If sender.Checked Then
            ' Repeat mode 0 is off; the ON button of this axis stores 1.
            Single_axis_move_repeat_mode(intChoiceAxisNo3) = 0
        End If

    End Sub
    ''' <summary>
    ''' Axis 4 repeat off: stores 0 at index intChoiceAxisNo4.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_4.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo4) = 0
        End If

    End Sub

    ''' <summary>
    ''' Axis 3 repeat on. When the user switches from OFF to ON, the OFF handler sees Checked as
    ''' False and writes nothing, and this handler stores 1.
    ''' </summary>
    Private Sub Repeat_Mode_ON_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo3) = 1
        End If

    End Sub
    Private Sub Repeat_Mode_ON_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_4.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo4) = 1
        End If

    End Sub

    ''' <summary>
    ''' Selecting the T-curve for axis 3 records profile 0 and sets the Enabled state of that axis's
    ''' two S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            ' Profile 0 comes from the T-curve button. The S-curve acceleration and deceleration
            ' boxes are disabled while it is selected, but their stored values are kept.
            Single_axis_move_profile(intChoiceAxisNo3) = 0
            If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
                S_Deceleration_3.Enabled = False
                S_Acceleration_3.Enabled = False
            Else
                S_Deceleration_3.Enabled = True
                S_Acceleration_3.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Axis 4 T-curve: stores profile 0 at index intChoiceAxisNo4 and disables the axis 4 S-curve
    ''' boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_T_Curve_4.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo4) = 0
            If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
                S_Deceleration_4.Enabled = False
                S_Acceleration_4.Enabled = False
            Else
                S_Deceleration_4.Enabled = True
                S_Acceleration_4.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Selecting the S-curve for axis 3 stores profile 1 at index intChoiceAxisNo3.
    ''' </summary>
    Private Sub Vel_S_Curve_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            ' Profile 1 re-enables the S-curve boxes, showing whatever values were stored before.
            Single_axis_move_profile(intChoiceAxisNo3) = 1
            If Single_axis_move_profile(intChoiceAxisNo3) = 0 Then
                S_Deceleration_3.Enabled = False
                S_Acceleration_3.Enabled = False
            Else
                S_Deceleration_3.Enabled = True
                S_Acceleration_3.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Axis 4 S-curve selection. In this file, the Enabled state of S_Acceleration_4 and
    ''' S_Deceleration_4 changes only through the axis 4 profile handlers.
    ''' </summary>
    Private Sub Vel_S_Curve_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vel_S_Curve_4.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub

        If sender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo4) = 1
            If Single_axis_move_profile(intChoiceAxisNo4) = 0 Then
                S_Deceleration_4.Enabled = False
                S_Acceleration_4.Enabled = False
            Else
                S_Deceleration_4.Enabled = True
                S_Acceleration_4.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Servo-on logic option for axis 3. The axis number passed to the board call is
    ''' intChoiceAxisNo3, the same index used for the SVON_logic slot. This handler has no para_flag
    ''' test, so checking this option from code while the form is being filled also makes the call.
    ''' </summary>
    Private Sub grp_SVON_logic_C_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_C_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            SVON_logic(intChoiceAxisNo3) = 0
            ' The other handlers only update arrays. This one also passes the new servo-on logic
            ' to PCI_8154.B_8154_set_servo as soon as the option is picked, so selecting it acts
            ' on the axis immediately.
            Call PCI_8154.B_8154_set_servo(intChoiceAxisNo3, SVON_logic(intChoiceAxisNo3))

        End If
    End Sub

    ''' <summary>
    ''' Axis 4 version. It stores 0 in SVON_logic and sends it in one step, with no error handler
    ''' around the call.
    ''' </summary>
    Private Sub grp_SVON_logic_D_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_D_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            SVON_logic(intChoiceAxisNo4) = 0
            ' Same immediate set-servo call, for the axis chosen by intChoiceAxisNo4.
            Call PCI_8154.B_8154_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))

        End If
    End Sub

End Class
