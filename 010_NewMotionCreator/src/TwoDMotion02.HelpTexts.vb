Partial Friend Class TwoDMotion02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the help window with sample code for the control named by sendbox. The text is only
    ''' displayed and never executed, so none of the samples drives the card.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)


        ' The name is compared with each Case string in turn and the first equal one sets
        ' txtfrmhelp. There is no Case Else, so a name with no match leaves txtfrmhelp as the last
        ' call left it, and that old text is written to the box again. The MouseDown handlers in
        ' the jog file pass their control's own name, so a new control needs a matching Case here
        ' before its help text can change.
        Select Case sendbox
            ' Profile code per the case names: 0 for the T-curve, 1 for the S-curve.
            Case "Vel_T_Curve"
                ' Single-line samples assign the whole string directly, which replaces any earlier
                ' text without the clear step the multi-line samples use. Both curve samples index
                ' by intChoiceAxisNo1 only.
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"

            Case "Vel_S_Curve"
                ' Only the stored code differs from the T-curve sample, so the two must be changed
                ' together if the array or its index changes.
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"

            ' Direction code per the case names: 0 for CW, 1 for CCW.
            Case "DIR_CW"
                ' The sample sets srtDIR alone, with no axis or card index.
                txtfrmhelp = "srtDIR = 0"

            Case "DIR_CCW"
                txtfrmhelp = "srtDIR = 1"

            ' Each interpolation-parameter sample converts one text box with CDbl and stores it in
            ' a per-card array entry.
            Case "T_SVel"
                ' The parameter samples index by card number, not by axis number. Most use
                ' intChoiceCardNo1, while the Y center and Y end samples use intChoiceCardNo2.
                txtfrmhelp = "Two_axis_circular_move_speed_min(intChoiceCardNo1) = CDbl(Start_Velocity.Text)"

            Case "T_MVel"
                ' Start and maximum velocity go into separate min and max arrays. As written, CDbl
                ' throws on an empty or non-numeric box instead of storing zero.
                txtfrmhelp = "Two_axis_circular_move_speed_max(intChoiceCardNo1) = CDbl(Maximum_Velocity.Text)"

            Case "Pos_Center_X"
                ' The X center comes from Pos_Center_X and goes into the pos1 array, the first
                ' axis of the pair.
                txtfrmhelp = "Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)"

            Case "Pos_Center_Y"
                ' The Y center goes into the pos2 array under intChoiceCardNo2, which is the same
                ' pairing the Distance2 sample uses.
                txtfrmhelp = "Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)"

            Case "T_Tacc"
                ' The T-curve times come from the T_ boxes and the S-curve values from the S_
                ' boxes, each stored in its own array. A T-curve sample therefore never writes the
                ' S-curve arrays, and an S-curve sample never writes the T-curve ones.
                txtfrmhelp = "Two_axis_circular_move_time_acc(intChoiceCardNo1) = CDbl(T_Acceleration.Text)"

            Case "T_Tdec"
                txtfrmhelp = "Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Deceleration.Text)"

            Case "S_Sacc"
                ' S-curve acceleration goes into the s_vsacc array and the matching deceleration
                ' sample fills s_vsdec.
                txtfrmhelp = "Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Acceleration.Text)"

            Case "S_Sdec"
                txtfrmhelp = "Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Deceleration.Text)"

            Case "Distance1"
                ' The end positions come from the Distance boxes. Button1_Click in the jog file
                ' adds the same Distance1 and Distance2 text to the current positions to size the
                ' plot.
                txtfrmhelp = "Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)"

            Case "Distance2"
                txtfrmhelp = "Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)"

            ' Every multi-line sample first clears txtfrmhelp, so the new text replaces the old
            ' sample instead of being appended to it.
            Case "XY_Enlargement"

                txtfrmhelp = ""
                ' Trailing spaces only line the strings up in the source and show as blanks in the
                ' help box. vbCrLf is used because a multiline TextBox starts a new line on CR+LF.
                ' The new bounds are the center plus or minus the full range, so the span doubles.
                ' For example, X from 0 to 100 gives rangeX 100 and posx_c 50, so the new X bounds
                ' are -50 to 150.
                txtfrmhelp = txtfrmhelp & "'Zoom In                                   " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf & _
                                          "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf


            ' Each graph sample first copies all four bounds into max and min, with index 0 for X
            ' and 1 for Y, before any bound is written. Each new bound is then computed from the
            ' old ones, even though Maximum is written before Minimum.
            Case "XY_Reduce"

                txtfrmhelp = ""
                ' Here the bounds are the center plus or minus a quarter of the range, so the span
                ' halves. For example, X from 0 to 100 gives new X bounds 25 to 75.
                txtfrmhelp = txtfrmhelp & "'Zoom Out                                  " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf & _
                                          "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf

            ' The divide by 1000 is the same scaling Button1_Click in the jog file applies to
            ' positions before it sets the Scope axes.
            Case "XY_Move_Def"

                txtfrmhelp = ""
                ' Recenters on the command positions divided by 1000 and keeps the span. CInt
                ' rounds to the nearest integer, with halves going to the even one. For example,
                ' Command_Position_1 of 12345 gives 12, and with rangeX 100 the X bounds become
                ' -38 to 62. A value of 12500 also gives 12, not 13.
                txtfrmhelp = txtfrmhelp & "'XY_Move_Def                                  " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + (rangeX / 2)" & vbCrLf & _
                                          "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - (rangeX / 2)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + (rangeY / 2)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - (rangeY / 2)" & vbCrLf

            ' The four move samples shift by a quarter of the old range, read before either bound
            ' changes. Four presses in one direction therefore shift the view by one full span: Y
            ' from 0 to 100 becomes 100 to 200.
            Case "Y_Move_UP"

                txtfrmhelp = ""
                ' Both Y bounds move up by a quarter of the range, so the span is kept. For
                ' example, Y from 0 to 100 becomes 25 to 125. The X bounds are left as they are.
                txtfrmhelp = txtfrmhelp & "'Y_Move_UP                                  " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf

            ' Y_Move_DOWN undoes Y_Move_UP exactly, because both shift by a quarter of a rangeY
            ' that neither one changes. Y from 0 to 100, moved up and then down, is 0 to 100
            ' again.
            Case "Y_Move_DOWN"

                txtfrmhelp = ""
                ' Both Y bounds move down by a quarter of the range. For example, Y from 0 to 100
                ' becomes -25 to 75.
                txtfrmhelp = txtfrmhelp & "'Y_Move_DOWN                                  " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)" & vbCrLf & _
                                          "DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)" & vbCrLf


            ' Only XAxis.Maximum and XAxis.Minimum are written here, using index 0 of max and min.
            Case "X_Move_UP"

                txtfrmhelp = ""
                ' Both X bounds move up by a quarter of the range and the Y bounds stay. For
                ' example, X from 0 to 100 becomes 25 to 125.
                txtfrmhelp = txtfrmhelp & "'X_Move_UP                                  " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)" & vbCrLf & _
                                          "DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)" & vbCrLf

            Case "X_Move_DOWN"

                ' X_Move_DOWN undoes X_Move_UP for the same range, so X from 0 to 100, moved up
                ' and then down, returns to 0 to 100.
                txtfrmhelp = ""

                ' Both X bounds move down by a quarter of the range. For example, X from 0 to 100
                ' becomes -25 to 75.
                txtfrmhelp = txtfrmhelp & "'X_Move_DOWN                                 " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf & _
                                          "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf & _
                                          "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf & _
                                          "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "Dim rangeX, rangeY As Double               " & vbCrLf & _
                                          "rangeX = max(0) - min(0)                   " & vbCrLf & _
                                          "rangeY = max(1) - min(1)                   " & vbCrLf & _
                                          "posx_c = min(0) + (rangeX / 2)             " & vbCrLf & _
                                          "posy_c = min(1) + (rangeY / 2)             " & vbCrLf & _
                                          "                                           " & vbCrLf & _
                                          "DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)" & vbCrLf & _
                                          "DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)" & vbCrLf


            ' This sample uses intChoiceCardNo. The other samples index by intChoiceCardNo1 and
            ' intChoiceCardNo2 instead.
            Case "Next_Card"
                ' The sample shows only the increment of the card index.
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            ' JogType is also the value the diagonal MouseUp handlers in the jog file test. Only
            ' with type 2 does a release call sd_stop on both axes.
            Case "B_IJog"

                txtfrmhelp = ""
                ' Jog type codes used by the jog samples below: 1 for incremental, 2 for
                ' continuous.
                txtfrmhelp = txtfrmhelp & "JogType = 1 'Increamental TYpe             " & vbCrLf & _
                                          "                                           " & vbCrLf

            Case "B_CJog"

                txtfrmhelp = ""
                ' The second line of spaces shows as an empty line under the assignment in the
                ' help box.
                txtfrmhelp = txtfrmhelp & "JogType = 2 'Continuous Type             " & vbCrLf & _
                                          "                                           " & vbCrLf

            ' Modes 0 and 1 enable the home, interpolation, profile and distance frames and
            ' disable all three jog frames. Mode 1 also disables the direction and
            ' position-distance frames.
            Case "O_Mode0"

                ' Each mode sample sets all ten frames, so the enabled state it shows does not
                ' depend on the mode chosen before.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 0                                   " & vbCrLf & _
                                          "                                             " & vbCrLf & _
                                          "Frm_Home.Enabled = True                      " & vbCrLf & _
                                          "Frm_Interpolation_Command.Enabled = True     " & vbCrLf & _
                                          "Frm_Jog_Command.Enabled = False              " & vbCrLf & _
                                          "Frm_Jog_Type.Enabled = False                 " & vbCrLf & _
                                          "Frm_Vel_Profile.Enabled = True               " & vbCrLf & _
                                          "Frm_DIR.Enabled = True                       " & vbCrLf & _
                                          "Frm_Jog_Setting.Enabled = False              " & vbCrLf & _
                                          "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf & _
                                          "Frm_Distance.Enabled = True                  " & vbCrLf & _
                                          "Frm_Pos_Dist.Enabled = True                  " & vbCrLf

            Case "O_Mode1"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 1                                   " & vbCrLf & _
                                          "                                             " & vbCrLf & _
                                          "Frm_Home.Enabled = True                      " & vbCrLf & _
                                          "Frm_Interpolation_Command.Enabled = True     " & vbCrLf & _
                                          "Frm_Jog_Command.Enabled = False              " & vbCrLf & _
                                          "Frm_Jog_Type.Enabled = False                 " & vbCrLf & _
                                          "Frm_Vel_Profile.Enabled = True               " & vbCrLf & _
                                          "Frm_DIR.Enabled = False                      " & vbCrLf & _
                                          "Frm_Jog_Setting.Enabled = False              " & vbCrLf & _
                                          "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf & _
                                          "Frm_Distance.Enabled = True                  " & vbCrLf & _
                                          "Frm_Pos_Dist.Enabled = False                 " & vbCrLf

            ' Mode 2 turns this around. Only the jog command, jog type and jog setting frames are
            ' enabled.
            Case "O_Mode2"

                ' The diagonal MouseDown handlers in the jog file set Jog only when OpMode is 2,
                ' which is the one mode this sample enables the jog frames for.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 2                                   " & vbCrLf & _
                                          "                                             " & vbCrLf & _
                                          "Frm_Home.Enabled = False                     " & vbCrLf & _
                                          "Frm_Interpolation_Command.Enabled = False    " & vbCrLf & _
                                          "Frm_Jog_Command.Enabled = True               " & vbCrLf & _
                                          "Frm_Jog_Type.Enabled = True                  " & vbCrLf & _
                                          "Frm_Vel_Profile.Enabled = False              " & vbCrLf & _
                                          "Frm_DIR.Enabled = False                      " & vbCrLf & _
                                          "Frm_Jog_Setting.Enabled = True               " & vbCrLf & _
                                          "Frm_Interpolation_Parameters.Enabled = False " & vbCrLf & _
                                          "Frm_Distance.Enabled = False                 " & vbCrLf & _
                                          "Frm_Pos_Dist.Enabled = False                 " & vbCrLf

            ' StepSize is the increment used by the incremental single-axis jogs and by the
            ' diagonal jogs.
            Case "T_Step"

                txtfrmhelp = ""
                ' A non-numeric T_Step makes this CDbl throw. A negative StepSize reverses every
                ' step, because the back samples negate it and the forward ones pass it unchanged.
                ' For example, StepSize -500 sent through C_XF passes -500 as the distance.
                txtfrmhelp = txtfrmhelp & "StepSize = CDbl(T_Step.Text)                 " & vbCrLf

            ' The Cmd readouts use get_command and the Cur readouts use get_position. The two
            ' clear samples below reset these two values separately. The VB Str function keeps a
            ' leading blank for the sign of a non-negative number, so the shown text starts with a
            ' space.
            Case "T_CmdX"

                ' Each readout sample passes an axis number and a variable to the card call, then
                ' shows that variable with Str. X pairs intChoiceAxisNo1 with CurPosX, and Y pairs
                ' intChoiceAxisNo2 with CurPosY. For example, 1500 shows as " 1500" and -1500
                ' shows as "-1500".
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_command(intChoiceAxisNo1, CurPosX)    " & vbCrLf & _
                                          "T_CmdX.Text = Str(CurPosX)                       " & vbCrLf

            Case "T_CmdY"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_command(intChoiceAxisNo2, CurPosY)    " & vbCrLf & _
                                          "T_CmdY.Text = Str(CurPosY)                        " & vbCrLf

            Case "T_CurX"

                txtfrmhelp = ""
                ' Button1_Click in the jog file reads T_CurX and T_CurY with CDbl, so the text
                ' this sample writes is what the plot centering works from.
                txtfrmhelp = txtfrmhelp & "B_8102_get_position(intChoiceAxisNo1, CurPosX)    " & vbCrLf & _
                                          "T_CurX.Text = Str(CurPosX)                        " & vbCrLf

            Case "T_CurY"

                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8102_get_position(intChoiceAxisNo2, CurPosY)    " & vbCrLf & _
                                          "T_CurY.Text = Str(CurPosY)                        " & vbCrLf

            ' Zeroes the command value of both axes. C_Clear below zeroes the position value
            ' instead.
            Case "C_Clear_Command"

                txtfrmhelp = ""
                ' The two axes are zeroed in two separate calls, X first, each call taking the
                ' axis number and 0.
                txtfrmhelp = txtfrmhelp & "B_8102_set_command(intChoiceAxisNo1, 0)           " & vbCrLf & _
                                          "B_8102_set_command(intChoiceAxisNo2, 0)           " & vbCrLf

            Case "C_Clear"

                txtfrmhelp = ""
                ' Once T_CurX and T_CurY show 0, Button1_Click gets an offset of 0/1000/SX*50+50 =
                ' 50 on each axis, which puts zero in the middle of the plot.
                txtfrmhelp = txtfrmhelp & "B_8102_set_position(intChoiceAxisNo1, 0)          " & vbCrLf & _
                                          "B_8102_set_position(intChoiceAxisNo2, 0)          " & vbCrLf

            ' Jog codes: 5 and 7 move X forward and back, 6 and 8 move Y forward and back, and 1
            ' to 4 are the diagonals. Back moves negate StepSize and both velocities, and forward
            ' moves pass them unchanged. JogTacc is passed as both the acceleration and the
            ' deceleration time.
            Case "C_XB"

                ' C_XB and C_XF differ only in sign and Jog code, as C_YB and C_YF do. A change to
                ' one of these samples has to be copied, with the sign flipped, into its pair.
                txtfrmhelp = ""
                ' JogType is tested with And, which in VB evaluates both sides. motion_done is
                ' therefore called even when JogType is 2.
                txtfrmhelp = txtfrmhelp & "Jog = 7                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf & _
                                          "    B_8102_start_tr_move(intChoiceAxisNo1, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf & _
                                          "ElseIf JogType = 2 Then                                                                           " & vbCrLf & _
                                          "    If (CJog = False) Then B_8102_sv_move(intChoiceAxisNo1, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf & _
                                          "    CJog = True                                                                                   " & vbCrLf & _
                                          "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf & _
                                          "        i = i + 1                                                                                 " & vbCrLf & _
                                          "    End If                                                                                        " & vbCrLf & _
                                          "End If                                                                                            " & vbCrLf

            Case "C_XF"

                ' From here on the samples join strings with + instead of &. With String on both
                ' sides, + also concatenates, so the resulting text is the same.
                txtfrmhelp = ""
                ' With type 1, a step starts only when motion_done returns 0 for the axis. With
                ' type 2, the CJog flag makes sv_move start once per press. After that, i counts
                ' up while JogMVel * i ^ 2 stays below MaxSpeedLimit. For example, JogMVel 1000
                ' and MaxSpeedLimit 10000 let i go from 3 to 4 (9000 < 10000), then stop (16000 is
                ' not below the limit).
                txtfrmhelp = txtfrmhelp + "Jog = 5                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If JogType = 1 And B_8102_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf & _
                                          "    B_8102_start_tr_move(intChoiceAxisNo1, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf & _
                                          "ElseIf JogType = 2 Then                                                                           " & vbCrLf & _
                                          "    If (CJog = False) Then B_8102_sv_move(intChoiceAxisNo1, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf & _
                                          "    CJog = True                                                                                   " & vbCrLf & _
                                          "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf & _
                                          "        i = i + 1                                                                                 " & vbCrLf & _
                                          "    End If                                                                                        " & vbCrLf & _
                                          "End If                                                                                            " & vbCrLf

            Case "C_YB"

                txtfrmhelp = ""
                ' The Y samples pass intChoiceAxisNo2 both to motion_done and to the move, so the
                ' readiness check and the move refer to the same axis.
                txtfrmhelp = txtfrmhelp + "Jog = 8                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If JogType = 1 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "    B_8102_start_tr_move(intChoiceAxisNo2, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf & _
                                          "ElseIf JogType = 2 Then                                                                           " & vbCrLf & _
                                          "    If (CJog = False) Then B_8102_sv_move(intChoiceAxisNo2, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf & _
                                          "    CJog = True                                                                                   " & vbCrLf & _
                                          "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf & _
                                          "        i = i + 1                                                                                 " & vbCrLf & _
                                          "    End If                                                                                        " & vbCrLf & _
                                          "End If                                                                                            " & vbCrLf

            Case "C_YF"

                txtfrmhelp = ""
                ' With StepSize 500, C_YF starts a move of 500 on the second axis, and C_YB with
                ' the same StepSize passes -500.
                txtfrmhelp = txtfrmhelp + "Jog = 6                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If JogType = 1 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "    B_8102_start_tr_move(intChoiceAxisNo2, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf & _
                                          "ElseIf JogType = 2 Then                                                                           " & vbCrLf & _
                                          "    If (CJog = False) Then B_8102_sv_move(intChoiceAxisNo2, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf & _
                                          "    CJog = True                                                                                   " & vbCrLf & _
                                          "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf & _
                                          "        i = i + 1                                                                                 " & vbCrLf & _
                                          "    End If                                                                                        " & vbCrLf & _
                                          "End If                                                                                            " & vbCrLf


            ' The diagonal jogs move to absolute targets LastX and LastY plus or minus StepSize.
            ' They start only when motion_done returns 0 for both axes. LastX and LastY change
            ' only inside that branch, so a refused step leaves the stored target as it was.
            ' start_tr_move_xy takes the card number, not an axis number. For example, from LastX
            ' 0 and LastY 0 with StepSize 500, C_XFYF goes to (500, 500) and C_XBYB then returns
            ' to (0, 0).
            Case "C_XFYF"

                ' The diagonal MouseDown handlers in the jog file set these same codes 1 to 4, and
                ' their MouseUp handlers stop both axes when JogType is 2. This sample has no
                ' JogType test and shows only the step path.
                txtfrmhelp = ""
                ' The two motion_done calls are joined with And, so both axes are queried on every
                ' call, even when the first call returns nonzero.
                txtfrmhelp = txtfrmhelp + "Jog = 1                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "                                                                  " & vbCrLf & _
                                          "B_8102_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf & _
                                          "                                        " & vbCrLf & _
                                          "LastX = LastX + StepSize                                                                                   " & vbCrLf & _
                                          "LastY = LastY + StepSize                                                       " & vbCrLf & _
                                          "                                                                                 " & vbCrLf & _
                                          "End If                                                                                        " & vbCrLf

            ' Jog 2 moves X back and Y forward.
            Case "C_XBYF"

                ' This sample and the two after it end on "End If" with no final vbCrLf, so unlike
                ' C_XFYF their text has no trailing line break.
                txtfrmhelp = ""
                ' From (500, 500) with StepSize 500, this sample targets (0, 1000).
                txtfrmhelp = txtfrmhelp + "Jog = 2                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "                                                                  " & vbCrLf & _
                                          "B_8102_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf & _
                                          "                                        " & vbCrLf & _
                                          "LastX = LastX - StepSize                                                                                   " & vbCrLf & _
                                          "LastY = LastY + StepSize                                                       " & vbCrLf & _
                                          "                                                                                 " & vbCrLf & _
                                          "End If             "

            ' Jog 3 moves both axes back.
            Case "C_XBYB"

                txtfrmhelp = ""
                ' From (500, 500) with StepSize 500, C_XBYB targets (0, 0). From (0, 0) it would
                ' target (-500, -500), so the stored targets can go below zero.
                txtfrmhelp = txtfrmhelp + "Jog = 3                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "                                                                  " & vbCrLf & _
                                          "B_8102_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf & _
                                          "                                        " & vbCrLf & _
                                          "LastX = LastX - StepSize                                                                                   " & vbCrLf & _
                                          "LastY = LastY - StepSize                                                       " & vbCrLf & _
                                          "                                                                                 " & vbCrLf & _
                                          "End If             "

            ' Jog 4 moves X forward and Y back.
            Case "C_XFYB"

                txtfrmhelp = ""
                ' C_XFYB reverses C_XBYF. From (0, 1000) with StepSize 500 it targets (500, 500),
                ' which undoes that step.
                txtfrmhelp = txtfrmhelp + "Jog = 4                                                                                           " & vbCrLf & _
                                          "                                                                                                  " & vbCrLf & _
                                          "If B_8102_motion_done(intChoiceAxisNo1) = 0 And B_8102_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf & _
                                          "                                                                  " & vbCrLf & _
                                          "B_8102_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf & _
                                          "                                        " & vbCrLf & _
                                          "LastX = LastX + StepSize                                                                                   " & vbCrLf & _
                                          "LastY = LastY - StepSize                                                       " & vbCrLf & _
                                          "                                                                                 " & vbCrLf & _
                                          "End If             "

        End Select


        ' This sub only sets the text of TextBox1 on frmhelpa. It does not show or focus that
        ' form.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub

End Class
