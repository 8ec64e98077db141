' Drives the XY plot window and the right-click help texts of the two-axis interpolation form.
' Every zoom and pan button calls Check_Graph_XYMaxMin with a mode number. That method clears the
' plot, stores the current axis bounds in the shared max/min arrays and the centre in
' posx_c/posy_c, then writes new bounds to DXYGraph1. Each right-click handler passes its
' control's name to frmhelp_txt, which builds a text in txtfrmhelp and shows it in
' frmhelpa.TextBox1. The direction, Next_Card and right-click handlers act only while
' DefInstance.IsInitializing is True, and the Closed handler sets it False.
Option Strict Off
Option Explicit On
Partial Friend Class XYInterpolation02
    Inherits System.Windows.Forms.Form
	'********** 2-Axis Interpolation Mode ********************************
	'**************************************************************
	
	'Using single axis api to move the XY movement.
    '************************************************************************
    '************** Define for Speed Profiles *******************************
    '---------------------------------------------------------------
	'***************************************************************************************

	Private Sub DIR_CW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CW.CheckedChanged
		' srtDIR changes only while IsInitializing is True, and only for the button that became
		' checked; the event raised for the button being unchecked changes nothing.
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				srtDIR = 0 'CW Direction
			End If
		End If
	End Sub
	
	''' <summary>
	''' Mirror of DIR_CW: the two radio buttons write 0 or 1 into the same shared srtDIR, so the
	''' last checked one wins.
	''' </summary>
	Private Sub DIR_CCW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIR_CCW.CheckedChanged
		If DefInstance.IsInitializing Then
			If eventSender.Checked Then
				srtDIR = 1 'CCW Direction
			End If
		End If
	End Sub
	'-------------------------------------------------------------------------
    Private Sub Check_Graph_XYMaxMin(ByVal Graph_Mode As Integer)
        ' Graph_Mode selects the view change: 0 recentres on the commanded positions, 1 zooms in,
        ' 2 zooms out, 3 and 4 shift Y, 5 and 6 shift X. Any other value only clears the plot and
        ' refreshes the stored bounds and centre.
        Dim rangeX As Double
        Dim rangeY As Double


        ' Plots are cleared before anything else, so every call empties the graph, even a mode 0
        ' call that later fails on unparsable text.
        DXYGraph1.ClearPlots()

        ' Index 0 holds the X bounds and index 1 the Y bounds. These are the bounds before the
        ' change, kept in shared arrays that the modes below read back.
        max(0) = DXYGraph1.XAxis.Maximum
        min(0) = DXYGraph1.XAxis.Minimum
        max(1) = DXYGraph1.YAxis.Maximum
        min(1) = DXYGraph1.YAxis.Minimum
        rangeX = max(0) - min(0)
        rangeY = max(1) - min(1)
        ' posx_c/posy_c are the midpoints of the current view, e.g. X from 0 to 100 gives posx_c =
        ' 50; modes 1 and 2 keep this point fixed while changing the span.
        posx_c = min(0) + (rangeX / 2)
        posy_c = min(1) + (rangeY / 2)
        Select Case Graph_Mode
            Case 0 'XY_Move_Def
                ' Mode 0 ignores the old bounds and sets a 16-unit window around the commanded
                ' position divided by 1000. CInt rounds halves to even, so 12500 gives 12.5, then
                ' 12, and X runs 4 to 20. Text that CDbl cannot parse raises an exception here.
                DXYGraph1.XAxis.Maximum = (CInt(CDbl(Command_Position_1.Text) / 1000) + 8)
                DXYGraph1.XAxis.Minimum = (CInt(CDbl(Command_Position_1.Text) / 1000) - 8)
                DXYGraph1.YAxis.Maximum = (CInt(CDbl(Command_Position_2.Text) / 1000) + 8)
                DXYGraph1.YAxis.Minimum = (CInt(CDbl(Command_Position_2.Text) / 1000) - 8)
            Case 1 'XY_Enlargement
                ' Zoom in halves each span around the centre: X 0..100 has range 100 and centre
                ' 50, and becomes 25..75.
                DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)
                DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)
                DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)
                DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)
            Case 2 'XY_Reduce
                ' Zoom out doubles each span around the centre: X 0..100 becomes -50..150, keeping
                ' centre 50.
                DXYGraph1.XAxis.Maximum = posx_c + (rangeX)
                DXYGraph1.XAxis.Minimum = posx_c - (rangeX)
                DXYGraph1.YAxis.Maximum = posy_c + (rangeY)
                DXYGraph1.YAxis.Minimum = posy_c - (rangeY)
            Case 3 'Y_Move_UP
                ' Modes 3 to 6 pan one axis by a quarter of its span and leave the other axis as
                ' it was. Y 0..100 moves to 25..125 here and to -25..75 in mode 4.
                DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)
                DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)
            Case 4 'Y_Move_DOWN
                DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)
                DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)
            Case 5 'X_Move_UP
                ' X pans the same way: X 0..100 becomes 25..125 in mode 5 and -25..75 in mode 6.
                DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)
                DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)
            Case 6 'X_Move_DOWN
                DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)
                DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)
        End Select

    End Sub

    '-------------------------------------------------------------------------
    Private Sub btnClearPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPlots.Click
        ' Only removes the plotted data; the axis bounds stay as they are.
        DXYGraph1.ClearPlots()
    End Sub

    Private Sub XY_Move_Def_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XY_Move_Def.Click
        ' The view buttons pass fixed mode numbers: Def 0, Enlargement 1, Reduce 2, Y up 3, Y down
        ' 4, X up 5, X down 6. Unlike the right-click handlers, these Click handlers run without
        ' the IsInitializing check.
        Call Check_Graph_XYMaxMin(0)
    End Sub

    Private Sub XY_Reduce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XY_Reduce.Click
        ' Reduce maps to mode 2, the doubling branch, so each press widens both spans twofold
        ' around the current centre.
        Call Check_Graph_XYMaxMin(2)
    End Sub

    Private Sub XY_Enlargement_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XY_Enlargement.Click
        ' Enlargement maps to mode 1, the halving branch; repeated presses keep shrinking the view
        ' around the same centre.
        Call Check_Graph_XYMaxMin(1)
    End Sub

    Private Sub Y_Move_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Y_Move_UP.Click
        Call Check_Graph_XYMaxMin(3)
    End Sub

    Private Sub Y_Move_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Y_Move_DOWN.Click
        Call Check_Graph_XYMaxMin(4)
    End Sub

    Private Sub X_Move_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X_Move_UP.Click
        Call Check_Graph_XYMaxMin(5)
    End Sub

    Private Sub X_Move_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X_Move_DOWN.Click
        Call Check_Graph_XYMaxMin(6)
    End Sub
    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
        ' Selection changes only while IsInitializing is True; otherwise the handler returns
        ' without touching any flag.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' para_flag is 1 for the whole handler and is reset to 0 at its end; an exception in
        ' between leaves it at 1.
        para_flag = 1
        '--------Card & Axis No. 1----------------------------
        intChoiceCardNo = intChoiceCardNo1
        ' NextChoiceCardNo works on intChoiceCardNo/intChoiceAxisNo. The axis 1 selection is
        ' therefore copied into them first and copied back after stepping.
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextChoiceCardNo(CARDS_PCI_8102_Status) 'for multiple axis select 
        ' If stepping lands on the card and axis already chosen for axis 2, the selection steps
        ' once more so the two axes differ. Only one extra step is taken, and the new result is
        ' not checked again.
        If intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo Then
            Call NextChoiceCardNo(CARDS_PCI_8102_Status) 'for multiple axis select
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo
        '--------Card & Axis No. 2----------------------------
        If cbo_Operation_Mode_1.SelectedIndex = 0 Then
        Else
            ' With any operation mode other than index 0, axis 2 follows axis 1 on the same card
            ' at the next axis number, e.g. card 0 axis 2 gives card 0 axis 3. With index 0, axis
            ' 2 keeps its earlier selection.
            intChoiceCardNo2 = intChoiceCardNo
            intChoiceAxisNo2 = intChoiceAxisNo + 1
        End If
        '----------------------------------------------------
        Call DisplayData() 'Display the Card No. and axis No.& all data 
        para_flag = 0
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Vel_T_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
        ' Each right-click help handler has this shape. It does nothing unless IsInitializing is
        ' True, and it calls frmhelp_txt with its control's name only for the right mouse button.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The string passed must equal a Case label in frmhelp_txt, since Select Case compares
            ' the text exactly.
            Call frmhelp_txt("Vel_T_Curve")
        End If
    End Sub
    Private Sub Vel_S_Curve_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve")
        End If
    End Sub
    Private Sub DIR_CW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CW.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("DIR_CW")
        End If
    End Sub
    Private Sub DIR_CCW_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DIR_CCW.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("DIR_CCW")
        End If
    End Sub
    Private Sub Start_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Start_Velocity")
        End If
    End Sub
    Private Sub Maximum_Velocity_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Maximum_Velocity")
        End If
    End Sub
    ''' <summary>
    ''' The two centre fields have separate keys, giving help texts for dblCenterX and dblCenterY
    ''' respectively.
    ''' </summary>
    Private Sub Pos_Center_X_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_X.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Pos_Center_X")
        End If
    End Sub
    Private Sub Pos_Center_Y_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pos_Center_Y.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Pos_Center_Y")
        End If
    End Sub
    Private Sub T_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Acceleration")
        End If
    End Sub
    Private Sub T_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("T_Deceleration")
        End If
    End Sub
    Private Sub S_Acceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Acceleration")
        End If
    End Sub
    Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration")
        End If
    End Sub
    ''' <summary>
    ''' Distance1 and Distance2 pass different keys, so their help texts index by intChoiceAxisNo1
    ''' and intChoiceAxisNo2 respectively.
    ''' </summary>
    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance1")
        End If
    End Sub
    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")
        End If
    End Sub
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' A key that matches no Case leaves txtfrmhelp holding its previous text, and that old
        ' text is shown again.
        Select Case sendbox
            Case "Vel_T_Curve"
				' Short cases place a single line of text, naming an assignment for the clicked
				' field, into txtfrmhelp.
				txtfrmhelp="Single_axis_move_profile(intChoiceAxisNo1) = 0"
			Case "Vel_S_Curve"
				txtfrmhelp="Single_axis_move_profile(intChoiceAxisNo1) = 1"
			Case "DIR_CW"
				txtfrmhelp="srtDIR = 0"
			Case "DIR_CCW"
				txtfrmhelp="srtDIR = 1"
			Case "Start_Velocity"
				' The velocity, acceleration and deceleration texts all index their arrays by
				' intChoiceAxisNo1.
				txtfrmhelp="Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity.Text)"
			Case "Maximum_Velocity"
				txtfrmhelp="Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity.Text)"
			Case "Pos_Center_X"
				txtfrmhelp="dblCenterX = CDbl(Pos_Center_X.Text)"
			Case "Pos_Center_Y"
				txtfrmhelp="dblCenterY = CDbl(Pos_Center_Y.Text)"
			Case "T_Acceleration"
				txtfrmhelp="Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration.Text)"
			Case "T_Deceleration"
				txtfrmhelp="Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration.Text)"
			Case "S_Acceleration"
				txtfrmhelp="Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration.Text)"
			Case "S_Deceleration"
				txtfrmhelp="Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration.Text)"
			Case "Distance1"
				txtfrmhelp="Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)"
			Case "Distance2"
				txtfrmhelp="Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)"

            Case "XY_Enlargement"
                ' Multi-line cases reset txtfrmhelp to empty first and then append lines ending in
                ' vbCrLf, so no earlier text carries over.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'Zoom In                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf
            ' Each view-button case starts with the same lines that read the bounds and centre,
            ' then adds lines for its own change.
            Case "XY_Reduce"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'Zoom Out                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf
            Case "XY_Move_Def"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'XY_Move_Def                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                ' This text spells out the same CInt, /1000 and plus-or-minus 8 expressions that
                ' mode 0 of Check_Graph_XYMaxMin applies.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + 8" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - 8" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + 8" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - 8" & vbCrLf
            Case "Y_Move_UP"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'Y_Move_UP                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                ' The Y_Move_UP and Y_Move_DOWN texts list the quarter-span Y shifts that modes 3
                ' and 4 use.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf
            Case "Y_Move_DOWN"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'Y_Move_DOWN                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)" & vbCrLf
            Case "X_Move_UP"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'X_Move_UP                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                ' The X_Move_UP and X_Move_DOWN texts list the quarter-span X shifts of modes 5
                ' and 6.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)" & vbCrLf
            Case "X_Move_DOWN"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "'X_Move_DOWN                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)" & vbCrLf
        End Select
        ' The built text is written to frmhelpa.TextBox1 on every call, including after an
        ' unmatched key.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub

    Private Sub XYInterpolation02_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Closing clears bolXYInterpolation02a and sets IsInitializing False. After that, the
        ' guarded direction, Next_Card and right-click handlers do nothing; the view and save
        ' buttons are unaffected.
        bolXYInterpolation02a = False
        DefInstance.IsInitializing = False
    End Sub
    ''' <summary>
    ''' The view buttons respond both to Click, which changes the view, and to a right-button
    ''' MouseDown, which shows the formula text for that button.
    ''' </summary>
    Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Enlargement.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("XY_Enlargement")
        End If
    End Sub
    Private Sub XY_Reduce_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Reduce.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("XY_Reduce")
        End If
    End Sub
    ''' <summary>
    ''' The key "XY_Move_Def" selects the help text that matches mode 0's recentring formula.
    ''' </summary>
    Private Sub XY_Move_Def_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles XY_Move_Def.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("XY_Move_Def")
        End If
    End Sub
    ''' <summary>
    ''' X_Move_UP and X_Move_DOWN keys select the X pan texts.
    ''' </summary>
    Private Sub X_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles X_Move_UP.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("X_Move_UP")
        End If
    End Sub
    Private Sub X_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles X_Move_DOWN.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("X_Move_DOWN")
        End If
    End Sub
    ''' <summary>
    ''' Y_Move_UP and Y_Move_DOWN keys select the Y pan texts.
    ''' </summary>
    Private Sub Y_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Y_Move_UP.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Y_Move_UP")
        End If
    End Sub
    Private Sub Y_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Y_Move_DOWN.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Y_Move_DOWN")
        End If
    End Sub

    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData is True only across Save_Config02. With no Try/Finally, an exception there
        ' leaves it True.
        bolInRWData = True
        Call Save_Config02()
        bolInRWData = False
    End Sub
End Class
