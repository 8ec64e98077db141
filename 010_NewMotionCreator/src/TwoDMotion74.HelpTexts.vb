' Maps a control key, such as a button or text box name, to a block of Visual Basic source text
' that mirrors what that control does, and shows that text in a help text box. One method does all
' the work: it picks one case of a Select Case, builds the snippet in the form-level field
' txtfrmhelp, and then copies that field into TextBox1 of frmhelpa. The snippets are string
' literals for display only, so nothing in them runs here, and motion cards, graph axes and form
' frames are left as they are. Because txtfrmhelp is shared form state that persists between
' calls, a key with no matching case leaves the previous snippet in place, and the help box shows
' that snippet again.
Partial Friend Class TwoDMotion74
    Inherits Form

    ''' <summary>
    ''' Takes the key in sendbox and shows exactly one snippet per call. The text is built
    ''' completely in txtfrmhelp first, and the text box is assigned only once at the end, so the
    ''' box never shows a half-built snippet. Every branch either replaces the field with one "=" or
    ''' starts from "" and appends, so nothing from an earlier key is mixed into a newly matched
    ''' one.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' A key must equal a Case label to match. A key that matches none, including Nothing,
        ' skips every branch without an error, and txtfrmhelp still holds the text from the last
        ' call.
        Select Case sendbox
            ' The one-line cases replace the whole field with a single "=". The profile value
            ' shown is 0 for Vel_T_Curve and 1 for Vel_S_Curve, each indexed by intChoiceAxisNo1.
            Case "Vel_T_Curve"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            ' The direction keys show srtDIR taking 0 for DIR_CW and 1 for DIR_CCW.
            Case "DIR_CW"
                txtfrmhelp = "srtDIR = 0"
            Case "DIR_CCW"
                txtfrmhelp = "srtDIR = 1"
            ' Each parameter snippet shows a text box value converted with CDbl and stored in an
            ' array slot picked by a card index. CDbl throws on text that is not a number, but
            ' here the expression is only displayed and is never evaluated.
            Case "T_SVel"
                txtfrmhelp = "Two_axis_circular_move_speed_min(intChoiceCardNo1) = CDbl(Start_Velocity.Text)"
            Case "T_MVel"
                txtfrmhelp = "Two_axis_circular_move_speed_max(intChoiceCardNo1) = CDbl(Maximum_Velocity.Text)"
            Case "Pos_Center_X"
                txtfrmhelp = "Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)"
            Case "Pos_Center_Y"
                txtfrmhelp = "Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)"
            Case "T_Tacc"
                txtfrmhelp = "Two_axis_circular_move_time_acc(intChoiceCardNo1) = CDbl(T_Acceleration.Text)"
            Case "T_Tdec"
                txtfrmhelp = "Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Deceleration.Text)"
            Case "S_Sacc"
                txtfrmhelp = "Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Acceleration.Text)"
            Case "S_Sdec"
                txtfrmhelp = "Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Deceleration.Text)"
            Case "Distance1"
                txtfrmhelp = "Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)"
            Case "Distance2"
                txtfrmhelp = "Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)"
            ' The multi-line snippets reset the field to "" and then append lines that end in
            ' vbCrLf, so each source line shows on its own row. The trailing spaces only pad the
            ' lines to a similar width and carry no meaning.
            Case "XY_Enlargement"
                txtfrmhelp = ""
                txtfrmhelp &= "'Zoom In                                   " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                ' Every graph snippet first copies the current axis bounds into max and min, with
                ' index 0 for X and index 1 for Y, and then derives the range and center from
                ' those copies.
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                ' In this snippet each axis becomes twice as wide around its old center. For
                ' example, X bounds 0 to 100 give rangeX 100 and posx_c 50, so the new bounds are
                ' 50 - 100 = -50 and 50 + 100 = 150.
                txtfrmhelp &= "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf
            ' The XY_Reduce snippet uses the same setup lines as XY_Enlargement. Only its final
            ' four lines use a different factor.
            Case "XY_Reduce"
                txtfrmhelp = ""
                txtfrmhelp &= "'Zoom Out                                  " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                ' In this snippet each axis becomes half as wide around the same center. With X
                ' bounds 0 to 100, the new bounds are 50 - 25 = 25 and 50 + 25 = 75.
                txtfrmhelp &= "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf
            ' XY_Move_Def keeps each axis span but moves the center to the current command
            ' position of that axis, divided by 1000.
            Case "XY_Move_Def"
                txtfrmhelp = ""
                txtfrmhelp &= "'XY_Move_Def                                  " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                ' CInt rounds half to even after the division. For example, Command_Position_1
                ' reading 12500 gives 12.5, which rounds to 12, so with rangeX 100 the new X
                ' bounds are 12 - 50 = -38 and 12 + 50 = 62. CDbl throws if the text box holds
                ' text that is not a number.
                txtfrmhelp &= "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + (rangeX / 2)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - (rangeX / 2)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + (rangeY / 2)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - (rangeY / 2)" & vbCrLf
            ' The four pan snippets move both bounds of one axis by the same quarter of its range,
            ' so the span stays the same.
            Case "Y_Move_UP"
                txtfrmhelp = ""
                txtfrmhelp &= "'Y_Move_UP                                  " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                ' For example, Y bounds 0 to 100 give rangeY 100, and both bounds move up by 25,
                ' to 25 and 125.
                txtfrmhelp &= "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf
            ' Y_Move_DOWN mirrors Y_Move_UP with a minus sign, so Y bounds 0 to 100 become -25 and
            ' 75.
            Case "Y_Move_DOWN"
                txtfrmhelp = ""
                txtfrmhelp &= "'Y_Move_DOWN                                  " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Maximum = max(1) - (rangeY / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.YAxis.Minimum = min(1) - (rangeY / 4)" & vbCrLf
            ' X_Move_UP moves the X bounds up by a quarter of rangeX, so X bounds 0 to 100 become
            ' 25 and 125. The Y axis is not touched.
            Case "X_Move_UP"
                txtfrmhelp = ""
                txtfrmhelp &= "'X_Move_UP                                  " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)" & vbCrLf
            ' X_Move_DOWN moves the X bounds down by the same quarter of rangeX, so X bounds 0 to
            ' 100 become -25 and 75.
            Case "X_Move_DOWN"
                txtfrmhelp = ""
                txtfrmhelp &= "'X_Move_DOWN                                 " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
                txtfrmhelp &= "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "Dim rangeX, rangeY As Double               " & vbCrLf
                txtfrmhelp &= "rangeX = max(0) - min(0)                   " & vbCrLf
                txtfrmhelp &= "rangeY = max(1) - min(1)                   " & vbCrLf
                txtfrmhelp &= "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp &= "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Maximum = max(0) - (rangeX / 4)" & vbCrLf
                txtfrmhelp &= "DXYGraph1.XAxis.Minimum = min(0) - (rangeX / 4)" & vbCrLf
            ' The Next_Card snippet shows the selected card index going up by one and does not
            ' show a wrap or limit.
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
            ' The JogType value shown here is the one the jog snippets below test. 1 chooses the
            ' single-step branch, and 2 chooses the continuous branch.
            Case "B_IJog"
                txtfrmhelp = ""
                txtfrmhelp &= "JogType = 1 'Increamental TYpe             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
            Case "B_CJog"
                txtfrmhelp = ""
                txtfrmhelp &= "JogType = 2 'Continuous Type             " & vbCrLf
                txtfrmhelp &= "                                           " & vbCrLf
            ' Each OpMode snippet lists the Enabled state of the same ten frames, so the modes can
            ' be compared line by line. In mode 0 every frame is on except the three jog frames.
            Case "O_Mode0"
                txtfrmhelp = ""
                txtfrmhelp &= "OpMode = 0                                   " & vbCrLf
                txtfrmhelp &= "                                             " & vbCrLf
                txtfrmhelp &= "Frm_Home.Enabled = True                      " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Command.Enabled = True     " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Command.Enabled = False              " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Type.Enabled = False                 " & vbCrLf
                txtfrmhelp &= "Frm_Vel_Profile.Enabled = True               " & vbCrLf
                txtfrmhelp &= "Frm_DIR.Enabled = True                       " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Setting.Enabled = False              " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf
                txtfrmhelp &= "Frm_Distance.Enabled = True                  " & vbCrLf
                txtfrmhelp &= "Frm_Pos_Dist.Enabled = True                  " & vbCrLf
            ' Mode 1 shows the same states as mode 0, except that Frm_DIR and Frm_Pos_Dist are
            ' shown as disabled.
            Case "O_Mode1"
                txtfrmhelp = ""
                txtfrmhelp &= "OpMode = 1                                   " & vbCrLf
                txtfrmhelp &= "                                             " & vbCrLf
                txtfrmhelp &= "Frm_Home.Enabled = True                      " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Command.Enabled = True     " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Command.Enabled = False              " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Type.Enabled = False                 " & vbCrLf
                txtfrmhelp &= "Frm_Vel_Profile.Enabled = True               " & vbCrLf
                txtfrmhelp &= "Frm_DIR.Enabled = False                      " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Setting.Enabled = False              " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf
                txtfrmhelp &= "Frm_Distance.Enabled = True                  " & vbCrLf
                txtfrmhelp &= "Frm_Pos_Dist.Enabled = False                 " & vbCrLf
            ' Mode 2 reverses the pattern. Only the three jog frames are shown as enabled, and
            ' homing, interpolation, profile, direction, distance and position frames are shown as
            ' disabled.
            Case "O_Mode2"
                txtfrmhelp = ""
                txtfrmhelp &= "OpMode = 2                                   " & vbCrLf
                txtfrmhelp &= "                                             " & vbCrLf
                txtfrmhelp &= "Frm_Home.Enabled = False                     " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Command.Enabled = False    " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Command.Enabled = True               " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Type.Enabled = True                  " & vbCrLf
                txtfrmhelp &= "Frm_Vel_Profile.Enabled = False              " & vbCrLf
                txtfrmhelp &= "Frm_DIR.Enabled = False                      " & vbCrLf
                txtfrmhelp &= "Frm_Jog_Setting.Enabled = True               " & vbCrLf
                txtfrmhelp &= "Frm_Interpolation_Parameters.Enabled = False " & vbCrLf
                txtfrmhelp &= "Frm_Distance.Enabled = False                 " & vbCrLf
                txtfrmhelp &= "Frm_Pos_Dist.Enabled = False                 " & vbCrLf
            ' StepSize, read from T_Step with CDbl, is the distance that the step-jog snippets
            ' pass to each move.
            Case "T_Step"
                txtfrmhelp = ""
                txtfrmhelp &= "StepSize = CDbl(T_Step.Text)                 " & vbCrLf
            ' The T_Cmd keys show the command value of an axis being read with B_8174_get_command,
            ' while the T_Cur keys below read B_8174_get_position instead. Str puts a leading
            ' space before a number that is not negative.
            Case "T_CmdX"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_get_command(intChoiceAxisNo1, CurPosX)    " & vbCrLf
                txtfrmhelp &= "T_CmdX.Text = Str(CurPosX)                       " & vbCrLf
            Case "T_CmdY"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_get_command(intChoiceAxisNo2, CurPosY)    " & vbCrLf
                txtfrmhelp &= "T_CmdY.Text = Str(CurPosY)                        " & vbCrLf
            Case "T_CurX"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_get_position(intChoiceAxisNo1, CurPosX)    " & vbCrLf
                txtfrmhelp &= "T_CurX.Text = Str(CurPosX)                        " & vbCrLf
            Case "T_CurY"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_get_position(intChoiceAxisNo2, CurPosY)    " & vbCrLf
                txtfrmhelp &= "T_CurY.Text = Str(CurPosY)                        " & vbCrLf
            ' C_Clear_Command shows both selected axes having their command value set to 0, and
            ' C_Clear does the same for position.
            Case "C_Clear_Command"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_set_command(intChoiceAxisNo1, 0)           " & vbCrLf
                txtfrmhelp &= "B_8174_set_command(intChoiceAxisNo2, 0)           " & vbCrLf
            Case "C_Clear"
                txtfrmhelp = ""
                txtfrmhelp &= "B_8174_set_position(intChoiceAxisNo1, 0)          " & vbCrLf
                txtfrmhelp &= "B_8174_set_position(intChoiceAxisNo2, 0)          " & vbCrLf
            ' The single-axis jog snippets set a Jog code first. In step mode a move starts only
            ' when B_8174_motion_done returns 0 for that axis, and the move uses -StepSize here to
            ' go backward. In continuous mode, B_8174_sv_move starts only while CJog is False, and
            ' the next line sets CJog to True, so repeated calls while CJog stays True do not
            ' restart the move.
            Case "C_XB"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 7                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "    B_8174_start_tr_move(intChoiceAxisNo1, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
                txtfrmhelp &= "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp &= "    If (CJog = False) Then B_8174_sv_move(intChoiceAxisNo1, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
                txtfrmhelp &= "    CJog = True                                                                                   " & vbCrLf
                ' i only grows while JogMVel * i ^ 2 stays under MaxSpeedLimit. For example, with
                ' JogMVel 1000 and a limit of 10000, the test passes at i = 3 (9000) and fails at
                ' i = 4 (16000), so the counter stops there.
                txtfrmhelp &= "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp &= "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp &= "    End If                                                                                        " & vbCrLf
                txtfrmhelp &= "End If                                                                                            " & vbCrLf
            ' C_XF is C_XB with Jog code 5 and positive StepSize and velocities on
            ' intChoiceAxisNo1.
            Case "C_XF"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 5                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If JogType = 1 And B_8174_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "    B_8174_start_tr_move(intChoiceAxisNo1, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
                txtfrmhelp &= "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp &= "    If (CJog = False) Then B_8174_sv_move(intChoiceAxisNo1, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
                txtfrmhelp &= "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp &= "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp &= "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp &= "    End If                                                                                        " & vbCrLf
                txtfrmhelp &= "End If                                                                                            " & vbCrLf
            ' C_YB uses Jog code 8 and negative values on intChoiceAxisNo2. C_YF below uses code 6
            ' with positive values on the same axis.
            Case "C_YB"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 8                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If JogType = 1 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "    B_8174_start_tr_move(intChoiceAxisNo2, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
                txtfrmhelp &= "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp &= "    If (CJog = False) Then B_8174_sv_move(intChoiceAxisNo2, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
                txtfrmhelp &= "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp &= "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp &= "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp &= "    End If                                                                                        " & vbCrLf
                txtfrmhelp &= "End If                                                                                            " & vbCrLf
            Case "C_YF"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 6                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If JogType = 1 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "    B_8174_start_tr_move(intChoiceAxisNo2, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
                txtfrmhelp &= "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp &= "    If (CJog = False) Then B_8174_sv_move(intChoiceAxisNo2, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
                txtfrmhelp &= "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp &= "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp &= "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp &= "    End If                                                                                        " & vbCrLf
                txtfrmhelp &= "End If                                                                                            " & vbCrLf
            ' The diagonal snippets set Jog codes 1 to 4 and start a move only when
            ' B_8174_motion_done returns 0 for both axes. They move both axes together on
            ' intChoiceCardNo1 toward LastX and LastY, offset by StepSize.
            Case "C_XFYF"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 1                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "                                                                  " & vbCrLf
                ' The target is built from the stored LastX and LastY, not from a position read
                ' back from the card. For example, LastX 0, LastY 0 and StepSize 10 give a target
                ' of (10, 10).
                txtfrmhelp &= "B_8174_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp &= "                                        " & vbCrLf
                ' LastX and LastY are updated only after the move call and only inside the If.
                ' This matches the target just sent, so the next press of the same key goes one
                ' more step, to (20, 20) in the example.
                txtfrmhelp &= "LastX = LastX + StepSize                                                                                   " & vbCrLf
                txtfrmhelp &= "LastY = LastY + StepSize                                                       " & vbCrLf
                txtfrmhelp &= "                                                                                 " & vbCrLf
                txtfrmhelp &= "End If                                                                                        " & vbCrLf
            ' C_XBYF uses Jog code 2 and moves X back and Y forward, so from (0, 0) with StepSize
            ' 10 it targets (-10, 10).
            Case "C_XBYF"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 2                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "                                                                  " & vbCrLf
                txtfrmhelp &= "B_8174_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp &= "                                        " & vbCrLf
                txtfrmhelp &= "LastX = LastX - StepSize                                                                                   " & vbCrLf
                txtfrmhelp &= "LastY = LastY + StepSize                                                       " & vbCrLf
                txtfrmhelp &= "                                                                                 " & vbCrLf
                txtfrmhelp &= "End If             "
            ' C_XBYB uses Jog code 3 and subtracts StepSize from both axes, so from (0, 0) it
            ' targets (-10, -10).
            Case "C_XBYB"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 3                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "                                                                  " & vbCrLf
                txtfrmhelp &= "B_8174_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp &= "                                        " & vbCrLf
                txtfrmhelp &= "LastX = LastX - StepSize                                                                                   " & vbCrLf
                txtfrmhelp &= "LastY = LastY - StepSize                                                       " & vbCrLf
                txtfrmhelp &= "                                                                                 " & vbCrLf
                txtfrmhelp &= "End If             "
            ' C_XFYB uses Jog code 4 and moves X forward and Y back, so from (0, 0) it targets
            ' (10, -10).
            Case "C_XFYB"
                txtfrmhelp = ""
                txtfrmhelp &= "Jog = 4                                                                                           " & vbCrLf
                txtfrmhelp &= "                                                                                                  " & vbCrLf
                txtfrmhelp &= "If B_8174_motion_done(intChoiceAxisNo1) = 0 And B_8174_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp &= "                                                                  " & vbCrLf
                txtfrmhelp &= "B_8174_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp &= "                                        " & vbCrLf
                txtfrmhelp &= "LastX = LastX + StepSize                                                                                   " & vbCrLf
                txtfrmhelp &= "LastY = LastY - StepSize                                                       " & vbCrLf
                txtfrmhelp &= "                                                                                 " & vbCrLf
                txtfrmhelp &= "End If             "
        End Select

        ' This line runs for every key, including keys that matched no case, so the help box
        ' always shows the current content of txtfrmhelp.
        frmhelpa.TextBox1.Text = txtfrmhelp


    End Sub

End Class
