' Maps a control key string to a block of text that shows, as Visual Basic source, the statements
' tied to that control, and puts that text into TextBox1 of frmhelpa. frmhelp_txt picks the text
' by key, builds it in the field txtfrmhelp, and copies the field to the text box as its final
' step, so txtfrmhelp keeps the last text between calls. The texts cover velocity profile and
' direction choices, circular interpolation parameters, zooming and panning of DXYGraph1,
' operating modes, position readout and reset, and single-axis and diagonal jogging through
' B_8154_ calls. None of these statements is executed here; they exist only as displayed strings.
Partial Friend Class TwoDMotion54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the help text for the key in sendbox and shows it. A key that matches no Case label
    ''' leaves txtfrmhelp unchanged, so the text box shows whatever the field held before, which is
    ''' the previous key's text after an earlier call.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        ' Keys are compared to the Case labels under the project's Option Compare setting, which
        ' is case-sensitive by default. Short texts are assigned in one statement; longer ones
        ' clear txtfrmhelp and then append lines.
        Select Case sendbox

            ' The T-curve key shows profile value 0 and the S-curve key shows 1, each stored per
            ' axis at index intChoiceAxisNo1.
            Case "Vel_T_Curve"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"

            Case "Vel_S_Curve"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"

            ' The direction keys show srtDIR set to 0 for the CW key and 1 for the CCW key.
            Case "DIR_CW"
                txtfrmhelp = "srtDIR = 0"

            Case "DIR_CCW"
                txtfrmhelp = "srtDIR = 1"

            ' Each circular-move parameter text shows a text box's Text converted with CDbl and
            ' stored in a per-card array. For example, a Start_Velocity text of "500" is stored as
            ' 500 at index intChoiceCardNo1.
            Case "T_SVel"
                txtfrmhelp = "Two_axis_circular_move_speed_min(intChoiceCardNo1) = CDbl(Start_Velocity.Text)"

            Case "T_MVel"
                txtfrmhelp = "Two_axis_circular_move_speed_max(intChoiceCardNo1) = CDbl(Maximum_Velocity.Text)"

            ' Of the two center positions, the X text uses index intChoiceCardNo1 and the Y text
            ' uses intChoiceCardNo2. The two end-position texts further down follow the same
            ' pairing.
            Case "Pos_Center_X"
                txtfrmhelp = "Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)"

            Case "Pos_Center_Y"
                txtfrmhelp = "Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)"

            ' The T_ keys show the acceleration and deceleration times read from T_Acceleration
            ' and T_Deceleration.
            Case "T_Tacc"
                txtfrmhelp = "Two_axis_circular_move_time_acc(intChoiceCardNo1) = CDbl(T_Acceleration.Text)"

            Case "T_Tdec"
                txtfrmhelp = "Two_axis_circular_move_time_dec(intChoiceCardNo1) = CDbl(T_Deceleration.Text)"

            ' The S_ keys show the vsacc and vsdec entries read from S_Acceleration and
            ' S_Deceleration.
            Case "S_Sacc"
                txtfrmhelp = "Two_axis_circular_move_s_vsacc(intChoiceCardNo1) = CDbl(S_Acceleration.Text)"

            Case "S_Sdec"
                txtfrmhelp = "Two_axis_circular_move_s_vsdec(intChoiceCardNo1) = CDbl(S_Deceleration.Text)"

            ' The end-position texts take their values from Distance1 and Distance2.
            Case "Distance1"
                txtfrmhelp = "Two_axis_circular_move_end_pos1(intChoiceCardNo1) = CDbl(Distance1.Text)"

            Case "Distance2"
                txtfrmhelp = "Two_axis_circular_move_end_pos2(intChoiceCardNo2) = CDbl(Distance2.Text)"

            ' This text reads all four axis limits of DXYGraph1 and finds each axis's range and
            ' center. It then sets each axis to its center plus and minus the full range. Example:
            ' X from 0 to 100 gives rangeX 100 and posx_c 50, so the new limits are -50 and 150,
            ' twice the old width around the same center.
            Case "XY_Enlargement"
                ' The field must be cleared first because the lines below append to txtfrmhelp,
                ' which still holds the previous call's text. Without this, the new text would be
                ' added after the old one.
                txtfrmhelp = ""
                ' Each appended line is padded with spaces and ends in vbCrLf, so the text box
                ' shows one statement per line with the trailing spaces kept.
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
                ' The center is min plus half the range. For example, min(1) -20 and max(1) 20
                ' give rangeY 40 and posy_c 0.
                txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf

            ' This text uses the same setup as the one above but sets each axis to its center plus
            ' and minus a quarter of the range. Example: X from 0 to 100 gives center 50 and new
            ' limits 25 and 75, half the old width.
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
                ' rangeX / 4 on each side makes the new width rangeX / 2. A view 200 wide becomes
                ' 100 wide.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf

            ' This text keeps the current width and height but moves the center of the view to the
            ' command positions, each divided by 1000 and passed through CInt.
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
                ' Example: a Command_Position_1 text of "25000" gives CInt(25) = 25; with rangeX
                ' 100 the new X limits are 75 and -25. CInt rounds a half to the even neighbour,
                ' so "2500" gives 2.5 and then 2.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + (rangeX / 2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - (rangeX / 2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + (rangeY / 2)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - (rangeY / 2)" & vbCrLf

            ' This text shifts both Y limits up by a quarter of the Y range and leaves X alone. Y
            ' from 0 to 40 becomes 10 to 50, so the height stays 40.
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
                ' Both limits get the same offset, which is what keeps the range unchanged. This
                ' differs from the zoom texts, which recompute the limits from the center.
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf

            ' This text shifts both Y limits down by a quarter of the Y range. Y from 0 to 40
            ' becomes -10 to 30.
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

            ' This text shifts both X limits up by a quarter of the X range and leaves Y alone. X
            ' from 0 to 100 becomes 25 to 125.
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
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = max(0) + (rangeX / 4)" & vbCrLf
                txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = min(0) + (rangeX / 4)" & vbCrLf

            ' This text shifts both X limits down by a quarter of the X range. X from 0 to 100
            ' becomes -25 to 75.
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

            ' The card-change text shows intChoiceCardNo raised by one, with no bound shown.
            Case "Next_Card"
                txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"

            ' The two jog-type keys show JogType 1 for step jogging and 2 for continuous jogging.
            ' The jog texts below branch on these two values.
            Case "B_IJog"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "JogType = 1 'Increamental TYpe             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf

            Case "B_CJog"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "JogType = 2 'Continuous Type             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
            ' Mode 0 enables the home, interpolation command, velocity profile, direction,
            ' interpolation parameter, distance and position-distance frames. It disables the jog
            ' command, jog type and jog setting frames.
            Case "O_Mode0"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 0                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Home.Enabled = True                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Command.Enabled = True     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Command.Enabled = False              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Type.Enabled = False                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Vel_Profile.Enabled = True               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_DIR.Enabled = True                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Setting.Enabled = False              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Distance.Enabled = True                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Pos_Dist.Enabled = True                  " & vbCrLf
            ' Mode 1 matches mode 0 except that Frm_DIR and Frm_Pos_Dist are disabled.
            Case "O_Mode1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 1                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Home.Enabled = True                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Command.Enabled = True     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Command.Enabled = False              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Type.Enabled = False                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Vel_Profile.Enabled = True               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_DIR.Enabled = False                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Setting.Enabled = False              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Parameters.Enabled = True  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Distance.Enabled = True                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Pos_Dist.Enabled = False                 " & vbCrLf
            ' Mode 2 reverses mode 0: only the three jog frames are enabled and every other listed
            ' frame is disabled.
            Case "O_Mode2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "OpMode = 2                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                             " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Home.Enabled = False                     " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Command.Enabled = False    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Command.Enabled = True               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Type.Enabled = True                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Vel_Profile.Enabled = False              " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_DIR.Enabled = False                      " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Jog_Setting.Enabled = True               " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Interpolation_Parameters.Enabled = False " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Distance.Enabled = False                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "Frm_Pos_Dist.Enabled = False                 " & vbCrLf
            ' StepSize, read here from T_Step, is the distance each step jog and each diagonal jog
            ' text moves.
            Case "T_Step"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "StepSize = CDbl(T_Step.Text)                 " & vbCrLf
            ' The command readouts fetch each axis's command value with B_8154_get_command into
            ' CurPosX or CurPosY. They show it with Str, which puts a leading space before a
            ' non-negative number, as in " 5".
            Case "T_CmdX"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_command(intChoiceAxisNo1, CurPosX)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "T_CmdX.Text = Str(CurPosX)                       " & vbCrLf
            Case "T_CmdY"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_command(intChoiceAxisNo2, CurPosY)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "T_CmdY.Text = Str(CurPosY)                        " & vbCrLf
            ' The actual-position readouts use B_8154_get_position in the same way, for axis
            ' intChoiceAxisNo1 or intChoiceAxisNo2.
            Case "T_CurX"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_position(intChoiceAxisNo1, CurPosX)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "T_CurX.Text = Str(CurPosX)                        " & vbCrLf
            Case "T_CurY"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_get_position(intChoiceAxisNo2, CurPosY)    " & vbCrLf
                txtfrmhelp = txtfrmhelp & "T_CurY.Text = Str(CurPosY)                        " & vbCrLf
            ' This text resets the command value of both selected axes to 0.
            Case "C_Clear_Command"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_set_command(intChoiceAxisNo1, 0)           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_command(intChoiceAxisNo2, 0)           " & vbCrLf
            ' This text resets the position value of both selected axes to 0, separately from the
            ' command value.
            Case "C_Clear"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "B_8154_set_position(intChoiceAxisNo1, 0)          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_set_position(intChoiceAxisNo2, 0)          " & vbCrLf
            ' This text sets Jog to 7 and drives axis intChoiceAxisNo1 with negated distance and
            ' speeds. The other single-axis texts use Jog 5, 8 and 6.
            Case "C_XB"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 7                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                ' In step mode a move of -StepSize starts only while B_8154_motion_done returns 0
                ' for the axis. JogTacc is passed as both the acceleration and the deceleration
                ' time.
                txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8154_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8154_start_tr_move(intChoiceAxisNo1, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                ' In continuous mode the CJog flag lets sv_move start only on the first call.
                ' Later calls, made while CJog is True, only adjust i. Both speeds are negated for
                ' this direction.
                txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8154_sv_move(intChoiceAxisNo1, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
                ' i grows while JogMVel * i ^ 2 stays below MaxSpeedLimit. Example: JogMVel 1000,
                ' MaxSpeedLimit 10000 and a start of i = 1 give checks of 1000, 4000 and 9000,
                ' raising i to 4; the next check, 16000, stops the growth.
                txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
            ' This text matches the one for C_XB but sets Jog to 5 and passes StepSize and both
            ' speeds unnegated.
            Case "C_XF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 5                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8154_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8154_start_tr_move(intChoiceAxisNo1, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8154_sv_move(intChoiceAxisNo1, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
            ' This text sets Jog to 8 and moves axis intChoiceAxisNo2 with negated step and
            ' speeds. Its continuous branch shares the CJog and i logic of the X texts.
            Case "C_YB"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 8                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8154_start_tr_move(intChoiceAxisNo2, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8154_sv_move(intChoiceAxisNo2, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
            ' This text sets Jog to 6 and moves axis intChoiceAxisNo2 with positive step and
            ' speeds.
            Case "C_YF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 6                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    B_8154_start_tr_move(intChoiceAxisNo2, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8154_sv_move(intChoiceAxisNo2, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
            ' The diagonal texts set Jog to 1 through 4. When B_8154_motion_done returns 0 for
            ' both axes, each starts one two-axis move on card intChoiceCardNo1.
            Case "C_XFYF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 1                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If B_8154_motion_done(intChoiceAxisNo1) = 0 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
                ' The target is computed from the stored LastX and LastY, not from a position read
                ' back from the card. Those two values therefore have to advance with every move.
                ' Example: LastX 0, LastY 0 and StepSize 500 give target (500, 500).
                txtfrmhelp = txtfrmhelp & "B_8154_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
                ' After the move starts, both stored values move by StepSize, so the next diagonal
                ' jog starts from (500, 500) in the example above.
                txtfrmhelp = txtfrmhelp & "LastX = LastX + StepSize                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastY = LastY + StepSize                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If                                                                                        " & vbCrLf

            ' This text lowers X and raises Y by StepSize. From (500, 500) with StepSize 500 the
            ' target is (0, 1000), and LastX and LastY become those values.
            Case "C_XBYF"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 2                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If B_8154_motion_done(intChoiceAxisNo1) = 0 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastX = LastX - StepSize                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastY = LastY + StepSize                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
                ' This text and the next two end with "End If" and trailing spaces but no vbCrLf,
                ' unlike the texts above.
                txtfrmhelp = txtfrmhelp & "End If             "

            ' This text lowers both X and Y by StepSize. From (0, 1000) with StepSize 500 the
            ' target is (-500, 500).
            Case "C_XBYB"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 3                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If B_8154_motion_done(intChoiceAxisNo1) = 0 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastX = LastX - StepSize                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastY = LastY - StepSize                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If             "

            ' This text raises X and lowers Y by StepSize. From (-500, 500) with StepSize 500 the
            ' target is (0, 0).
            Case "C_XFYB"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Jog = 4                                                                                           " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "If B_8154_motion_done(intChoiceAxisNo1) = 0 And B_8154_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
                txtfrmhelp = txtfrmhelp & "B_8154_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastX = LastX + StepSize                                                                                   " & vbCrLf
                txtfrmhelp = txtfrmhelp & "LastY = LastY - StepSize                                                       " & vbCrLf
                txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
                txtfrmhelp = txtfrmhelp & "End If             "
        End Select

        ' This replaces the whole content of the text box with txtfrmhelp, so only the latest text
        ' is shown. For an unmatched key, the unchanged field is written again.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

End Class
