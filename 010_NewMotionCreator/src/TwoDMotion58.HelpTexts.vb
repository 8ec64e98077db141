' Builds the help text shown for each control of a two-axis motion form and puts it into the help
' window. One Select Case maps a control key to a multi-line string held in the shared field
' txtfrmhelp. The strings are readable listings of statements: how a velocity, position or timing
' setting reaches a per-axis or per-card array, how the XY graph axes are rescaled or shifted, and
' how jog, clear and readback buttons call the B_8158_ routines. Each multi-line case empties the
' field before appending its lines. The final assignment copies whatever the field holds into
' frmhelpa.TextBox1.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Friend Class TwoDMotion58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Only assigns strings and never runs the statements it describes, so changing a help text
	''' cannot change motion behaviour, and a changed handler needs its text updated here by hand.
	''' The sendbox argument picks the text; it matches the Case labels as written.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		
		' There is no Case Else, so a key that matches no label leaves txtfrmhelp as it was, and
		' the text from the previous call is shown again.
		Select Case sendbox
			'Proflie Tab Setting
			Case "Vel_T_Curve"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
			Case "Vel_S_Curve"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
			' Direction keys show the value given to srtDIR: 0 for the CW key and 1 for the CCW
			' key.
			Case "DIR_CW"
				txtfrmhelp = "srtDIR = 0"
			Case "DIR_CCW"
				txtfrmhelp = "srtDIR = 1"
			' From here to the Distance2 key, each text shows one text box converted with CDbl and
			' stored in a two-axis circular-move array indexed by a card number. A box holding
			' non-numeric text would make that CDbl throw.
			Case "T_SVel"
				txtfrmhelp = "Two_axis_circular_move_speed_min(intChoiceCardNo1) = CDbl(Start_Velocity.Text)"
			Case "T_MVel"
				txtfrmhelp = "Two_axis_circular_move_speed_max(intChoiceCardNo1) = CDbl(Maximum_Velocity.Text)"
			' The centre and end-point texts come in pairs. The first coordinate is shown indexed
			' by intChoiceCardNo1 and the second by intChoiceCardNo2, exactly as the strings read.
			Case "Pos_Center_X"
				txtfrmhelp = "Two_axis_circular_move_center_pos1(intChoiceCardNo1) = CDbl(Pos_Center_X.Text)"
			Case "Pos_Center_Y"
				txtfrmhelp = "Two_axis_circular_move_center_pos2(intChoiceCardNo2) = CDbl(Pos_Center_Y.Text)"
			' The T-curve timing keys show the acceleration and deceleration times. The S-curve
			' keys below show the s_vsacc and s_vsdec fields instead.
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
				
			' The graph keys show one pattern. Read the four axis limits into max(0), min(0),
			' max(1) and min(1), take the span and the centre of each axis, then write new limits.
			Case "XY_Enlargement"
				' Emptying the field before appending keeps text left over from an earlier key out
				' of this listing.
				txtfrmhelp = ""
				' A leading apostrophe makes the first line read as a VB comment title. The
				' trailing spaces pad the lines and are part of the displayed text.
				txtfrmhelp = txtfrmhelp & "'Zoom In                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "max(0) = DXYGraph1.XAxis.Maximum           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "min(0) = DXYGraph1.XAxis.Minimum           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "max(1) = DXYGraph1.YAxis.Maximum           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "min(1) = DXYGraph1.YAxis.Minimum           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
				' rangeX and rangeY are the visible spans. They feed both the centre and the new
				' limits, so the new view is relative to the current one.
				txtfrmhelp = txtfrmhelp & "Dim rangeX, rangeY As Double               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "rangeX = max(0) - min(0)                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "rangeY = max(1) - min(1)                   " & vbCrLf
				' Centre is the minimum plus half the span. For an X axis from 0 to 100, rangeX =
				' 100 and posx_c = 50.
				txtfrmhelp = txtfrmhelp & "posx_c = min(0) + (rangeX / 2)             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "posy_c = min(1) + (rangeY / 2)             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
				' New limits sit a full span either side of the centre, which doubles the visible
				' width. With 0 to 100 the axis becomes -50 to 150.
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY)" & vbCrLf
			' Follows the same read-span-centre steps as the previous key but uses a quarter span
			' at the end.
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
				' A quarter span either side of the centre halves the visible width. With 0 to
				' 100, posx_c = 50 and the axis becomes 25 to 75.
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = posx_c + (rangeX / 4)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = posx_c - (rangeX / 4)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = posy_c + (rangeY / 4)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = posy_c - (rangeY / 4)" & vbCrLf
				
			' Recentres the view on the commanded position and keeps the current spans.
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
				' The command position text is divided by 1000 and rounded with CInt before adding
				' half the span. For "25000", that gives 25, and a span of 100 gives 75 to -25.
				' CInt rounds halves to even, so 2.5 becomes 2.
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Maximum = CInt(CDbl(Command_Position_1.Text) / 1000) + (rangeX / 2)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.XAxis.Minimum = CInt(CDbl(Command_Position_1.Text) / 1000) - (rangeX / 2)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = CInt(CDbl(Command_Position_2.Text) / 1000) + (rangeY / 2)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = CInt(CDbl(Command_Position_2.Text) / 1000) - (rangeY / 2)" & vbCrLf
			' The Y pan keys move both Y limits by the same quarter span, so the height stays
			' unchanged. The computed centres are listed but not used by the final two lines.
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
				' With Y from 0 to 100, rangeY = 100, so the axis becomes 25 to 125. The DOWN key
				' below subtracts instead, giving -25 to 75.
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Maximum = max(1) + (rangeY / 4)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "DXYGraph1.YAxis.Minimum = min(1) + (rangeY / 4)" & vbCrLf
				
			' Mirror of the Y UP text, with the quarter span subtracted from both Y limits.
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
				
			' The X pan keys apply the same quarter-span shift to the X limits only. The Y axis is
			' read but left untouched in the listing.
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
				' With X from 0 to 100, this shows 25 to 125. The X DOWN key shows -25 to 75.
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
				
				'Frame
			Case "Next_Card"
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
			' The jog-type keys show the JogType codes the jog button texts below test: 1 for
			' incremental and 2 for continuous.
			Case "B_IJog"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "JogType = 1 'Increamental TYpe             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
			Case "B_CJog"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "JogType = 2 'Continuous Type             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                           " & vbCrLf
			' The three mode texts list which frames are enabled for each OpMode value. Modes 0
			' and 1 differ only in Frm_DIR and Frm_Pos_Dist, which mode 1 disables.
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
			' Mode 2 is the jog mode. It enables the jog frames and disables every frame that
			' modes 0 and 1 enable.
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
			' StepSize, set from T_Step, is the distance used by the incremental and diagonal jog
			' texts below.
			Case "T_Step"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "StepSize = CDbl(T_Step.Text)                 " & vbCrLf
			' The T_Cmd keys show a read through B_8158_get_command. The T_Cur keys show
			' B_8158_get_position, each written to its box with Str. Str puts a leading space
			' before non-negative numbers.
			Case "T_CmdX"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_get_command(intChoiceAxisNo1, CurPosX)    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "T_CmdX.Text = Str(CurPosX)                       " & vbCrLf
			Case "T_CmdY"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_get_command(intChoiceAxisNo2, CurPosY)    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "T_CmdY.Text = Str(CurPosY)                        " & vbCrLf
			Case "T_CurX"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_get_position(intChoiceAxisNo1, CurPosX)    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "T_CurX.Text = Str(CurPosX)                        " & vbCrLf
			Case "T_CurY"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_get_position(intChoiceAxisNo2, CurPosY)    " & vbCrLf
				txtfrmhelp = txtfrmhelp & "T_CurY.Text = Str(CurPosY)                        " & vbCrLf
			' Zeroes the value set by B_8158_set_command on both chosen axes. The next key zeroes
			' the value set by B_8158_set_position in the same way.
			Case "C_Clear_Command"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_set_command(intChoiceAxisNo1, 0)           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_set_command(intChoiceAxisNo2, 0)           " & vbCrLf
			Case "C_Clear"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8158_set_position(intChoiceAxisNo1, 0)          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_set_position(intChoiceAxisNo2, 0)          " & vbCrLf
			' Each single-axis jog text sets a Jog code: 5 for X forward, 6 for Y forward, 7 for X
			' back and 8 for Y back. The diagonal keys further down use 1 to 4.
			Case "C_XB"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 7                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				' Incremental jog starts a step only while the listed B_8158_motion_done returns 0
				' for that axis. The move is relative: minus StepSize for the back keys and plus
				' StepSize for the forward keys.
				txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8158_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_start_tr_move(intChoiceAxisNo1, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
				' Continuous jog sends B_8158_sv_move only while CJog is False and then sets it
				' True, so repeated presses do not restart the move. Back keys negate both speeds.
				txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8158_sv_move(intChoiceAxisNo1, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
				' The counter i rises while JogMVel * i^2 stays below MaxSpeedLimit. With JogMVel
				' 1000 and a limit of 10000, the products 1000, 4000 and 9000 pass, but 16000
				' fails, so i stops at 4.
				txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
			' Same as the X back text, but with Jog = 5 and positive step and speeds on the first
			' axis.
			Case "C_XF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 5                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8158_motion_done(intChoiceAxisNo1) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_start_tr_move(intChoiceAxisNo1, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8158_sv_move(intChoiceAxisNo1, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
			' Same listing applied to intChoiceAxisNo2, with Jog = 8 and negative step and speeds.
			Case "C_YB"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 8                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_start_tr_move(intChoiceAxisNo2, -StepSize, JogSVel, JogMVel, JogTacc, JogTacc)         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8158_sv_move(intChoiceAxisNo2, -JogSVel, -JogMVel, JogTacc, JogTacc) " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
				
			' Y forward on intChoiceAxisNo2, with Jog = 6 and positive step and speeds.
			Case "C_YF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 6                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If JogType = 1 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8158_start_tr_move(intChoiceAxisNo2, StepSize, JogSVel, JogMVel, JogTacc, JogTacc)          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "ElseIf JogType = 2 Then                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If (CJog = False) Then B_8158_sv_move(intChoiceAxisNo2, JogSVel, JogMVel, JogTacc, JogTacc)   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    CJog = True                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    If JogMVel * i ^ 2 < MaxSpeedLimit Then                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "        i = i + 1                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    End If                                                                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                                            " & vbCrLf
			' Diagonal jog texts need both axes to report 0 from B_8158_motion_done before a new
			' two-axis move is issued.
			Case "C_XFYF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 1                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If B_8158_motion_done(intChoiceAxisNo1) = 0 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				' The xy move takes absolute targets built from LastX and LastY plus or minus
				' StepSize, and it is issued on intChoiceCardNo1, not on an axis number.
				txtfrmhelp = txtfrmhelp & "B_8158_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
				' LastX and LastY are advanced after the move so that the next press continues
				' from the new target. From 0 with a step of 5, the target becomes 5 and then 10.
				txtfrmhelp = txtfrmhelp & "LastX = LastX + StepSize                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastY = LastY + StepSize                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                                        " & vbCrLf
			' Moves back in X and forward in Y. This listing and the next two end without a final
			' line break.
			Case "C_XBYF"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 2                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If B_8158_motion_done(intChoiceAxisNo1) = 0 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY + StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastX = LastX - StepSize                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastY = LastY + StepSize                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If             "
			' Both coordinates step back, so LastX and LastY each drop by StepSize.
			Case "C_XBYB"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 3                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If B_8158_motion_done(intChoiceAxisNo1) = 0 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_start_tr_move_xy(intChoiceCardNo1, LastX - StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastX = LastX - StepSize                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastY = LastY - StepSize                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If             "
			' Moves forward in X and back in Y.
			Case "C_XFYB"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Jog = 4                                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "If B_8158_motion_done(intChoiceAxisNo1) = 0 And B_8158_motion_done(intChoiceAxisNo2) = 0 Then                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8158_start_tr_move_xy(intChoiceCardNo1, LastX + StepSize, LastY - StepSize, JogSVel, JogMVel, JogTacc, JogTacc)                                                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                        " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastX = LastX + StepSize                                                                                   " & vbCrLf
				txtfrmhelp = txtfrmhelp & "LastY = LastY - StepSize                                                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If             "
				
		End Select
		
		' Runs after every case, including no match, so the help box always shows the current
		' contents of txtfrmhelp.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
End Class
