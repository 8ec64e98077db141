' Starts and stops single-axis moves on a PCI-8134 card from the form's two toggle buttons, loads
' per-axis card settings from a config file, and runs a wait loop for card interrupts. The move
' handler reads the selected axis index intChoiceAxisNo and the per-axis Move_Mode, Repeat_Mode,
' Curve_Mode and MP_ profile arrays. It then either sends a move to the card or, in repeat mode,
' only sets in_move and ABSOLUTE_Move_Repeat_Mode. The stop handler clears those same flags, and
' while play_key_s is set the move handler does nothing. Create_Thread34 ties each card's
' interrupts to hEvent34 handles, which Thread_Int_mode_0 waits on, and Close_Thread34 undoes that
' binding.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate34
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs on a click of the forward/backward toggle. It refuses to start while a repeat cycle
	''' holds in_move or while the stop toggle holds play_key_s. After that it acts only when
	''' exactly one of the two states is on; both on or both off leaves every flag and the card
	''' untouched. Forward uses Move_Play 1, OM_Position1 and positive signs. Backward uses
	''' Move_Play 2, OM_Position2 and a negated distance or velocity.
	''' </summary>
	Private Sub DBoolean2_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean2.ButtonClick
        ' Both start at 0 and are filled by get_command and get_position only in the absolute,
        ' non-repeat branches, where they decide move_direction.
        Dim fPosition, fCommand As Double
		
		' in_move is set to 1 by the repeat branches below and cleared only by the stop toggle, so
		' a second start during a repeat cycle is rejected with a message.
		If in_move <> 0 Then
			' Velocity34 is lowered from topmost so the message box can show above it, and raised
			' again once the box is dismissed.
			Velocity34.DefInstance.TopMost = False
			MsgBox("In repreat mode moving")
			Velocity34.DefInstance.TopMost = True
			Exit Sub
		End If
		' play_key_s mirrors the stop toggle's state 0; while it is on, starts are ignored without
		' any message.
		If play_key_s = True Then Exit Sub
		
		Dim forwardOn As Boolean
		Dim backwardOn As Boolean
		
		forwardOn = DBoolean2.GetState(1)
		backwardOn = DBoolean2.GetState(0)
		
		' State 1 is read as forward and state 0 as backward.
		If forwardOn = True And backwardOn = False Then
            Move_Play(intChoiceAxisNo) = 1
			
			' Move_Mode picks the kind of move; a value matching none of the cases starts nothing
			' but still sets Play.
			Select Case Move_Mode(intChoiceAxisNo)
				Case ABSOLUTE_MODE
					' With repeat off, one absolute move to OM_Position1 is sent to the card at
					' once and ABSOLUTE_Move_Repeat_Mode is cleared.
					If Repeat_Mode(intChoiceAxisNo) = 0 Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            ' Equal acceleration and deceleration use the single-rate call;
                            ' otherwise the call that takes both rates is used. All rates pass
                            ' through Math.Abs, so a stored negative rate acts like its magnitude.
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                Call Pci_8134.start_a_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            Else
                                Call Pci_8134.start_ta_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)

                            End If
                            ' Direction comes from the command position compared with the actual
                            ' position, read right after the start, not from the target. Example:
                            ' actual 100 and command already 105 gives 1. A command equal to the
                            ' actual position, such as a move to where the axis already is, gives
                            ' -1.
                            If fCommand > fPosition Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        Else
                            ' The symmetric S-curve call is used only when both the linear and the
                            ' S-section rates match pairwise; any mismatch takes the call with all
                            ' four rates.
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                Call Pci_8134.start_s_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            Else
                                Call Pci_8134.start_tas_move(intChoiceAxisNo, OM_Position1(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            End If
                            If fCommand > fPosition Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        ' With repeat on, no card command is issued here.
                        ' ABSOLUTE_Move_Repeat_Mode 1 marks a cycle started forward (backward uses
                        ' 2), switch1 and switch2 start cleared, and in_move 1 blocks further
                        ' starts until the stop toggle is clicked.
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
				Case RELATIVE_MODE
					' Relative moves use OM_Distance as an offset instead of a target position,
					' and the forward path passes it unchanged.
					If Repeat_Mode(intChoiceAxisNo) = 0 Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                Call Pci_8134.start_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                ' Direction follows the sign of OM_Distance here rather than a
                                ' card readback. Example: OM_Distance -50 moves 50 back and gives
                                ' -1, and a distance of 0 also gives -1.
                                If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            Else
                                Call Pci_8134.start_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                    move_direction(intChoiceAxisNo) = 1
                                Else
                                    move_direction(intChoiceAxisNo) = -1
                                End If
                            End If
                        Else
                            ' The relative S-curve path always uses start_rs_move, which takes no
                            ' deceleration values, so MP_Deceleration and MP_S_Deceleration have
                            ' no effect on it.
                            Call Pci_8134.start_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * 1, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 1
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
				' A continuous move runs at velocity with no target, so direction is fixed at 1
				' for forward.
				Case CONTINUOUS_MOVE_MODE
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    Call Pci_8134.v_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo) * 1, MP_Max_vel(intChoiceAxisNo) * 1, Math.Abs(MP_Acceleration(intChoiceAxisNo)))
					move_direction(intChoiceAxisNo) = 1
				' Manual mode sends nothing to the card and leaves ABSOLUTE_Move_Repeat_Mode as it
				' was; only move_direction is zeroed.
				Case MANUAL_MOVE_MODE
					move_direction(intChoiceAxisNo) = 0
				' Homing uses the same call in both directions. The direction comes from the sign
				' of MP_Max_vel, not from which toggle state is on.
				Case home_move_mode2
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    Call Pci_8134.home_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
					If MP_Max_vel(intChoiceAxisNo) > 0.0# Then
						move_direction(intChoiceAxisNo) = 1
					Else
						move_direction(intChoiceAxisNo) = -1
					End If
			End Select
			
			' Set for every Move_Mode value, including manual mode and the repeat cases, where no
			' card command was issued.
			Play = True
			
		ElseIf forwardOn = False And backwardOn = True Then 
			
			' Backward mirror of the forward branch, with the same structure and OM_Position2 as
			' the absolute target.
			Move_Play(intChoiceAxisNo) = 2
			Select Case Move_Mode(intChoiceAxisNo)
				Case ABSOLUTE_MODE
					If Repeat_Mode(intChoiceAxisNo) = 0 Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                Call Pci_8134.start_a_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            Else
                                Call Pci_8134.start_ta_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            End If
                            If fCommand > fPosition Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        Else
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) And MP_S_Deceleration(intChoiceAxisNo) = MP_S_Acceleration(intChoiceAxisNo) Then
                                Call Pci_8134.start_s_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            Else
                                Call Pci_8134.start_tas_move(intChoiceAxisNo, OM_Position2(intChoiceAxisNo), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)), Math.Abs(MP_S_Deceleration(intChoiceAxisNo)))
                                Call Pci_8134.get_command(intChoiceAxisNo, fCommand)
                                Call Pci_8134.get_position(intChoiceAxisNo, fPosition)
                            End If
                            If fCommand > fPosition Then
                                move_direction(intChoiceAxisNo) = 1
                            Else
                                move_direction(intChoiceAxisNo) = -1
                            End If
                        End If
                    Else
                        ' 2 marks a repeat cycle started from the backward state.
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
				Case RELATIVE_MODE
					If Repeat_Mode(intChoiceAxisNo) = 0 Then
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                        If Curve_Mode(intChoiceAxisNo) = 0 Then
                            If MP_Deceleration(intChoiceAxisNo) = MP_Acceleration(intChoiceAxisNo) Then
                                ' The distance is negated, so the move goes against the sign of
                                ' OM_Distance and the direction values are inverted. Example:
                                ' OM_Distance 200 moves -200 and gives -1. OM_Distance -200 moves
                                ' +200 and gives 1, and 0 gives 1.
                                Call Pci_8134.start_r_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * (-1), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
                                If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            Else
                                Call Pci_8134.start_t_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * (-1), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_Deceleration(intChoiceAxisNo)))
                                If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                    move_direction(intChoiceAxisNo) = -1
                                Else
                                    move_direction(intChoiceAxisNo) = 1
                                End If
                            End If
                        Else
                            Call Pci_8134.start_rs_move(intChoiceAxisNo, OM_Distance(intChoiceAxisNo) * (-1), MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)), Math.Abs(MP_S_Acceleration(intChoiceAxisNo)))
                            If OM_Distance(intChoiceAxisNo) > 0.0# Then
                                move_direction(intChoiceAxisNo) = -1
                            Else
                                move_direction(intChoiceAxisNo) = 1
                            End If
                        End If

                    Else
                        ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 2
                        switch1 = False
                        switch2 = False
                        in_move = 1
                    End If
				Case CONTINUOUS_MOVE_MODE
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    ' Both the start and the maximum velocity are negated to run the axis in the
                    ' negative direction.
                    Call Pci_8134.v_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo) * (-1), MP_Max_vel(intChoiceAxisNo) * (-1), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
					move_direction(intChoiceAxisNo) = -1
				Case MANUAL_MOVE_MODE
					move_direction(intChoiceAxisNo) = 0
				' This is the same homing call and sign rule as the forward branch, so backward
				' homing moves the same way forward homing does.
				Case home_move_mode2
                    ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
                    Call Pci_8134.home_move(intChoiceAxisNo, MP_Start_vel(intChoiceAxisNo), MP_Max_vel(intChoiceAxisNo), Math.Abs(MP_Acceleration(intChoiceAxisNo)))
					If MP_Max_vel(intChoiceAxisNo) > 0.0# Then
						move_direction(intChoiceAxisNo) = 1
					Else
						move_direction(intChoiceAxisNo) = -1
					End If
			End Select
			
			Play = True
		End If
		
	End Sub
	
	''' <summary>
	''' Runs on a click of the stop toggle. in_move, switch1 and switch2 are cleared on every click,
	''' whatever the new state, so a pending repeat cycle is released either way.
	''' </summary>
	Private Sub DBoolean3_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean3.ButtonClick
        in_move = 0
		' While state 0 is on, the move handler ignores starts; turning it off lets starts through
		' again.
		play_key_s = DBoolean3.GetState(0)
		If play_key_s = True Then
            ABSOLUTE_Move_Repeat_Mode(intChoiceAxisNo) = 0
            ' The repeat flag is cleared first, then the selected axis is stopped with 0.1 as the
            ' stop argument.
            Call Pci_8134.v_stop(intChoiceAxisNo, 0.1)

            Play = False
		End If
		switch1 = False
		switch2 = False
	End Sub
	
	''' <summary>
	''' Fills the 17 per-axis setting arrays, either from 8134.cfg in WinDir or, when that file is
	''' absent, from built-in defaults. DesFile is left holding the path in both cases.
	''' </summary>
	Public Sub Load_Config34()
		
		Dim i, j As Byte
		
		DesFile = WinDir & "\8134.cfg"
		' Dir returns an empty string when no file matches, and that selects the default branch.
		If Dir(DesFile) <> "" Then
			
			' File number 1 is used directly, so no other file may be open on number 1 when this
			' runs.
			FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
			
			' The file holds 17 blocks of 48 values, read in this fixed order: all axes of one
			' setting before the next setting. Whatever writes the file must use the same order. A
			' file that ends early raises an error out of Input, which is passed on after
			' FileClose below has run.
			Try
			' Each array gets 48 entries, at indices 0 to 47, the same range Thread_Int_mode_0
			' accepts as an axis index.
			For i = 0 To 47
                Input(1, PLS_outmode_340(i))
            Next i

            For i = 0 To 47
                Input(1, PLS_iptmode_340(i))
            Next i

            For i = 0 To 47
                Input(1, CNT_src_340(i))
            Next i

            For i = 0 To 47
                Input(1, HOME_mode_340(i))
            Next i

            For i = 0 To 47
                Input(1, ORG_logic_340(i))
            Next i

            For i = 0 To 47
                Input(1, ORG_Latch_340(i))
            Next i

            For i = 0 To 47
                Input(1, EZ_logic_340(i))
            Next i

            For i = 0 To 47
                Input(1, SD_logic_340(i))
            Next i

            For i = 0 To 47
                Input(1, SD_Enable_340(i))
            Next i

            For i = 0 To 47
                Input(1, INP_logic_340(i))
            Next i


            For i = 0 To 47
                Input(1, INP_Enable_340(i))
            Next i

            For i = 0 To 47
                Input(1, ALM_logic_340(i))
            Next i

            For i = 0 To 47
                Input(1, ALM_mode_340(i))
            Next i

            For i = 0 To 47
                Input(1, MANU_iptmode_340(i))
            Next i

            For i = 0 To 47
                Input(1, OP_mode_340(i))
            Next i

            For i = 0 To 47
                Input(1, INT_factor_340(i))
            Next i

            For i = 0 To 47
                Input(1, SCALING_factor_ratio_340(i))
            Next i

            Finally
                FileClose(1)
            End Try
		Else
			' The defaults cover MAX_PCI_CARDS cards of four axes each, flattened as card*4+axis.
			' Example: card 2, axis 3 is index 11. Entries past that count keep whatever they held
			' before.
			For i = 0 To MAX_PCI_CARDS - 1
				For j = 0 To 3
                    PLS_outmode_340((i * 4) + j) = 0
                    ' Only the pulse input mode defaults to 2 and the scaling ratio to 1; every
                    ' other setting defaults to 0.
                    PLS_iptmode_340((i * 4) + j) = 2
                    CNT_src_340((i * 4) + j) = 0
                    HOME_mode_340((i * 4) + j) = 0
                    ORG_logic_340((i * 4) + j) = 0
                    ORG_Latch_340((i * 4) + j) = 0
                    EZ_logic_340((i * 4) + j) = 0
                    SD_logic_340((i * 4) + j) = 0
                    SD_Enable_340((i * 4) + j) = 0
                    INP_logic_340((i * 4) + j) = 0
                    INP_Enable_340((i * 4) + j) = 0
                    ALM_logic_340((i * 4) + j) = 0
                    ALM_mode_340((i * 4) + j) = 0
                    MANU_iptmode_340((i * 4) + j) = 0
                    OP_mode_340((i * 4) + j) = 0
                    INT_factor_340((i * 4) + j) = 0
                    SCALING_factor_ratio_340((i * 4) + j) = 1
                Next j
			Next i
		End If
		
	End Sub
	
	''' <summary>
	''' Loops forever and never returns, so it needs a thread of its own. Each pass waits up to 1000
	''' ms for any one of 4*MAX_CARDS_PCI_8134 event handles, laid out from hEvent34(0), to be
	''' signaled.
	''' </summary>
	Sub Thread_Int_mode_0()
		
		While (True)
			
			' Pumps pending window messages on this thread before each wait.
			Application.DoEvents()
			
			' With bWaitAll set to 0, the wait returns the index of a signaled handle (the lowest
			' one when several are signaled), or &H102 when the 1000 ms timeout runs out.
			INT_Axis34 = WaitForMultipleObjects((4 * MAX_CARDS_PCI_8134), hEvent34(0), 0, 1000)
			
			' Only a non-timeout result from 0 to 47 counts as an axis interrupt; timeouts and
			' other return codes fall through to the pause.
			If ((INT_Axis34 <> &H102S) And (INT_Axis34 >= 0) And (INT_Axis34 <= 47)) Then
				' While INT_occur34 stays True, the loop spins in 10 ms steps with INT_Axis34
				' holding the axis index. This loop never clears the flag itself, so the thread
				' stays here until the flag turns False.
				INT_occur34 = True
				While (INT_occur34 = True)
                    ' Sleep 10 ms
                    System.Threading.Thread.Sleep(10)
                End While
				
				' The handle is reset only after the flag drops, so the same event is not picked
				' up again on the next wait.
				Call ResetEvent(hEvent34(INT_Axis34))
				
			End If
            ' Sleep 50 ms
            System.Threading.Thread.Sleep(50)
			
		End While
		
	End Sub
	
	''' <summary>
	''' Starts no thread itself. For each card it registers hEvent34(4*i), the first of that card's
	''' four slots, with the card's interrupt enable, then sets interrupt control to 1. It has to
	''' run before Thread_Int_mode_0 can see any events.
	''' </summary>
	Sub Create_Thread34()
		
		Dim i As Integer
		
		For i = 0 To MAX_CARDS_PCI_8134 - 1
			Call Pci_8134.W_8134_INT_Enable(i, hEvent34(4 * i))
			Call Pci_8134.W_8134_Set_INT_Control(i, 1)
		Next 
		
	End Sub
	
	''' <summary>
	''' Reverses Create_Thread34 for each card: interrupt control is set to 0 before interrupts are
	''' disabled.
	''' </summary>
	Sub Close_Thread34()
		
		Dim i As Integer
		
		For i = 0 To MAX_CARDS_PCI_8134 - 1
			Call Pci_8134.W_8134_Set_INT_Control(i, 0)
			Call Pci_8134.W_8134_INT_Disable(i)
		Next 
		
	End Sub
	
	''' <summary>
	''' Every MouseDown handler from here on follows one pattern. Nothing happens unless
	''' DefInstance.IsInitializing is True; then a right click passes the control's name to
	''' frmhelp_txt, and other buttons do nothing.
	''' </summary>
	Private Sub Command_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Command_Position")
	End Sub
	
	Private Sub Actual_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Actual_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Actual_Position")
	End Sub
	
	Private Sub Error_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Error_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Error_Position")
	End Sub
	
	Private Sub Set_Position_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_Position_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_Position_1")
	End Sub
	
	Private Sub Set_Position_Bn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_Position_Bn.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Set_Position_Bn")
	End Sub
	
	''' <summary>
	''' The help key is the control name written as a literal, so renaming a control also needs this
	''' string changed to keep its help text.
	''' </summary>
	Private Sub Label15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Label15")
	End Sub
	
	Private Sub Label16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Label16")
	End Sub
	
	Private Sub Label20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Label20")
	End Sub
	
	Private Sub Label21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Label21")
	End Sub
	
	Private Sub Label22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Label22")
	End Sub
	
	Private Sub Position1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Position1")
	End Sub
	
	Private Sub Position2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Position2")
	End Sub
	
	Private Sub Distance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Distance")
	End Sub
	
	Private Sub Repeat_Mode_OFF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Repeat_Mode_OFF")
	End Sub
	
	Private Sub Repeat_Mode_ON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Repeat_Mode_ON")
	End Sub
	
	Private Sub Vel_T_Curve_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_T_Curve")
	End Sub
	
	Private Sub Vel_S_Curve_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_S_Curve")
	End Sub
	
	Private Sub Pos_Err_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pos_Err.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Pos_Err")
	End Sub
	
	Private Sub Motion_Done_Status_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Motion_Done_Status.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Motion_Done_Status")
	End Sub
	
	''' <summary>
	''' Same pattern as the other help handlers, keyed by "Int_Status".
	''' </summary>
	Private Sub Int_Status_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Int_Status.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Int_Status")
	End Sub
	
	Private Sub Clear_INT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clear_INT.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Clear_INT")
	End Sub
	
	Private Sub Start_Velocity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Start_Velocity")
	End Sub
	
	Private Sub Maximum_Velocity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Maximum_Velocity")
	End Sub
	
	Private Sub Acceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Acceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Acceleration")
	End Sub
	
	Private Sub S_Acceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Acceleration")
	End Sub
	
	''' <summary>
	''' Last of the help handlers; like the rest, it reacts only to the right button and only while
	''' IsInitializing is True.
	''' </summary>
	Private Sub Deceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Deceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Deceleration")
	End Sub
End Class
