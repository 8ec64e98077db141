' Each timer tick, reads the selected axis's I/O status from a PCI-8102 card and shows its low 15
' bits on DBoolean4. Two options send the chosen hardware limit mode to the card. Both paths use
' intChoiceAxisNo, and the mode is also kept in the per-axis Limit_mode array.
Option Strict Off
Option Explicit On
Partial Friend Class Config02
	Inherits System.Windows.Forms.Form
	Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
	
	'DBoolean,int16
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim ioStatus As Integer
		If ChoiceCardType = "PCI-8102" Then
			If Not DefInstance.IsInitializing Then
				Return
			End If
			
			B_8102_get_io_status(intChoiceAxisNo, ioStatus)

			' Bits map in reverse order: bit 0 drives lamp 14 and bit 14 drives lamp 0. Each
			' masked value is nonzero only when its bit is set, so ioStatus = 5 lights lamps 14
			' and 12.
			DBoolean4.SetState(14, 1 And ioStatus)
			DBoolean4.SetState(13, 2 And ioStatus)
			DBoolean4.SetState(12, 4 And ioStatus)
			DBoolean4.SetState(11, 8 And ioStatus)
			DBoolean4.SetState(10, 16 And ioStatus)
			DBoolean4.SetState(9, 32 And ioStatus)
			DBoolean4.SetState(8, 64 And ioStatus)
			DBoolean4.SetState(7, 128 And ioStatus)
			DBoolean4.SetState(6, 256 And ioStatus)
			DBoolean4.SetState(5, 512 And ioStatus)
			DBoolean4.SetState(4, 1024 And ioStatus)
			DBoolean4.SetState(3, 2048 And ioStatus)
			DBoolean4.SetState(2, 4096 And ioStatus)
			DBoolean4.SetState(1, 8192 And ioStatus)
			DBoolean4.SetState(0, 16384 And ioStatus)
			
		End If
	End Sub
	
	Private Sub set_Hardware_Limit_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Hardware_Limit_mode_0.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Return
		End If
		' Checked is read late-bound on the sender, which Option Strict Off permits. Acting only
		' on the checked option keeps the option being unchecked from also sending a mode.
		If eventSender.Checked Then
			Limit_mode(intChoiceAxisNo) = 0
			B_8102_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
		End If
	End Sub
	
	Private Sub set_Hardware_Limit_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Hardware_Limit_mode_1.CheckedChanged
		If Not DefInstance.IsInitializing Then
			Return
		End If
		If eventSender.Checked Then
			Limit_mode(intChoiceAxisNo) = 1
			B_8102_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
		End If
	End Sub
End Class
