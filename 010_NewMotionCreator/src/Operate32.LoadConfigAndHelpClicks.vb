' Loads the per-index settings for the 8132 cards, either from a text file or from built-in
' defaults. It also runs an endless wait loop on the interrupt event handles in hEvent32, and
' switches card interrupts on and off. The wait loop passes each signaled index to other code
' through the shared INT_occur32 and INT_Axis32 fields. Create_Thread32 hands those event slots to
' B_8132_INT_Enable, Thread_Int_mode_0 waits on the same array, and Close_Thread32 turns the
' interrupts off again. The many MouseDown handlers show help for a control when it is
' right-clicked.
Option Strict Off
Option Explicit On
Partial Friend Class Operate32
	Inherits System.Windows.Forms.Form
	'*************************************************
	'************************************************
	'Include Interrupt Process
	'************************************************
	'******************************************
	'End Interrupt Process
	'******************************************

	Private Sub Operate32_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
	End Sub
	
	''' <summary>
	''' Fills seventeen parallel setting arrays. When 8132.cfg exists in WinDir, the values come
	''' from that file; otherwise they come from fixed defaults.
	''' </summary>
	Public Sub Load_Config32()
		' Byte counters are enough because the file loops stop at 23 and j stops at 1, but the
		' default branch also needs MAX_PCI_CARDS - 1 to stay within Byte range.
		Dim i, j As Byte
		
		' DesFile is a shared field, and after this call it keeps this path. The file is looked
		' for only in WinDir.
		DesFile = WinDir & "\8132.cfg"
		' Dir returns no file name when nothing matches, so a missing file selects the default
		' branch.
		If Dir(DesFile) <> "" Then
			' File number 1 is fixed here, so opening fails if file number 1 is still open
			' elsewhere when this runs.
			FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
			Try
			
			' Values are read one whole array at a time: all 24 entries of one setting, then the
			' next. The file must therefore hold 17 × 24 = 408 values in exactly this order; for
			' example, the 25th value read lands in PLS_iptmode_320(0).
			For i = 0 To 23
				' Input reads the next delimited field and converts it to the element's type. A
				' short file or a field that cannot be converted throws, and with no Catch the
				' exception leaves the method with the arrays read so far already overwritten.
				Input(1, PLS_outmode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, PLS_iptmode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, CNT_src_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, HOME_mode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, ORG_logic_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, ORG_Latch_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, EZ_logic_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, SD_logic_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, SD_Enable_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, INP_logic_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, INP_Enable_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, ALM_logic_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, ALM_mode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, MANU_iptmode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, OP_mode_320(i))
			Next i
			
			For i = 0 To 23
				Input(1, INT_factor_320(i))
			Next i
			
			For i = 0 To 23
				' The scaling ratios come last in the file, as values 385 to 408.
				Input(1, SCALING_factor_ratio_320(i))
			Next i
			
			Finally
				' The Finally releases file number 1 on both success and exception, so a later
				' call can open it again.
				FileClose(1)
			End Try
		Else
			' Defaults are written two entries per card at index i * 2 + j, so card 1 fills
			' entries 2 and 3. Only the first 2 * MAX_PCI_CARDS entries are set here; any others
			' keep their earlier values.
			For i = 0 To MAX_PCI_CARDS - 1
				For j = 0 To 1
					PLS_outmode_320(i * 2 + j) = 0
					' The only non-zero defaults are this input mode of 2 and the scaling ratio of
					' 1.0 below.
					PLS_iptmode_320(i * 2 + j) = 2
					CNT_src_320(i * 2 + j) = 0
					HOME_mode_320(i * 2 + j) = 0
					ORG_logic_320(i * 2 + j) = 0
					ORG_Latch_320(i * 2 + j) = 0
					EZ_logic_320(i * 2 + j) = 0
					SD_logic_320(i * 2 + j) = 0
					SD_Enable_320(i * 2 + j) = 0
					INP_logic_320(i * 2 + j) = 0
					INP_Enable_320(i * 2 + j) = 0
					ALM_logic_320(i * 2 + j) = 0
					ALM_mode_320(i * 2 + j) = 0
					MANU_iptmode_320(i * 2 + j) = 0
					OP_mode_320(i * 2 + j) = 0
					INT_factor_320(i * 2 + j) = 0
					SCALING_factor_ratio_320(i * 2 + j) = 1#
				Next j
			Next i
		End If
	End Sub
	'************************************************
	'Include Interrupt Process
	'************************************************
	Public Sub Thread_Int_mode_0()
		' The loop has no exit, so the method never returns; it has to run on its own thread and
		' be stopped from outside.
		Do While True
			Application.DoEvents()
			' Waits up to 1000 ms for any one of 2 * MAX_CARDS_PCI_8132 handles stored one after
			' another from hEvent32(0); the 0 argument means any single handle is enough. On
			' success the result is that handle's index, so a signal on hEvent32(3) gives 3, while
			' &H102 is the Win32 timeout code.
			INT_Axis32 = WaitForMultipleObjects((2 * MAX_CARDS_PCI_8132), hEvent32(0), 0, 1000)
			' Only indices 0 to 23 are handled. Timeout, failure and abandoned-wait codes fall
			' outside that range and are ignored. This bound is fixed and does not follow
			' MAX_CARDS_PCI_8132.
			If (INT_Axis32 <> &H102) AndAlso ((INT_Axis32 >= 0) And (INT_Axis32 <= 23)) Then
				' INT_occur32 is a handshake with other code, which must clear it once the
				' interrupt for INT_Axis32 has been handled. Until it is cleared, this thread
				' polls every 10 ms and starts no new wait, so INT_Axis32 keeps the index it
				' reported.
				INT_occur32 = True
				While (INT_occur32 = True)
					Threading.Thread.Sleep(10)
				End While
				' The event is reset only after the handoff. Clearing its signaled state makes the
				' next wait wait for a new signal rather than return this handle again.
				ResetEvent(hEvent32(INT_Axis32))
			End If
			' The 50 ms pause limits how often the loop runs, including right after a timeout.
			Threading.Thread.Sleep(50)
		Loop 
	End Sub
	
	''' <summary>
	''' Starts no thread itself. For each card it registers an event slot with B_8132_INT_Enable and
	''' then calls B_8132_Set_INT_Control with both arguments set to 1.
	''' </summary>
	Public Sub Create_Thread32()
		Dim i As Integer
        For i = 0 To MAX_CARDS_PCI_8132 - 1

            ' Card i is given slot 2 * i, which matches the two-slots-per-card layout that
            ' Thread_Int_mode_0 waits on: card 0 uses slot 0 and card 1 uses slot 2.
            Pci_8132.B_8132_INT_Enable(i, hEvent32(2 * i))

            '**************************
            'Interrupt Mkae_Thread
            '**************************
            Pci_8132.B_8132_Set_INT_Control(i, 1, 1)

            '***************************************
            'End Interrupt Process
            '***************************************
        Next i
	End Sub
	
	''' <summary>
	''' Undoes Create_Thread32 in reverse order for each card: interrupt control is set back to 0, 0
	''' first, then interrupts are disabled.
	''' </summary>
	Public Sub Close_Thread32()
		Dim i As Integer
		
        For i = 0 To MAX_CARDS_PCI_8132 - 1
            Pci_8132.B_8132_Set_INT_Control(i, 0, 0)
            Pci_8132.B_8132_INT_Disable(i)
        Next i
	End Sub
	
	''' <summary>
	''' Each help handler passes its control's name to frmhelp_txt as a literal string, and that
	''' string does not change if the control is renamed.
	''' </summary>
	Private Sub Set_Position_Bn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_Position_Bn.MouseDown
		' The handler goes on only while DefInstance.IsInitializing is True; when it is False, it
		' returns without showing help.
		If Not DefInstance.IsInitializing Then Exit Sub
		' Left and middle clicks do nothing here; only the right button leads to help.
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Set_Position_Bn")
		End If
	End Sub
	
	Private Sub Command_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Command_Position")
		End If
	End Sub
	
	Private Sub Actual_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Actual_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Actual_Position")
		End If
	End Sub
	
	Private Sub Error_Position_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Error_Position.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Error_Position")
		End If
	End Sub
	
	Private Sub Set_Position_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_Position_1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Set_Position_1")
		End If
	End Sub
	
	''' <summary>
	''' Designer-named labels such as Label15 pass their generic names unchanged as help keys.
	''' </summary>
	Private Sub Label15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Label15")
		End If
	End Sub
	
	Private Sub Label16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Label16")
		End If
	End Sub
	
	Private Sub Label20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Label20")
		End If
	End Sub
	
	Private Sub Label21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Label21")
		End If
	End Sub
	
	Private Sub Label22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Label22")
		End If
	End Sub
	
	Private Sub Position1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Position1")
		End If
	End Sub
	
	Private Sub Position2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Position2")
		End If
	End Sub
	
	Private Sub Distance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Distance")
		End If
	End Sub
	
	Private Sub Repeat_Mode_OFF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Repeat_Mode_OFF")
		End If
	End Sub
	
	Private Sub Repeat_Mode_ON_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Repeat_Mode_ON")
		End If
	End Sub
	
	Private Sub Vel_T_Curve_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_T_Curve")
		End If
	End Sub
	
	Private Sub Vel_S_Curve_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Vel_S_Curve")
		End If
	End Sub
	
	''' <summary>
	''' Pos_Err follows the same guard and right-button pattern, with its own name as the key.
	''' </summary>
	Private Sub Pos_Err_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pos_Err.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Pos_Err")
		End If
	End Sub
	
	Private Sub Motion_Done_Status_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Motion_Done_Status.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Motion_Done_Status")
		End If
	End Sub
	
	Private Sub Int_Status_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Int_Status.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Int_Status")
		End If
	End Sub
	
	Private Sub Clear_INT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clear_INT.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Clear_INT")
		End If
	End Sub
	
	Private Sub Start_Velocity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Start_Velocity")
		End If
	End Sub
	
	Private Sub Maximum_Velocity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Maximum_Velocity")
		End If
	End Sub
	
	Private Sub Acceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Acceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Acceleration")
		End If
	End Sub
	
	Private Sub S_Acceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Acceleration")
		End If
	End Sub
	
	Private Sub Deceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Deceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Deceleration")
		End If
	End Sub
	
	Private Sub S_Deceleration_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("S_Deceleration")
		End If
	End Sub
	
	Private Sub Move_Delay_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Move_Delay.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Move_Delay")
		End If
	End Sub
	
	Private Sub SVON_High_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SVON_High.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("SVON_High")
		End If
	End Sub
	
	Private Sub SVON_Low_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SVON_Low.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("SVON_Low")
		End If
	End Sub
	
	''' <summary>
	''' Next_Card and Next_Axis show help only on a right-click; any card or axis change they make
	''' is handled somewhere other than these handlers.
	''' </summary>
	Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Card")
		End If
	End Sub
	
	Private Sub Next_Axis_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Next_Axis")
		End If
	End Sub
	
	''' <summary>
	''' DBoolean3 is an ActiveX control, so its mouse event comes with its own argument type instead
	''' of MouseEventArgs, and the button is given as a number.
	''' </summary>
	Private Sub DBoolean3_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxADUILib._DDBooleanEvents_MouseDownEvent) Handles DBoolean3.MouseDownEvent
		If Not DefInstance.IsInitializing Then Exit Sub
		' In the ActiveX convention, 2 is the right button, which matches the MouseButtons.Right
		' test in the other handlers.
		If e.button = 2 Then
			frmhelp_txt("DBoolean3")
		End If
	End Sub
	
	''' <summary>
	''' Int_Occur_Lab uses the same guard as every other handler, so its help also appears only
	''' while IsInitializing is True.
	''' </summary>
	Private Sub Int_Occur_Lab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Int_Occur_Lab.MouseDown
		If Not DefInstance.IsInitializing Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Int_Occur_Lab")
		End If
	End Sub
End Class
