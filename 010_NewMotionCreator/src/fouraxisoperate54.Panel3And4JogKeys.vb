' Handles the third and fourth axis panels of the four-axis operation form: servo logic radio
' buttons, card and axis stepping, jog up and down, stop, and position reset. Each panel keeps its
' own card/axis pair (intChoiceCardNo3/intChoiceAxisNo3 and the matching 4 pair). The selection
' handlers copy that pair into the shared intChoiceCardNo and intChoiceAxisNo, step it, skip pairs
' held by the other panels, store it back, and redraw with DisplayData. Jog buttons lock the
' panel's controls and call stratmove with slot 2 or 3. The matching stop button clears that
' slot's flags, stops the axis and unlocks the same controls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
	
#Region "Windows 窗體設計工具產生的程式碼 "
	''' <summary>
	''' Panel 3 is Frame10 with the _3 buttons, and panel 4 is Frame12 with the _4 buttons. The GO
	''' and STOP handlers disable and enable these as one group.
	''' </summary>
	Public WithEvents cmd_GO_UP_4 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_DOWN_4 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_UP_3 As System.Windows.Forms.Button
	Public WithEvents cmd_GO_DOWN_3 As System.Windows.Forms.Button
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents Next_Axis_3 As System.Windows.Forms.Button
	Public WithEvents Next_Card_3 As System.Windows.Forms.Button
#End Region 
	
	Private Sub grp_SVON_logic_C_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_C_1.CheckedChanged
		
		' The handler goes on only while DefInstance.IsInitializing is True; at any other time the
		' click is ignored.
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		' CheckedChanged also fires when the button is cleared. Only the newly checked button sets
		' logic 1 for panel 3's axis and sends it to the card.
		If sender.Checked Then
			SVON_logic(intChoiceAxisNo3) = 1
			Call B_8154_set_servo(intChoiceAxisNo3, SVON_logic(intChoiceAxisNo3))
		End If
	End Sub
	
	Private Sub grp_SVON_logic_D_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_D_1.CheckedChanged
		
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		' Same rule as above, applied to panel 4's axis.
		If sender.Checked Then
			SVON_logic(intChoiceAxisNo4) = 1
			Call B_8154_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))
		End If
	End Sub
	
	Private Sub Next_Card_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_3.Click
		
		Dim i As Integer
		
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		' para_flag stays at 1 while the selection changes and DisplayData runs, and is set back
		' to 0 afterwards.
		para_flag = 1
		
		' The stepping routine works on the shared pair, and the result is read back from it once
		' the loop ends.
		intChoiceCardNo = intChoiceCardNo3
		intChoiceAxisNo = intChoiceAxisNo3
		
		Call NextChoiceCardNo(CARDS_PCI_8154_Status)
		
		' There are three passes, one for each of the other panels, and each match causes one more
		' step. Example: panel 3 steps onto a pair that panel 1 holds, so pass 0 steps again; if
		' panel 4 holds that next pair, pass 1 steps once more; pass 2 finds no match.
		For i = 0 To 2
			
			If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then 
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo) Then
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			End If
		Next 
		
		' The pair is written back only after the collision passes, so panel 3 never keeps a pair
		' that panel 1, 2 or 4 holds within those passes.
		intChoiceCardNo3 = intChoiceCardNo
		intChoiceAxisNo3 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Works like Next_Card_3_Click, but for panel 4, and checks against panels 1, 2 and 3.
	''' </summary>
	Private Sub Next_Card_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_4.Click
		
		Dim i As Integer
		
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		para_flag = 1
		
		intChoiceCardNo = intChoiceCardNo4
		intChoiceAxisNo = intChoiceAxisNo4
		
		Call NextChoiceCardNo(CARDS_PCI_8154_Status)
		
		For i = 0 To 2
			
			If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then 
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo) Then 
				Call NextChoiceCardNo(CARDS_PCI_8154_Status)
			End If
		Next 
		
		intChoiceCardNo4 = intChoiceCardNo
		intChoiceAxisNo4 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Works like the card stepper, but calls NextCoiceAxisNo, so the axis changes on the current
	''' card before the same three collision passes.
	''' </summary>
	Private Sub Next_Axis_3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_3.Click
		
		Dim i As Integer
		
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		para_flag = 1
		
		
		intChoiceCardNo = intChoiceCardNo3
		intChoiceAxisNo = intChoiceAxisNo3
		
		Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
		
		For i = 0 To 2
			If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then 
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo4 = intChoiceCardNo And intChoiceAxisNo4 = intChoiceAxisNo) Then 
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			End If
		Next 
		
		intChoiceCardNo3 = intChoiceCardNo
		intChoiceAxisNo3 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
	''' <summary>
	''' Axis stepping for panel 4, checked against panels 1, 2 and 3.
	''' </summary>
	Private Sub Next_Axis_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_4.Click
		
		Dim i As Integer
		
		If DefInstance.IsInitializing = False Then
			Exit Sub
		End If
		
		para_flag = 1
		
		
		intChoiceCardNo = intChoiceCardNo4
		intChoiceAxisNo = intChoiceAxisNo4
		
		Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
		
		For i = 0 To 2
			
			If (intChoiceCardNo1 = intChoiceCardNo And intChoiceAxisNo1 = intChoiceAxisNo) Then
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then 
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			ElseIf (intChoiceCardNo3 = intChoiceCardNo And intChoiceAxisNo3 = intChoiceAxisNo) Then 
				Call NextCoiceAxisNo(CARDS_PCI_8154_Status)
			End If
		Next 
		
		intChoiceCardNo4 = intChoiceCardNo
		intChoiceAxisNo4 = intChoiceAxisNo
		
		Call DisplayData()
		para_flag = 0
	End Sub
	
	Private Sub cmd_GO_UP_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_UP_3.Click
		
		' Selection, the frame, both jog buttons, Save_Config and Close_Renamed are locked while
		' the axis moves. cmd_STOP_3 stays enabled, so it can end the move and unlock them.
		Next_Card_3.Enabled = False
		Next_Axis_3.Enabled = False
		Frame10.Enabled = False
		cmd_GO_UP_3.Enabled = False
		cmd_GO_DOWN_3.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		' Slot 2 is panel 3's index into in_move and the thread flags. The second argument is 1
		' here and 0 in cmd_GO_DOWN_3_Click.
		Call stratmove(2, 1)
	End Sub
	
	Private Sub cmd_GO_UP_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_UP_4.Click
		
		Next_Card_4.Enabled = False
		Next_Axis_4.Enabled = False
		Frame12.Enabled = False
		cmd_GO_UP_4.Enabled = False
		cmd_GO_DOWN_4.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		Call stratmove(3, 1)
	End Sub
	
	Private Sub cmd_STOP_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_STOP_3.Click
		
		' The slot's move and thread flags are cleared before the axis is told to stop.
		in_move(2) = 0
		Thread2_go = 0
		
		' When motion_done returns 14, an immediate emg_stop is used. Any other value gives
		' sd_stop, which slows down over this axis's Single_axis_move_time_dec.
		If (B_8154_motion_done(intChoiceAxisNo3) = 14) Then
			B_8154_emg_stop(intChoiceAxisNo3)
		Else
			B_8154_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
		End If
		
		' This re-enables exactly the controls that the GO handlers disabled.
		Next_Card_3.Enabled = True
		Next_Axis_3.Enabled = True
		Frame10.Enabled = True
		cmd_GO_UP_3.Enabled = True
		cmd_GO_DOWN_3.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
		
	End Sub
	
	Private Sub cmd_STOP_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_STOP_4.Click
		
		' Slot 3 belongs to panel 4, matching stratmove(3, …).
		in_move(3) = 0
		Thread3_go = 0
		
		If (B_8154_motion_done(intChoiceAxisNo4) = 14) Then
			B_8154_emg_stop(intChoiceAxisNo4)
		Else
			B_8154_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))
		End If
		
		Next_Card_4.Enabled = True
		Next_Axis_4.Enabled = True
		Frame12.Enabled = True
		cmd_GO_UP_4.Enabled = True
		cmd_GO_DOWN_4.Enabled = True
		Save_Config.Enabled = True
		Close_Renamed.Enabled = True
		
	End Sub
	
	Private Sub cmd_GO_DOWN_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_DOWN_3.Click
		
		Next_Card_3.Enabled = False
		Next_Axis_3.Enabled = False
		Frame10.Enabled = False
		cmd_GO_UP_3.Enabled = False
		cmd_GO_DOWN_3.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		Call stratmove(2, 0)
	End Sub
	
	Private Sub cmd_GO_DOWN_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_GO_DOWN_4.Click
		
		Next_Card_4.Enabled = False
		Next_Axis_4.Enabled = False
		Frame12.Enabled = False
		cmd_GO_UP_4.Enabled = False
		cmd_GO_DOWN_4.Enabled = False
		Save_Config.Enabled = False
		Close_Renamed.Enabled = False
		
		Call stratmove(3, 0)
	End Sub
	
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		
		' Both position and command are set to 0, and the error counter and target position are
		' reset, so the axis reads zero afterwards.
		Call B_8154_set_position(intChoiceAxisNo3, 0)
		Call B_8154_set_command(intChoiceAxisNo3, 0)
		
		Call B_8154_reset_error_counter(intChoiceAxisNo3)
		
		Call B_8154_reset_target_pos(intChoiceAxisNo3, 0)
	End Sub
	
	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		
		' The same zeroing sequence, for panel 4's axis.
		Call B_8154_set_position(intChoiceAxisNo4, 0)
		Call B_8154_set_command(intChoiceAxisNo4, 0)
		
		Call B_8154_reset_error_counter(intChoiceAxisNo4)
		
		Call B_8154_reset_target_pos(intChoiceAxisNo4, 0)
	End Sub
End Class
