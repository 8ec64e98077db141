' Shows help text for the Operate34 form's controls. Each MouseDown handler reacts to a
' right-click by passing the control's name to frmhelp_txt. That routine picks a fixed string,
' mostly a short code snippet showing what the control sets or reads, and writes it into
' frmhelpa.TextBox1. The text passes through the shared txtfrmhelp field, so whatever a Case
' leaves there is what the box shows. A separate button opens or closes the Velocity34 window and
' keeps that state in its own caption.
Option Strict Off
Option Explicit On
Partial Friend Class Operate34
	Inherits System.Windows.Forms.Form

	'------------------------------------------------------
	
	Private Sub S_Deceleration_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
		'------------------------------------------------------
		'設定減速度
		If Not DefInstance.IsInitializing Then Exit Sub
		' The handler only gets this far while DefInstance.IsInitializing is True. Any button
		' other than right falls through and does nothing.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The string must match a Case label in frmhelp_txt exactly, or the help box keeps
			' whatever text it showed before.
			Call frmhelp_txt("S_Deceleration")
		End If
	End Sub
	
	
	Private Sub Move_Delay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
		'------------------------------------------------------
		'設定操作過程中的等待時間
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The Move_Delay snippet reads the text box with CDbl and stores it per axis, indexed
			' by intChoiceAxisNo, the same pattern as the other motion parameters.
			Call frmhelp_txt("Move_Delay")
		End If
		
	End Sub
	
	Private Sub SVON_High_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles SVON_High.MouseDown
		'-------------------------------------------------------
		'設定軟體SVON的狀態
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The SVON_High and SVON_Low snippets differ only in the state value, 1 against 0,
			' which is both stored and written to the axis.
			Call frmhelp_txt("SVON_High")
		End If
		
	End Sub
	
	Private Sub SVON_Low_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles SVON_Low.MouseDown
		'-------------------------------------------------------
		'設定軟體SVON的狀態
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("SVON_Low")
		End If
	End Sub
	
	'UPGRADE_WARNING: Event DBoolean3.MouseDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v80/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub DBoolean3_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
		'-------------------------------------------------------
		'啟動絕對定位模式下的重複模式
		If Not DefInstance.IsInitializing Then Exit Sub
		' The ActiveX event arguments carry the button in a lowercase button member. It holds
		' the ActiveX button code, where 2 is the right button.
		If eventArgs.button = 2 Then
			' DBoolean3 is an ActiveX control with its own event argument type, but it feeds the
			' same help routine as the Windows Forms handlers.
			Call frmhelp_txt("DBoolean3")
		End If
		
	End Sub
	
	'UPGRADE_WARNING: Event Next_Card.MouseDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v80/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		'--------------------------------------------------------
		'換卡
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			' The Next_Card and Next_Axis snippets show a plain increment of the chosen index,
			' with no wrap-around written in the text.
			Call frmhelp_txt("Next_Card")
		End If
	End Sub
	
	'UPGRADE_WARNING: Event Next_Axis.MouseDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v80/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
		'-----------------------------------------------------
		'換軸
		If Not DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("Next_Axis")
		End If
	End Sub
	
	'UPGRADE_WARNING: Event Int_Occur_Lab.MouseDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v80/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Int_Occur_Lab_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Int_Occur_Lab.MouseDown
		'--------------------------------------------------------
		'插槽計數顯示

        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The Int_Occur_Lab snippet shows the label turning red with "Yes" when the axis's
            ' interrupt status is nonzero, and black with "NO" otherwise.
            Call frmhelp_txt("Int_Occur_Lab")
        End If
	End Sub
	
	''' <summary>
	''' Maps a control name to its help text and shows it. The Case labels cover more names than the
	''' handlers here send. There is no Case Else, so an unknown name leaves txtfrmhelp, and
	''' therefore the help box, unchanged.
	''' </summary>
	Private Sub frmhelp_txt(ByVal sendbox As String)
		Select Case sendbox
		Case "Command_Position"
			'-------------------------------------------------------
			txtfrmhelp = ""
			' The three position cases build the same snippet except for its last line. cmd_pos is
			' forced to 0 unless the axis is in absolute or relative mode, so error_pos then
			' equals -act_pos. For example, with cmd 1000 and act 998 the error is 2. Outside
			' those modes, with act 998, it is -998.
			txtfrmhelp = txtfrmhelp & "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    B_8134_get_command(intChoiceAxisNo, cmd_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    cmd_pos = 0" & vbCrLf
			txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "B_8134_get_position(intChoiceAxisNo, act_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "error_pos = cmd_pos - act_pos" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			' This final line is the only one that differs between Command_Position,
			' Actual_Position and Error_Position.
			txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(cmd_pos)" & vbCrLf
		Case "Actual_Position"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    B_8134_get_command(intChoiceAxisNo, cmd_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    cmd_pos = 0" & vbCrLf
			txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "B_8134_get_position(intChoiceAxisNo, act_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "error_pos = cmd_pos - act_pos" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Actual_Position.Text = Str(act_pos)" & vbCrLf
		Case "Error_Position"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "If ((Move_Mode(intChoiceAxisNo) = ABSOLUTE_MODE) Or (Move_Mode(intChoiceAxisNo) = RELATIVE_MODE)) Then" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    B_8134_get_command(intChoiceAxisNo, cmd_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    cmd_pos = 0" & vbCrLf
			txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "B_8134_get_position(intChoiceAxisNo, act_pos)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "error_pos = cmd_pos - act_pos" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Error_Position.Text = Str(error_pos)" & vbCrLf
		Case "Set_Position_1"
			'-------------------------------------------------------
			txtfrmhelp = "User_define_pos = CDbl(Set_Position_1.Text)"
		Case "Set_Position_Bn"
			txtfrmhelp = "set_position(intChoiceAxisNo, User_define_pos)"
		' The label cases set an empty string, so the help box is cleared rather than left showing
		' the previous control's text.
		Case "Label15"
			txtfrmhelp = ""
		Case "Label16"
			txtfrmhelp = ""
		Case "Label20"
			txtfrmhelp = ""
		Case "Label21"
			txtfrmhelp = ""
		Case "Label22"
			txtfrmhelp = ""
		Case "Position1"
			'-------------------------------------------------------
			txtfrmhelp = "OM_Position1(intChoiceAxisNo) = CDbl(Position1.Text)"
		Case "Position2"
			txtfrmhelp = "OM_Position2(intChoiceAxisNo) = CDbl(Position2.Text)"
		Case "Distance"
			txtfrmhelp = "OM_Distance(intChoiceAxisNo) = CDbl(Distance.Text)"
		Case "Repeat_Mode_OFF"
			'-------------------------------------------------------
			txtfrmhelp = "Repeat_Mode(intChoiceAxisNo) = 0"
		Case "Repeat_Mode_ON"
			txtfrmhelp = "Repeat_Mode(intChoiceAxisNo) = 1"
		Case "Vel_T_Curve"
			'-------------------------------------------------------
			txtfrmhelp = "Curve_Mode(intChoiceAxisNo) = 0"
		Case "Vel_S_Curve"
			txtfrmhelp = "Curve_Mode(intChoiceAxisNo) = 1"
		Case "Pos_Err"
			'-------------------------------------------------------
			txtfrmhelp = "Pos_Err_Range(intChoiceAxisNo) = CDbl(Pos_Err.Text)"
		Case "Motion_Done_Status"
			'-------------------------------------------------------
			txtfrmhelp = "Motion_Done_Status.Text = Str(Motion_Status(intChoiceAxisNo))"
		Case "Int_Status"
			' The doubled quotes put a literal quote pair into the snippet. It shows a space
			' followed by the hex status, so a status of 255 reads " FF".
			txtfrmhelp = "Int_Status.Text = "" "" & Hex(Interrupt_Status(intChoiceAxisNo))"
		Case "Clear_INT"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Int_Occur_Lab.Text = ""No""" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Int_Status.Text = "" 0""" & vbCrLf
			' The Clear_INT snippet resets Interrupt_Status at Current_INT_Axis, not at
			' intChoiceAxisNo as the other cases use.
			txtfrmhelp = txtfrmhelp & "Interrupt_Status(Current_INT_Axis) = 0" & vbCrLf
		Case "Start_Velocity"
			'-------------------------------------------------------
			txtfrmhelp = "MP_Start_vel(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
		Case "Maximum_Velocity"
			txtfrmhelp = "MP_Max_vel(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
		Case "Acceleration"
			txtfrmhelp = "MP_Acceleration(intChoiceAxisNo) = CDbl(Acceleration.Text)"
		Case "S_Acceleration"
			txtfrmhelp = "MP_S_Acceleration(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
		Case "Deceleration"
			txtfrmhelp = "MP_Deceleration(intChoiceAxisNo) = CDbl(Deceleration.Text)"
		Case "S_Deceleration"
			txtfrmhelp = "MP_S_Deceleration(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
		Case "Move_Delay"
			txtfrmhelp = "MP_Delay(intChoiceAxisNo) = CDbl(Move_Delay.Text)"
		Case "SVON_High"
			txtfrmhelp = ""
			' The blank line between the two statements is kept as an empty vbCrLf line in the
			' displayed text.
			txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo) = 1" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "W_8134_Set_SVON(intChoiceAxisNo, 1)" & vbCrLf
		Case "SVON_Low"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "SVON_State(intChoiceAxisNo) = 0" & vbCrLf
			txtfrmhelp = txtfrmhelp & "" & vbCrLf
			txtfrmhelp = txtfrmhelp & "W_8134_Set_SVON(intChoiceAxisNo, 0)" & vbCrLf
			Case "DBoolean3"
				txtfrmhelp = ""
				' The trailing spaces inside this string are shown as part of the help text.
				txtfrmhelp = txtfrmhelp & "ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0                            " & vbCrLf
				txtfrmhelp = txtfrmhelp & "v_stop(intChoiceAxisNo, System.Math.Abs(MP_Deceleration(intChoiceAxisNo)))" & vbCrLf
		Case "Next_Card"
			'-------------------------------------------------------
			txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
		Case "Next_Axis"
			txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
		Case "Int_Occur_Lab"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "If (Interrupt_Status(intChoiceAxisNo) <> 0) Then" & vbCrLf
			' FromOle uses OLE's BGR order, so &HFF is pure red and &H0 is black.
			txtfrmhelp = txtfrmhelp & "    Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    Int_Occur_Lab.Text = ""Yes""" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Else" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "    Int_Occur_Lab.Text = ""NO""" & vbCrLf
			txtfrmhelp = txtfrmhelp & "End If" & vbCrLf
		Case "FixSpeed"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "Dim max_speed As Double" & vbCrLf
			txtfrmhelp = txtfrmhelp & "max_speed = CDbl(WMaxSpeed.Text)" & vbCrLf
			' The FixSpeed snippet reads the limit from WMaxSpeed rather than from a per-axis
			' array. UnFixSpeed passes only the axis number.
			txtfrmhelp = txtfrmhelp & "fix_max_speed(intChoiceAxisNo, max_speed)" & vbCrLf
		Case "UnFixSpeed"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "unfix_max_speed(intChoiceAxisNo)" & vbCrLf
		Case "Show_Vel"
			txtfrmhelp = ""
			txtfrmhelp = txtfrmhelp & "B_8134_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
			txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)" & vbCrLf
		End Select
		' This single assignment shows the text for every Case, including the empty ones.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
	
	#Region "Definition(定義)"
	'定義選軸畫面設定
	'快速運動
	'移動

    '硬體狀態

    '定義的變數

#End Region

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class attach to these buttons.
    ''' </summary>
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
#End Region

	Private Sub CMD_Show_Vel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Show_Vel.Click
		'-------------------------------------------------------
		If CMD_Show_Vel.Text = "Show Curve" Then
			Call Velocity34.DefInstance.Show()

			CMD_Show_Vel.Text = "Close Curve"
		Else

			' Close goes through Velocity34's DefInstance, the same instance that Show opened.
			Call Velocity34.DefInstance.Close()

			CMD_Show_Vel.Text = "Show Curve"
		End If
	End Sub
End Class
