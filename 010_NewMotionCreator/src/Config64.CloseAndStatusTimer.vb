' Polls the chosen axis's I/O status on each timer tick for a PCI-8164 card and mirrors its bits
' onto the DBoolean4 indicators.
Option Strict Off
Option Explicit On

Partial Friend Class Config64
	Inherits System.Windows.Forms.Form

	Private Sub Config64_Closed(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Closed
		bolConfig64a = False
		' Clearing this makes Timer1_Tick exit early, so polling stops once the form closes.
		DefInstance.IsInitializing = False
	End Sub

	Private Sub Timer1_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer1.Tick
		Dim g%
        Dim ioStatus%
		If ChoiceCardType = "PCI-8164" Then
			If Not DefInstance.IsInitializing Then Exit Sub
			Call PCI_8164.B_8164_get_io_status(intChoiceAxisNo, ioStatus)
			' Bits map in reverse: bit 0 (value 1) drives indicator 9, bit 4 (value 16) indicator
			' 5.
			DBoolean4.SetState(9, 1 And ioStatus)
			DBoolean4.SetState(8, 2 And ioStatus)
			DBoolean4.SetState(7, 4 And ioStatus)
			DBoolean4.SetState(6, 8 And ioStatus)
			DBoolean4.SetState(5, 16 And ioStatus)
			DBoolean4.SetState(4, 256 And ioStatus)
			DBoolean4.SetState(3, 512 And ioStatus)
			If g > 1 Then
				DBoolean4.SetState(2, 2048 And ioStatus)
			End If
			DBoolean4.SetState(1, 4096 And ioStatus)
			DBoolean4.SetState(0, 8192 And ioStatus)
		End If
	End Sub
End Class
