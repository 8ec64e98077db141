' Drives the XY graph view of the interpolation form and the right-click help texts for its
' controls. Each zoom and pan button's Click handler passes a mode number to Check_Graph_XYMaxMin.
' That method clears the plots, saves the current axis bounds and centre in the shared max, min,
' posx_c and posy_c fields, and then rewrites the bounds for that mode. Each right-button
' MouseDown handler passes its control's name to frmhelp_txt, which builds a text in
' [Global].txtfrmhelp and copies it into the help form's TextBox1. Every guarded handler does
' nothing unless DefInstance.IsInitializing is True, and the Closed handler sets it False.
Option Strict Off
Option Explicit On
Partial Class XYInterpolation64
    Inherits System.Windows.Forms.Form

    ' Global Variables

    'Global Variables of the form lead to mini



    Private Sub Check_Graph_XYMaxMin(ByVal Graph_Mode As Integer)

        ' rangeX and rangeY are the full spans of the current axes, and posx_c and posy_c are
        ' their midpoints; every case below works from these values, taken before any bound is
        ' changed.
        Dim rangeX, rangeY As Double

        ' Plots are cleared on every call, including a mode number with no matching Case, so each
        ' zoom or pan button also wipes whatever has been drawn so far.
        Me.DXYGraph1.ClearPlots()   '' clear the plot area
        ' Index 0 holds the X bounds and index 1 the Y bounds. After the call these shared arrays,
        ' like posx_c and posy_c, still hold the view as it was before this call, not the new
        ' bounds set below.
        max(0) = Me.DXYGraph1.XAxis.Maximum
        min(0) = Me.DXYGraph1.XAxis.Minimum
        max(1) = Me.DXYGraph1.YAxis.Maximum
        min(1) = Me.DXYGraph1.YAxis.Minimum
        ' Example: an X axis from 0 to 100 gives rangeX = 100 and posx_c = 50. A Y axis from 0 to
        ' 40 gives rangeY = 40 and posy_c = 20.
        rangeX = max(0) - min(0)
        rangeY = max(1) - min(1)
        posx_c = min(0) + (rangeX / 2)
        posy_c = min(1) + (rangeY / 2)


        ' Modes 1 and 2 keep the centre and change the span. Modes 3 to 6 keep the span and shift
        ' a single axis. Mode 0 ignores the old view entirely. Any other number changes no bound
        ' but still clears the plots and refreshes the saved values.
        Select Case Graph_Mode
            Case 0   'Move to default (center)

                ' The command position text is divided by 1000 and rounded by CInt, which rounds
                ' halves to even, then padded by 8 each side, giving a fixed 16-unit window.
                ' Example: "12345" gives 12.345, CInt gives 12, so X runs from 4 to 20. Text that
                ' CDbl cannot convert raises an exception here, after the plots have already been
                ' cleared.
                Me.DXYGraph1.XAxis.Maximum = CInt(CDbl(Me.Command_Position_1.Text) / 1000) + 8
                Me.DXYGraph1.XAxis.Minimum = CInt(CDbl(Me.Command_Position_1.Text) / 1000) - 8
                Me.DXYGraph1.YAxis.Maximum = CInt(CDbl(Me.Command_Position_2.Text) / 1000) + 8
                Me.DXYGraph1.YAxis.Minimum = CInt(CDbl(Me.Command_Position_2.Text) / 1000) - 8

            Case 1  ' XY Enlargement

                ' A quarter of the range on each side of the centre halves the span: X from 0 to
                ' 100 becomes 25 to 75, and Y from 0 to 40 becomes 10 to 30.
                Me.DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)
                Me.DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)
                Me.DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)
                Me.DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)

            Case 2  ' XY Reduce

                ' The full range on each side of the centre doubles the span: X from 0 to 100
                ' becomes -50 to 150, and Y from 0 to 40 becomes -20 to 60.
                Me.DXYGraph1.XAxis.Maximum = posx_c + (rangeX)
                Me.DXYGraph1.XAxis.Minimum = posx_c - (rangeX)
                Me.DXYGraph1.YAxis.Maximum = posy_c + (rangeY)
                Me.DXYGraph1.YAxis.Minimum = posy_c - (rangeY)

            Case 3  ' Y_Move_UP
                ' Both Y bounds move by the same quarter of the span, so the width is kept: Y from
                ' 0 to 40 becomes 10 to 50. The X axis is left untouched.
                Me.DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)
                Me.DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)
            Case 4  ' Y_Move_DOWN

                ' Y from 0 to 40 becomes -10 to 30. Four presses of this or the opposite button
                ' move the view by one whole span.
                Me.DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)
                Me.DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)
            Case 5  ' X_Move_UP

                ' X from 0 to 100 becomes 25 to 125. The Y axis is left untouched.
                Me.DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)
                Me.DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)

            Case 6  ' X_Move_DOWN
                ' X from 0 to 100 becomes -25 to 75.
                Me.DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)
                Me.DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)

        End Select
    End Sub

    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        ' Only the drawn plot data is removed; the axis bounds stay as they are, unlike the zoom
        ' and pan buttons, which clear the plots and then move the axes.
        Me.DXYGraph1.ClearPlots()   '' clear the plot area
    End Sub

    Private Sub XY_Move_Def_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XY_Move_Def.Click

        ' Mode 0 recentres both axes on the values shown in Command_Position_1 and
        ' Command_Position_2, whatever the current zoom is.
        Call Check_Graph_XYMaxMin(0)
    End Sub

    Private Sub XY_Reduce_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XY_Reduce.Click

        ' Mode 2 doubles both spans about the current centre.
        Call Check_Graph_XYMaxMin(2)
    End Sub

    Private Sub XY_Enlargement_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XY_Enlargement.Click

        ' Mode 1 halves both spans about the current centre.
        Call Check_Graph_XYMaxMin(1)
    End Sub

    Private Sub Y_Move_UP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Y_Move_UP.Click

        ' Mode 3 shifts the Y window up by a quarter of its span.
        Call Check_Graph_XYMaxMin(3)
    End Sub

    Private Sub Y_Move_DOWN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Y_Move_DOWN.Click

        ' Mode 4 shifts the Y window down by a quarter of its span.
        Call Check_Graph_XYMaxMin(4)
    End Sub

    Private Sub X_Move_UP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles X_Move_UP.Click

        ' Mode 5 shifts the X window toward larger values by a quarter of its span.
        Call Check_Graph_XYMaxMin(5)
    End Sub

    Private Sub X_Move_DOWN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles X_Move_DOWN.Click

        ' Mode 6 shifts the X window toward smaller values by a quarter of its span.
        Call Check_Graph_XYMaxMin(6)
    End Sub

    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        ' Runs only while DefInstance.IsInitializing is True. The Closed handler clears that flag,
        ' so this handler and the other guarded handlers here do nothing after the form has
        ' closed.
        If Not DefInstance.IsInitializing Then Exit Sub

        'Disable use Timer1/Timer2
        para_flag = 1
        'Renew the Global variable  intChoiceCardNo, intChoiceAxisNo
        [Global].intChoiceCardNo = intChoiceCardNo1
        ' The first selection is copied into the shared [Global] pair before stepping. The new
        ' values are then read back from those same fields after NextChoiceCardNo, which is passed
        ' the card status array.
        [Global].intChoiceAxisNo = intChoiceAxisNo1
        Call [Global].NextChoiceCardNo([Global].CARDS_PCI_8164_Status)
        ' If the step lands on the pair already held as the second selection, it steps once more
        ' so the first selection moves past it. Both comparisons are evaluated, since And does not
        ' short-circuit.
        If intChoiceCardNo2 = [Global].intChoiceCardNo And intChoiceAxisNo2 = [Global].intChoiceAxisNo Then
            Call [Global].NextChoiceCardNo([Global].CARDS_PCI_8164_Status)
        End If
        intChoiceCardNo1 = [Global].intChoiceCardNo
        intChoiceAxisNo1 = [Global].intChoiceAxisNo
        ' With any operation mode other than index 0, the second selection follows the first: the
        ' same card and the next axis number. Example: card 0 axis 1 makes the second selection
        ' card 0 axis 2. With index 0, the second selection is kept as it was.
        If cbo_Operation_Mode_1.SelectedIndex <> 0 Then
            intChoiceCardNo2 = [Global].intChoiceCardNo
            intChoiceAxisNo2 = [Global].intChoiceAxisNo + 1
        End If

        ' DisplayData runs while para_flag is still 1, so the new selection is shown before the
        ' flag is cleared.
        Call DisplayData()
        'Enable use Timer1/Timer2
        para_flag = 0
    End Sub

    Private Sub Vel_T_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Only the right button acts. The key string must match a Case in frmhelp_txt character
        ' for character, or the help box just repeats its previous text.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Vel_T_Curve")
    End Sub

    Private Sub Vel_S_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Vel_S_Curve")
    End Sub

    Private Sub DIR_CW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("DIR_CW")
    End Sub

    Private Sub DIR_CCW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CCW.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("DIR_CCW")
    End Sub

    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Start_Velocity")
    End Sub

    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Maximum_Velocity")
    End Sub

    Private Sub Pos_Center_X_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_X.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Pos_Center_X")
    End Sub

    Private Sub Pos_Center_Y_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_Y.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Pos_Center_Y")
    End Sub

    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("T_Acceleration")
    End Sub

    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("T_Deceleration")
    End Sub

    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("S_Acceleration")
    End Sub

    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("S_Deceleration")
    End Sub

    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Distance1")
    End Sub

    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Distance2")
    End Sub


    ''' <summary>
    ''' Maps a control name to help text, stores it in [Global].txtfrmhelp and shows it in
    ''' [Global].frmhelpa.TextBox1. The single-line entries are assignment statements naming the
    ''' field that a control's value feeds. The graph-button entries are multi-line listings of axis
    ''' arithmetic.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' A name with no matching Case leaves txtfrmhelp unchanged, so the text box is set to
        ' whatever help text was stored last.
        Select Case sendbox

            Case "Vel_T_Curve"
                ' The two velocity profile keys differ only in the value shown: 0 for the T curve
                ' and 1 for the S curve.
                [Global].txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"

            Case "Vel_S_Curve"
                [Global].txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"

            Case "DIR_CW"
                ' The direction keys likewise show srtDIR set to 0 for CW and 1 for CCW.
                [Global].txtfrmhelp = "srtDIR = 0"

            Case "DIR_CCW"
                [Global].txtfrmhelp = "srtDIR = 1"

            Case "Start_Velocity"
                ' The speed, acceleration and deceleration entries all index by intChoiceAxisNo1
                ' and show the control's text converted with CDbl.
                [Global].txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity.Text)"

            Case "Maximum_Velocity"
                [Global].txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity.Text)"


            Case "Pos_Center_X"
                ' The centre entries show plain variables rather than per-axis arrays.
                [Global].txtfrmhelp = "dblCenterX = CDbl(Pos_Center_X.Text)"

            Case "Pos_Center_Y"
                [Global].txtfrmhelp = "dblCenterY = CDbl(Pos_Center_Y.Text)"

            Case "T_Acceleration"
                [Global].txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration.Text)"

            Case "T_Deceleration"
                [Global].txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration.Text)"

            Case "S_Acceleration"
                [Global].txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration.Text)"

            Case "S_Deceleration"
                [Global].txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration.Text)"

            Case "Distance1"
                ' Distance1 is indexed by the first axis selection.
                [Global].txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)"

            Case "Distance2"
                ' Distance2 is the only entry indexed by the second axis selection.
                [Global].txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)"

            Case "XY_Enlargement"
                ' Each multi-line entry starts from an empty string so no earlier help text
                ' carries over, then appends one line at a time, each ended by vbCrLf.
                [Global].txtfrmhelp = ""
                ' The first line of each listing is a quoted title, followed by a blank padding
                ' line and the statements that read the current axis bounds.
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'Zoom In                                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf

            Case "XY_Reduce"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'Zoom Out                                  " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf

            Case "XY_Move_Def"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'XY_Move_Def                                  " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + 8" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - 8" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + 8" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - 8" & vbCrLf

            Case "Y_Move_UP"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'Y_Move_UP                                  " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf

            Case "Y_Move_DOWN"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'Y_Move_DOWN                                  " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)" & vbCrLf

            Case "X_Move_UP"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'X_Move_UP                                  " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)" & vbCrLf

            Case "X_Move_DOWN"
                [Global].txtfrmhelp = ""
                [Global].txtfrmhelp = [Global].txtfrmhelp & "'X_Move_DOWN                                 " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "                                           " & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)" & vbCrLf
                [Global].txtfrmhelp = [Global].txtfrmhelp & "DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)" & vbCrLf

        End Select
        ' Runs for every call, matched or not. [Global].frmhelpa must already refer to a created
        ' form, or this assignment fails on Nothing.
        [Global].frmhelpa.TextBox1.Text = [Global].txtfrmhelp

    End Sub

    Private Sub XYInterpolation64_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Clearing IsInitializing here makes every guarded handler in this form return at once if
        ' it is raised after the close.
        [Global].bolXYInterpolation64a = False
        DefInstance.IsInitializing = False
    End Sub

    Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Enlargement.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' A right press on a zoom or pan button shows its help listing. The view itself changes
        ' only through the button's Click handler, which a right press does not raise.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("XY_Enlargement")
    End Sub

    Private Sub XY_Reduce_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Reduce.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Shows the listing stored under "XY_Reduce". The view is changed only by the Click
        ' handler, which uses mode 2.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("XY_Reduce")
    End Sub

    Private Sub XY_Move_Def_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Move_Def.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Shows the listing for the recentre button, including the divide-by-1000 and
        ' plus-or-minus-8 window.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("XY_Move_Def")
    End Sub

    Private Sub X_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles X_Move_UP.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' The X pan keys show listings that change only the X bounds, by a quarter of rangeX.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("X_Move_UP")
    End Sub

    Private Sub X_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles X_Move_DOWN.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("X_Move_DOWN")
    End Sub

    Private Sub Y_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Y_Move_UP.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        ' The Y pan keys show listings that change only the Y bounds, by a quarter of rangeY.
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Y_Move_UP")
    End Sub

    Private Sub Y_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Y_Move_DOWN.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then Call frmhelp_txt("Y_Move_DOWN")
    End Sub

    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        Try
            ' The success message appears only if Save_Config64 returns without throwing. It names
            ' 8164.ini and 8164MC.ini under WinDir, and nothing is read back to check what was
            ' written.
            Save_Config64()
            MsgBox("Save to " & WinDir & "\8164.ini & 8164MC.ini")
        Catch ex As Exception
            ' Any exception is reported by its message alone; nothing is retried, and the form
            ' stays open.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
