' Turns each axis's packed I/O status integer into lamp colours on the two-axis form, and sends
' right-clicks on its controls to a help text routine. process_io_status1 and process_io_status2
' decode the same way for the first and second selected axes. Each reads its own INP and SD enable
' entries through intChoiceAxisNo1 or intChoiceAxisNo2. Decoding walks the flag constants in a
' fixed order and subtracts each flag found, so the next comparison sees only the remaining bits.
' The MouseDown handlers share one gate, DefInstance.IsInitializing plus the right mouse button,
' and pass their control's name as a string to frmhelp_txt.
Option Strict Off
Option Explicit On
Partial Friend Class twoaxisoperate34
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Lamp boxes for the second axis (suffix 2) plus the first axis's INP lamp. Only their
	''' BackColor is changed here: green for an active flag, red for an inactive one, and black for
	''' a signal switched off in the enable settings.
	''' </summary>
	Public WithEvents IO_Status_INP1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ERC2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_INP2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ALM2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_SVON2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_RDY2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MSD2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ORG2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_EZ2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_PEL2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MEL2 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_PSD2 As System.Windows.Forms.PictureBox
	
	
	''' <summary>
	''' Decodes io_sts by repeated subtraction rather than bit masks. Each &gt;= test reads any
	''' remainder at least as large as the constant as that flag being set. So the tests must run
	''' from the largest flag value to the smallest, and every tested flag must be subtracted when
	''' present, whether or not it is shown. Reordering the blocks or dropping a subtraction lets
	''' later lamps read leftover higher bits as their own.
	''' </summary>
	Private Sub process_io_status1(ByVal io_sts As Integer)
		
		' An enable entry of exactly 1 for the axis chosen by intChoiceAxisNo1 shows the INP
		' state; any other value blanks the lamp.
		If INP_Enable_340(intChoiceAxisNo1) = 1 Then '啟用INP訊號時
			If (io_sts >= inp_sts) Then
				' FromOle reads the integer as an OLE colour in blue-green-red byte order, so
				' &HFF00 gives pure green and &HFF pure red; &H0 further down is black.
				IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - inp_sts)
			Else
				IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else '未啟用INP訊號,bit顯示關閉
			' With INP disabled the bit is still removed, so ERC and the flags after it compare
			' against the correct remainder; the lamp goes black whatever the bit was.
			If (io_sts >= inp_sts) Then
				io_sts = (io_sts - inp_sts)
			End If
			IO_Status_INP1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		' ERC has no enable switch and always shows green or red.
		If (io_sts >= erc_sts) Then
			IO_Status_ERC1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - erc_sts)
		Else
			IO_Status_ERC1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		' int_sts has no lamp here; it is only taken out of the remainder so the RDY test and the
		' smaller ones after it are not thrown off.
		If (io_sts >= int_sts) Then
			io_sts = (io_sts - int_sts)
		End If
		
		If (io_sts >= int_sts) Then
			io_sts = (io_sts - int_sts)
		End If
		
		If (io_sts >= rdy_sts) Then
			IO_Status_RDY1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - rdy_sts)
		Else
			IO_Status_RDY1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= svon_sts) Then
			IO_Status_SVON1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - svon_sts)
		Else
			IO_Status_SVON1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= alm_switch) Then
			IO_Status_ALM1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - alm_switch)
		Else
			IO_Status_ALM1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= idx_switch) Then
			IO_Status_EZ1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - idx_switch)
		Else
			IO_Status_EZ1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= org_limit) Then
			IO_Status_ORG1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - org_limit)
		Else
			IO_Status_ORG1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		' Works like the INP case. When SD is enabled, both MSD and PSD lamps show their state;
		' otherwise both bits are still consumed and both lamps turn black. nsd_switch is tested
		' before psd_switch, so under the descending-order rule it has to be the larger value.
		If SD_Enable_340(intChoiceAxisNo1) = 1 Then '啟用SD訊號時
			If (io_sts >= nsd_switch) Then
				IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - nsd_switch)
			Else
				IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
			
			If (io_sts >= psd_switch) Then
				IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - psd_switch)
			Else
				IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else '未啟用SD訊號,bit顯示關閉
			If (io_sts >= nsd_switch) Then
				io_sts = (io_sts - nsd_switch)
			End If
			IO_Status_MSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			If (io_sts >= psd_switch) Then
				io_sts = (io_sts - psd_switch)
			End If
			IO_Status_PSD1.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			
		End If
		
		' MEL and PEL come last. After pos_limit is subtracted, anything still left in io_sts
		' matches no lamp and is dropped when the routine returns.
		If (io_sts >= neg_limit) Then
			IO_Status_MEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - neg_limit)
		Else
			IO_Status_MEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= pos_limit) Then
			IO_Status_PEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - pos_limit)
		Else
			IO_Status_PEL1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		
	End Sub
	
	''' <summary>
	''' Same decoding as process_io_status1 for the second axis, using intChoiceAxisNo2 for the INP
	''' and SD enable lookups and driving the suffix-2 lamps. The two routines must be kept in step,
	''' including the order of the flag tests.
	''' </summary>
	Private Sub process_io_status2(ByVal io_sts As Integer)
		
		
		If INP_Enable_340(intChoiceAxisNo2) = 1 Then '啟用INP訊號時
			If (io_sts >= inp_sts) Then
				IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - inp_sts)
			Else
				IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else '未啟用INP訊號,bit顯示關閉
			' As for the first axis, the INP bit is stripped even when disabled so the later tests
			' stay aligned.
			If (io_sts >= inp_sts) Then
				io_sts = (io_sts - inp_sts)
			End If
			IO_Status_INP2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
		End If
		
		
		If (io_sts >= erc_sts) Then
			IO_Status_ERC2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - erc_sts)
		Else
			IO_Status_ERC2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		' No lamp for int_sts on this axis either; the subtraction only keeps the remainder
		' correct for RDY and below.
		If (io_sts >= int_sts) Then
			io_sts = (io_sts - int_sts)
		End If
		
		If (io_sts >= int_sts) Then
			io_sts = (io_sts - int_sts)
		End If
		
		If (io_sts >= rdy_sts) Then
			IO_Status_RDY2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - rdy_sts)
		Else
			IO_Status_RDY2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= svon_sts) Then
			IO_Status_SVON2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - svon_sts)
		Else
			IO_Status_SVON2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= alm_switch) Then
			IO_Status_ALM2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - alm_switch)
		Else
			IO_Status_ALM2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= idx_switch) Then
			IO_Status_EZ2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - idx_switch)
		Else
			IO_Status_EZ2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= org_limit) Then
			IO_Status_ORG2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - org_limit)
		Else
			IO_Status_ORG2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		' The SD enable entry is looked up for the second selected axis, not the first.
		If SD_Enable_340(intChoiceAxisNo2) = 1 Then '啟用SD訊號時
			If (io_sts >= nsd_switch) Then
				IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - nsd_switch)
			Else
				IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
			
			If (io_sts >= psd_switch) Then
				IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				io_sts = (io_sts - psd_switch)
			Else
				IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			End If
		Else '未啟用SD訊號,bit顯示關閉
			If (io_sts >= nsd_switch) Then
				io_sts = (io_sts - nsd_switch)
			End If
			IO_Status_MSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			If (io_sts >= psd_switch) Then
				io_sts = (io_sts - psd_switch)
			End If
			IO_Status_PSD2.BackColor = System.Drawing.ColorTranslator.FromOle(&H0)
			
		End If
		
		' The limit lamps are tested last here too, in the same order as for the first axis.
		If (io_sts >= neg_limit) Then
			IO_Status_MEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - neg_limit)
		Else
			IO_Status_MEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If (io_sts >= pos_limit) Then
			IO_Status_PEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			io_sts = (io_sts - pos_limit)
		Else
			IO_Status_PEL2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
	End Sub
	
	''' <summary>
	''' Right-click help for the repeat-mode OFF control. The first guard returns unless
	''' DefInstance.IsInitializing is True, so outside that state even a right-click does nothing.
	''' The second guard drops every button except the right one.
	''' </summary>
	Private Sub Repeat_Mode_OFF_11_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_11.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Repeat_Mode_OFF_11")
		
	End Sub
	
	Private Sub Repeat_Mode_ON_11_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_11.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		' Each handler passes a literal equal to the name of the control it handles, so the string
		' must change along with any control rename.
		frmhelp_txt("Repeat_Mode_ON_11")
		
	End Sub
	
	''' <summary>
	''' The four grp_SVON_logic handlers use the same two guards, each passing its own control name.
	''' </summary>
	Private Sub grp_SVON_logic_A_0_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_0.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("grp_SVON_logic_A_0")
		
	End Sub
	
	Private Sub grp_SVON_logic_A_1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_A_1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("grp_SVON_logic_A_1")
		
	End Sub
	
	Private Sub grp_SVON_logic_B_0_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_0.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("grp_SVON_logic_B_0")
		
	End Sub
	
	Private Sub grp_SVON_logic_B_1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_SVON_logic_B_1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("grp_SVON_logic_B_1")
		
	End Sub
	
	''' <summary>
	''' Help for the first stop button; a left click never reaches this call because of the
	''' right-button guard.
	''' </summary>
	Private Sub cmd_STOP_1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("cmd_STOP_1")
		
	End Sub
	
	''' <summary>
	''' Same help pattern for the second stop button.
	''' </summary>
	Private Sub cmd_STOP_2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmd_STOP_2.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("cmd_STOP_2")
		
	End Sub
	
	''' <summary>
	''' Button1 and Button2 follow the identical gate and pass their plain names.
	''' </summary>
	Private Sub Button1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Button1")
		
	End Sub
	
	Private Sub Button2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Button2")
		
	End Sub
	
	''' <summary>
	''' The command-position handlers for each axis send their own control name.
	''' </summary>
	Private Sub Command_Position_1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Command_Position_1")
		
	End Sub
	
	Private Sub Command_Position_2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Command_Position_2.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Command_Position_2")
		
	End Sub
	
	''' <summary>
	''' Velocity display help for the first axis, gated the same way.
	''' </summary>
	Private Sub Show_Vel_1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_1.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		
		frmhelp_txt("Show_Vel_1")
		
	End Sub
	
	Private Sub Show_Vel_2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Show_Vel_2.MouseDown
		If Not DefInstance.IsInitializing Then Return
		If eventArgs.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
		' Last of the help handlers, for the second axis's velocity display.
		frmhelp_txt("Show_Vel_2")
		
	End Sub
End Class
