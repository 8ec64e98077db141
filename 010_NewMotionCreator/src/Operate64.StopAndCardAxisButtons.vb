' Handles the stop button and the card, axis, save and close buttons of a PCI-8164 motion form.
' Stopping halts the chosen axis, clears in_move and re-enables the controls used to set up a
' move. Card and axis buttons clear the timer and move flags and hold para_flag at 1 while the
' selection advances and the display refreshes. Saving runs with bolInRWData set.
Option Strict Off
Option Explicit On
Partial Friend Class Operate64
	Inherits System.Windows.Forms.Form
	
	
    Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
    Public WithEvents Next_Card As Button
    Public WithEvents Next_Axis As Button
    Public WithEvents Close_Renamed As Button
    Public WithEvents Save_Config As Button
    Public WithEvents Move_Delay As TextBox
    Public WithEvents S_Deceleration As TextBox
    Public WithEvents S_Acceleration As TextBox
    Public WithEvents Distance As TextBox
	
	
    Private Sub DBoolean3_ButtonClick_1(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
		
		
		' Acts only while DefInstance.IsInitializing is True; Close_Renamed_Click clears it.
		If Not DefInstance.IsInitializing Then Exit Sub
		
		If e.state = 1 Then
			' A Text7 value of 14 selects an emergency stop; any other number selects a slowing
			' stop with argument 0.1.
			If CInt(Text7.Text) = 14 Then PCI_8164.B_8164_emg_stop(intChoiceAxisNo) Else PCI_8164.B_8164_sd_stop(intChoiceAxisNo, 0.1)
            in_move = 0

            DBoolean2.SetState(0, 0)
            DBoolean2.SetState(1, 0)
			
            ' Blocks the UI thread for 300 ms before the stop button's state is reset.
            System.Threading.Thread.Sleep(300)
			DBoolean3.SetState(0, 0)
			
			
            Next_Card.Enabled = True
            Next_Axis.Enabled = True
            Save_Config.Enabled = True
            Close_Renamed.Enabled = True
			
			DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
			DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8040)
			DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
			
            ' The repeat-mode groups come back only when state 3 or 4 of DBoolean1 is set.
            If (DBoolean1.GetState(3) Or DBoolean1.GetState(4)) Then
                grp_Single_axis_move_repeat_mode_0.Enabled = True
                grp_Single_axis_move_repeat_mode_1.Enabled = True
            End If
            grp_Single_axis_move_profile_0.Enabled = True
            grp_Single_axis_move_profile_1.Enabled = True
            Move_Delay.Enabled = True
            Distance.Enabled = True
            Start_Velocity.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
			
		End If
		
	End Sub
	
    Private Sub Next_Card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Card.Click
		timer1go = False
		DBoolean2go = False
		in_move = 0
		' para_flag stays 1 until the new card's data is displayed, then returns to 0.
		para_flag = 1
        NextChoiceCardNo(CARDS_PCI_8164_Status)
        DisplayData()
		DisplayCardInfo()
		para_flag = 0
    End Sub

    Private Sub Next_Axis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_Axis.Click
		timer1go = False
		DBoolean2go = False
		in_move = 0
		para_flag = 1
        NextCoiceAxisNo(CARDS_PCI_8164_Status)
        DisplayData()
        DisplayCardInfo()
        Velocity64.DefInstance.Text = "PCI-8164 Card Number = " & Str(intChoiceCardNo) & "      " & "Axis Number = " & Str(intChoiceAxisNo)
        para_flag = 0
    End Sub

    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
		bolInRWData = True
        Try
            Save_Config64()
            MsgBox("Save to " & WinDir & "\8164.ini & 8164MC.ini")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Finally clears the flag whether saving succeeds or throws.
            bolInRWData = False
        End Try
    End Sub

    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
		bolOperate64a = False
		' With this False, a later stop-button click exits at once.
		DefInstance.IsInitializing = False
		Me.Close()
		in_move = 0
    End Sub
End Class
