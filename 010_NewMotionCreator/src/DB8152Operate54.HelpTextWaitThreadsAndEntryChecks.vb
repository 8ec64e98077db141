' Gives the DB8152 operating window its right-click help text, its interrupt-wait machinery and
' the handlers that check typed entries. frmhelp_txt maps a control name to a code snippet and
' shows it in frmhelpa. Start_Wait_Interrupt builds an interrupt bit mask from four check boxes
' and bit-number text boxes, sends it to the card, enables interrupts and only then raises the
' bolwait flags. Five endless polling loops each run one blocking wait per raised flag, store the
' card's result in a retwait field and lower the flag. Most TextChanged handlers keep per-card
' arrays, indexed by intChoiceCardNo, in step with numeric text and put the stored value back when
' the text is not numeric; every one of them leaves the text alone while para_flag is 1.
Option Strict Off
Option Explicit On
Partial Friend Class DB8152Operate54
	Inherits System.Windows.Forms.Form
	'----------------------------------------------------------------------------------
	'   Topic   : DB8152 Operation Program
	'   File    : FrmOperate.frm
	'   Version : 1.2
	'   Date    : 2005-03-23
	'   Note    : The program is launched when DB8152 is chosen at Main meun.
	'
	' Functions :
	'               1. Single card operation
	'                       a. Go home
	'                       b. Fixed/Free move
	'                       c. Set and view the command/position of selected axis
	'                       d. Show and clear interrupt factors
	'             2. Database for programming
	'                       DB8153set.Shared - setting parameters for initialization
	'                       DB8153mot.Shared - setting parameters for relative functions
	'                       DB8153ecm.Shared - setting parameters for ECAM functions
	'
	'----------------------------------------------------------------------------------
	
	Private Sub frmhelp_txt(ByVal sendbox As String)
		
		' txtfrmhelp is not declared here, so it keeps its value between calls. A name with no
		' matching Case leaves it untouched, and the last line then shows the previous help text
		' again. Cases that set it to "" clear the help box. The snippets are only display text
		' and nothing in them is executed.
		Select Case sendbox
			
			Case "Command_Position"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8154_get_command(intChoiceAxisNo, CMD)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Command_Position.Text = Str(CMD)         " & vbCrLf
				
			Case "Text5_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8154_get_position(intChoiceAxisNo, Pos)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_1.Text = Str(Pos)                   " & vbCrLf
				
			Case "Text5_2"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8154_get_error_counter(intChoiceAxisNo, pos1)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_2.Text = Str(pos1)                        " & vbCrLf
				
			Case "Text5_3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8154_get_target_pos(intChoiceAxisNo, Pos)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text5_3.Text = Str(Pos)                     " & vbCrLf
				
			Case "Text6"
				
				' A single assignment gives the same result as the clear-then-append pattern the
				' longer cases use.
				txtfrmhelp = "Pos = CDbl(Text6.Text)"
				
			Case "Set_Position_Bn"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & " B_8154_set_position(intChoiceAxisNo, CDbl(Text6.Text))    " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_set_command(intChoiceAxisNo, CDbl(Text6.Text))     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_reset_error_counter(intChoiceAxisNo)               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_reset_target_pos(intChoiceAxisNo, CDbl(Text6.Text))" & vbCrLf
				
			Case "Text7"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "io_sts =  B_8154_motion_done(intChoiceAxisNo)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text7.Text = Check_io_sts(io_sts)                     " & vbCrLf
				
			Case "Text3_2"
				txtfrmhelp = "Text3_2.Text = Hex(Event_int_factor(intChoiceAxisNo))"
				
			Case "Text3_1"
				txtfrmhelp = "Text3_1.Text = Hex(Error_int_factor(intChoiceAxisNo))"
				
			Case "Text3_0"
				txtfrmhelp = "Text3_0.Text = CStr(Int_count(intChoiceAxisNo))"

			Case "CMDClearINT"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Int_count(intChoiceAxisNo) = 0       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Event_int_factor(intChoiceAxisNo) = 0" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Error_int_factor(intChoiceAxisNo) = 0" & vbCrLf
				
			Case "Show_Vel"
				
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If Single_axis_move_mode(intChoiceAxisNo) <> 3 Then  " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8154_get_current_speed(intChoiceAxisNo, Speed)" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    Speed = 0.0#                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Show_Vel.Text = Str(Speed)                           " & vbCrLf
				
			' The Case exists only to blank the help box for this control.
			Case "CMD_Show_Vel"
				txtfrmhelp = ""
				
			Case "grp_SVON_logic_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 0                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_SVON_logic_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "SVON_logic(intChoiceAxisNo) = 1                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                               " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_set_servo(intChoiceAxisNo, SVON_logic(intChoiceAxisNo))" & vbCrLf
				
			Case "CMD_P_change"
				txtfrmhelp = " B_8154_p_change(intChoiceAxisNo, Single_axis_move_position_abs2(intChoiceAxisNo))"
				
			Case "CMD_V_Change"
				txtfrmhelp = " B_8154_v_change(intChoiceAxisNo, Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))"
				
			Case "DBoolean3"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If (Text7.Text = ""Wait INP"") Then                                                " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8154_emg_stop(intChoiceAxisNo)                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    B_8154_sd_stop(intChoiceAxisNo, Single_axis_move_time_dec(intChoiceAxisNo))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                                         " & vbCrLf
				
			Case "Label15"
				txtfrmhelp = ""
				
			Case "Label16"
				txtfrmhelp = ""
				
			Case "Label20"
				txtfrmhelp = ""
				
			Case "Label21"
				txtfrmhelp = ""
				
			Case "_Label2_0"
				txtfrmhelp = ""
				
			Case "Position1"
				txtfrmhelp = "Single_axis_move_position_abs1(intChoiceAxisNo) = CDbl(Position1.Text)"
				
			Case "Position2"
				txtfrmhelp = "Single_axis_move_position_abs2(intChoiceAxisNo) = CDbl(Position2.Text)"
				
			Case "Distance"
				txtfrmhelp = "Single_axis_move_position_rel(intChoiceAxisNo) = CDbl(Distance.Text)"
				
			Case "grp_Single_axis_move_repeat_mode_0"
				txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 0"
				
			Case "grp_Single_axis_move_repeat_mode_1"
				txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo) = 1"
				
			Case "Check1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If Check1.CheckState = 0 Then                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8154_home_move(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), Single_axis_move_speed_max(intChoiceAxisNo), Single_axis_move_time_acc(intChoiceAxisNo))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                      " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     B_8154_home_search(intChoiceAxisNo, Single_axis_move_speed_min(intChoiceAxisNo), System.Math.Abs(Single_axis_move_speed_max(intChoiceAxisNo)), Single_axis_move_time_acc(intChoiceAxisNo), CDbl(HomeMove54.DefInstance.Text3.Text))" & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                    " & vbCrLf
				
			Case "grp_Single_axis_move_profile_0"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 0"
				
			Case "grp_Single_axis_move_profile_1"
				txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo) = 1"
				
			Case "Start_Velocity"
				txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo) = CDbl(Start_Velocity.Text)"
				
			Case "Maximum_Velocity"
				txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo) = CDbl(Maximum_Velocity.Text)"
				
			Case "T_Acceleration"
				txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo) = CDbl(T_Acceleration.Text)"
				
			Case "S_Acceleration"
				txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo) = CDbl(S_Acceleration.Text)"
				
			Case "T_Deceleration"
				txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo) = CDbl(T_Deceleration.Text)"
				
			Case "S_Deceleration"
				txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo) = CDbl(S_Deceleration.Text)"
				
			Case "Move_Delay"
				txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo) = CDbl(Move_Delay.Text) * 1000.0#"
				
			Case "grp_Fix_speed_flag_1"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 1           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                              " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4.Enabled = True                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4_TextChanged(Text4, New System.EventArgs)" & vbCrLf
				
			Case "Text4"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Speed_range(intChoiceAxisNo) = CDbl(Text4.Text)                       " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_fix_speed_range(intChoiceAxisNo, Speed_range(intChoiceAxisNo))" & vbCrLf
				
			Case "grp_Fix_speed_flag_0"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "Fix_speed_flag(intChoiceAxisNo) = 0       " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Text4.Enabled = False                     " & vbCrLf
				txtfrmhelp = txtfrmhelp & " B_8154_unfix_speed_range(intChoiceAxisNo)" & vbCrLf
				
			Case "Next_Card"
				
				txtfrmhelp = "intChoiceCardNo = intChoiceCardNo + 1"
				
			Case "Next_Axis"
				
				txtfrmhelp = "intChoiceAxisNo = intChoiceAxisNo + 1"
				
			Case "Set_FA_Speed"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "If IsNumeric(Set_FA_Speed.Text) Then                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "     FA_Speed(intChoiceAxisNo) = CDbl(Set_FA_Speed.Text)         " & vbCrLf
				txtfrmhelp = txtfrmhelp & "Else                                                             " & vbCrLf
				txtfrmhelp = txtfrmhelp & "    Set_FA_Speed.Text = CStr(FA_Speed(intChoiceAxisNo))          " & vbCrLf
				txtfrmhelp = txtfrmhelp & "End If                                                           " & vbCrLf
				txtfrmhelp = txtfrmhelp & "                                                                 " & vbCrLf
				txtfrmhelp = txtfrmhelp & "B_8154_set_fa_speed(intChoiceAxisNo, FA_Speed(intChoiceAxisNo))  " & vbCrLf
			Case "txtint_factor"
				txtfrmhelp = ""
				txtfrmhelp = txtfrmhelp & "B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))                 " & vbCrLf
				
		End Select
		' Runs for every call, including unmatched names, so the help box always shows whatever
		' txtfrmhelp holds at this point.
		frmhelpa.TextBox1.Text = txtfrmhelp
	End Sub
	
	' For interrupt control
	
	Sub Start_Wait_Interrupt()
		
		' Start_Wait_Interrupt arms the wait loops below. It clears old results, builds the factor
		' mask, sends it to the card, enables interrupts and pauses. Only after that does it raise
		' the flags the loops poll, so no loop starts a wait before the card has been set up.
		Dim bitMask As Integer
		Dim int_factor As Integer
		
		' reset
		
		retwait_Error_interrupt = 1000
		' All five results go back to 1000, the value they hold until a loop stores a fresh card
		' result, so no result from an earlier run is left in them.
		retwait_Normal1_interrupt = 1000
		retwait_Normal2_interrupt = 1000
		retwait_Normal3_interrupt = 1000
		retwait_Normal4_interrupt = 1000
		
		' The mask is built from zero each call, so only the current check boxes count.
		int_factor = 0
		' The text box holds a bit number, not a mask. For example "3" gives 2 ^ 3 = 8.0, which
		' CInt turns into 8. Non-numeric text makes CInt throw here, before anything is sent to
		' the card.
		bitMask = CInt(2 ^ CInt(txtint_factor1.Text))
		If chk_int1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			' Because int_factor starts at 0, clearing only matters when two boxes name the same
			' bit. If box 1 holds "3" and is checked, int_factor becomes 8. If box 2 also holds
			' "3" but is unchecked, it becomes 8 - (8 And 8) = 0, so the later box wins. An
			' Indeterminate state leaves int_factor unchanged.
			int_factor = int_factor - (int_factor And bitMask)
			
		ElseIf chk_int1.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = int_factor Or bitMask
		End If
		bitMask = CInt(2 ^ CInt(txtint_factor2.Text))
		If chk_int2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
			
		ElseIf chk_int2.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = int_factor Or bitMask
		End If
		bitMask = CInt(2 ^ CInt(txtint_factor3.Text))
		If chk_int3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
			
		ElseIf chk_int3.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = int_factor Or bitMask
		End If
		bitMask = CInt(2 ^ CInt(txtint_factor4.Text))
		If chk_int4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			int_factor = int_factor - (int_factor And bitMask)
			
		ElseIf chk_int4.CheckState = System.Windows.Forms.CheckState.Checked Then 
			int_factor = int_factor Or bitMask
		End If
		
		' The factor must fit in a Short. Bit numbers 0 to 14 give at most 16384. Bit 15 gives
		' 32768, and the conversion to Short throws an OverflowException before anything is sent.
		PCI_8154.B_8154_db52_set_ecam_int_factor(intChoiceCardNo, int_factor)
		' Interrupt control is switched on with 1 only after the factor is set, so the card uses
		' the new mask once interrupts are enabled.
		PCI_8154.B_8154_db52_int_control(intChoiceCardNo, 1)
		
		' The 100 ms pause separates enabling interrupts from raising the wait flags below.
		System.Threading.Thread.Sleep(100)
		
		' The flags are only raised here, never lowered; each loop lowers its own flag. chk_err
		' adds no bit to the factor and only arms the error loop.
		If chk_err.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Error_interrupt = True
		End If
		If chk_int1.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal1_interrupt = True
		End If
		If chk_int2.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal2_interrupt = True
		End If
		If chk_int3.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal3_interrupt = True
		End If
		If chk_int4.CheckState = System.Windows.Forms.CheckState.Checked Then
			bolwait_Normal4_interrupt = True
		End If
		
	End Sub
	''' <summary>
	''' This loop never exits. It polls every 50 ms and calls DoEvents on each pass. At most one
	''' blocking wait runs for each time bolwait_Error_interrupt is raised. The wait can block for
	''' up to the Int_timeout of the card, in ms.
	''' </summary>
	Sub Thread_wait_error_interrupt()
		
		Do 
			Application.DoEvents()
			' The expression reduces to bolwait_Error_interrupt And Not bolInRWData. While
			' bolInRWData is True, a raised flag stays pending and the wait starts on the first
			' pass after it turns False.
			If Not (bolInRWData Or Not bolwait_Error_interrupt) = True Then
				retwait_Error_interrupt = PCI_8154.B_8154_db52_wait_error_interrupt(intChoiceAxisNo, DB8152_Int_timeout(intChoiceCardNo))
				' The flag is lowered only after the wait returns, so another wait needs another
				' call to Start_Wait_Interrupt.
				bolwait_Error_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub
	''' <summary>
	''' Follows the same pattern as the error loop, but waits for the ECAM interrupt whose bit
	''' number is read from txtint_factor1 at the moment the wait starts. Editing that box between
	''' arming and waiting therefore changes the bit waited on. Non-numeric text makes CShort throw
	''' inside the loop.
	''' </summary>
	Sub Thread_wait_normal1_interrupt()
		
		Do 
			Application.DoEvents()
			If Not (bolInRWData Or Not bolwait_Normal1_interrupt) = True Then
				retwait_Normal1_interrupt = PCI_8154.B_8154_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor1.Text), DB8152_Int_timeout(intChoiceCardNo))
				bolwait_Normal1_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub
	''' <summary>
	''' Follows the same pattern as the first normal loop, using flag 2, txtint_factor2 and
	''' retwait_Normal2_interrupt.
	''' </summary>
	Sub Thread_wait_normal2_interrupt()
		
		Do 
			Application.DoEvents()
			If Not (bolInRWData Or Not bolwait_Normal2_interrupt) = True Then
				retwait_Normal2_interrupt = PCI_8154.B_8154_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor2.Text), DB8152_Int_timeout(intChoiceCardNo))
				bolwait_Normal2_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub
	''' <summary>
	''' Follows the same pattern as the first normal loop, using flag 3, txtint_factor3 and
	''' retwait_Normal3_interrupt.
	''' </summary>
	Sub Thread_wait_normal3_interrupt()
		
		Do 
			Application.DoEvents()
			If Not (bolInRWData Or Not bolwait_Normal3_interrupt) = True Then
				retwait_Normal3_interrupt = PCI_8154.B_8154_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor3.Text), DB8152_Int_timeout(intChoiceCardNo))
				bolwait_Normal3_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub
	''' <summary>
	''' Follows the same pattern as the first normal loop, using flag 4, txtint_factor4 and
	''' retwait_Normal4_interrupt.
	''' </summary>
	Sub Thread_wait_normal4_interrupt()
		
		Do 
			Application.DoEvents()
			If Not (bolInRWData Or Not bolwait_Normal4_interrupt) = True Then
				retwait_Normal4_interrupt = PCI_8154.B_8154_db52_wait_ecam_interrupt(intChoiceAxisNo, CShort(txtint_factor4.Text), DB8152_Int_timeout(intChoiceCardNo))
				bolwait_Normal4_interrupt = False
			End If
			System.Threading.Thread.Sleep(50)
		Loop 
		
	End Sub

    ''' <summary>
    ''' Does its work only while DefInstance.IsInitializing is True. A right click shows the
    ''' Set_FA_Speed help snippet, and a left click does nothing.
    ''' </summary>
    Private Sub Set_FA_Speed_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
			
		If Not DefInstance.IsInitializing Then
			
			Exit Sub
		End If
		
		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Left
				
				
			Case System.Windows.Forms.MouseButtons.Right
				
				frmhelp_txt("Set_FA_Speed")
				
		End Select
		
		
	End Sub
	
    ''' <summary>
    ''' Handles only txtint_factor1. A right click shows the "txtint_factor" help text, which
    ''' describes setting the motion interrupt factor. Left and middle clicks do nothing.
    ''' </summary>
    Private Sub txtint_factor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtint_factor1.MouseDown
			
		If Not DefInstance.IsInitializing Then
			
			Exit Sub
		End If
		
		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Left
				
				
			Case System.Windows.Forms.MouseButtons.Right
				
				frmhelp_txt("txtint_factor")
				
			Case System.Windows.Forms.MouseButtons.Middle
				
				
		End Select
		
		
	End Sub

    Private Sub Set_Comp_data_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Comp_data_Bn.Click
        ' ShowDialog is modal, so this handler returns only after the compensation table window
        ' closes.
        DB8152CompTab54.DefInstance.ShowDialog()
    End Sub
	
    Private Sub Set_ECAM_Tab_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_ECAM_Tab_Bn.Click
        DB8152EcamTab54.DefInstance.ShowDialog()
    End Sub
	
    Private Sub Set_Master_Position_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Master_Position_Bn.Click
        ' CInt rounds the text, so "12.6" sends 13. There is no error handler, so non-numeric or
        ' out-of-range text throws from the click.
        PCI_8154.B_8154_db52_set_master_position(intChoiceCardNo, CInt(Set_Master_Position.Text))
    End Sub
	
    Private Sub Set_Slave_Position_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Slave_Position_Bn.Click
        PCI_8154.B_8154_db52_set_slave_position(intChoiceCardNo, CInt(Set_Slave_Position.Text))
    End Sub
    Private Sub Set_Slave_Comm_Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Slave_Comm_Bn.Click
        ' Uses the same conversion as the two buttons above, with the value sent as the card's
        ' command rather than a position.
        PCI_8154.B_8154_db52_set_command(intChoiceCardNo, CInt(Set_Slave_Comm.Text))
    End Sub


    Private Sub Set_Master_Position_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Master_Position.TextChanged
        ' tmpvalue is local and starts at 0 on each call, so numeric text is only checked, never
        ' stored. Non-numeric text is replaced with "0", which fires TextChanged again, and "0"
        ' then passes the check.
        Dim tmpvalue As Integer

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        ' The error handler is already active here, so the para_flag test is covered by it too.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Set_Master_Position.Text) Then
            tmpvalue = CInt(Set_Master_Position.Text)
            ' Text that IsNumeric accepts but CInt cannot fit, such as "3000000000", overflows and
            ' jumps to set_error, leaving the text as typed.
            Exit Sub
        Else
            Set_Master_Position.Text = CStr(tmpvalue)
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub
    Private Sub Set_Slave_Position_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Slave_Position.TextChanged
        ' Uses the same check-only pattern as Set_Master_Position_TextChanged: numeric text is
        ' validated but not stored, and non-numeric text becomes "0".
        Dim tmpvalue As Integer

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Set_Slave_Position.Text) Then
            tmpvalue = CInt(Set_Slave_Position.Text)
            Exit Sub
        Else
            Set_Slave_Position.Text = CStr(tmpvalue)
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub
    Private Sub Set_Slave_Comm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_Slave_Comm.TextChanged
        ' Uses the same check-only pattern as Set_Master_Position_TextChanged for the slave
        ' command box.
        Dim tmpvalue As Integer

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Set_Slave_Comm.Text) Then
            tmpvalue = CInt(Set_Slave_Comm.Text)
            Exit Sub
        Else
            Set_Slave_Comm.Text = CStr(tmpvalue)
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub

    Private Sub SRST_Point_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SRST_Point.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(SRST_Point.Text) Then
            ' The value is kept per card and rounded to Integer, so "12.6" stores 13. Non-numeric
            ' text puts the stored value back into the box, which fires TextChanged again and
            ' stores the same value.
            DB8152_SRST_Point(intChoiceCardNo) = CInt(SRST_Point.Text)
            Exit Sub
        Else
            SRST_Point.Text = CStr(DB8152_SRST_Point(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub

    Private Sub Velocity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Velocity.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Velocity.Text) Then
            ' Velocity is also stored as an Integer, so any fraction typed is rounded away.
            DB8152_Velocity(intChoiceCardNo) = CInt(Velocity.Text)
            Exit Sub
        Else
            Velocity.Text = CStr(DB8152_Velocity(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Int_timeout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Int_timeout.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(Int_timeout.Text) Then
            ' This per-card value is the timeout, in ms, that every wait loop passes to the card.
            DB8152_Int_timeout(intChoiceCardNo) = CInt(Int_timeout.Text)
            Exit Sub
        Else
            Int_timeout.Text = CStr(DB8152_Int_timeout(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub
    Private Sub txtint_factor1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtint_factor1.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(txtint_factor1.Text) Then
            ' The bit number is stored per card, but Start_Wait_Interrupt and the wait loop read
            ' the text box itself, not this array.
            DB8152_int1_factor(intChoiceCardNo) = CInt(txtint_factor1.Text)
            Exit Sub
        Else
            txtint_factor1.Text = CStr(DB8152_int1_factor(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        ' Reached on overflow, such as a number outside the Integer range. The stored array value
        ' is kept and the text stays as typed.
        MsgBox("Float Number required ")

    End Sub
    Private Sub txtint_factor2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtint_factor2.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(txtint_factor2.Text) Then
            ' Uses the same pattern as factor 1, storing into DB8152_int2_factor.
            DB8152_int2_factor(intChoiceCardNo) = CInt(txtint_factor2.Text)
            Exit Sub
        Else
            txtint_factor2.Text = CStr(DB8152_int2_factor(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")
    End Sub
    Private Sub txtint_factor3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtint_factor3.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(txtint_factor3.Text) Then
            ' Uses the same pattern as factor 1, storing into DB8152_int3_factor.
            DB8152_int3_factor(intChoiceCardNo) = CInt(txtint_factor3.Text)
            Exit Sub
        Else
            txtint_factor3.Text = CStr(DB8152_int3_factor(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")

    End Sub
    Private Sub txtint_factor4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtint_factor4.TextChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        On Error GoTo set_error

        If para_flag = 1 Then Exit Sub
        If IsNumeric(txtint_factor4.Text) Then
            ' Uses the same pattern as factor 1, storing into DB8152_int4_factor.
            DB8152_int4_factor(intChoiceCardNo) = CInt(txtint_factor4.Text)
            Exit Sub
        Else
            txtint_factor4.Text = CStr(DB8152_int4_factor(intChoiceCardNo))
        End If
        Exit Sub
set_error:
        MsgBox("Float Number required ")
    End Sub
End Class
