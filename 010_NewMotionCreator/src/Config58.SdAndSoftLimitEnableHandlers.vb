' Event handlers for a configuration form keep per-axis SD and soft-limit settings in arrays
' indexed by intChoiceAxisNo, and send each change straight to the B_8158 calls for that axis.
' Groups of radio buttons set sd_enable, Soft_Limit_enable and Soft_Limit_mode. Right-clicks on
' controls open help text through frmhelp_txt. Every handler does nothing unless
' DefInstance.IsInitializing is True, and closing the form clears that flag along with
' bolConfig58a.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config58
  Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub pin57_input_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' This is the same guard every handler here uses: work happens only while IsInitializing
        ' is True.
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("pin57_input")
        End If
    End Sub

    Private Sub grp_sd_enable_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_sd_enable_0.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

    ' sender is typed Object, so Checked is resolved at run time, which Option Strict Off permits.
    ' CheckedChanged also fires for the button being cleared, and this test lets only the newly
    ' selected button write to the array and call the card.
    If sender.Checked Then
		' The stored value matches the argument sent (0 here, 1 in the next handler), so the array
		' mirrors what was last sent for the selected axis.
		sd_enable(intChoiceAxisNo) = 0
		Call B_8158_enable_sd(intChoiceAxisNo, 0)
	End If
End Sub


Private Sub grp_sd_enable_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_sd_enable_1.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		sd_enable(intChoiceAxisNo) = 1
		Call B_8158_enable_sd(intChoiceAxisNo, 1)
	End If
End Sub


Private Sub grp_el_enable_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_el_enable_0.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		Soft_Limit_enable(intChoiceAxisNo) = 0
		Call B_8158_disable_soft_limit(intChoiceAxisNo)

		' Turning the soft limit off also greys out the mode group, because 0 converts to False.
		grp_set_Soft_Limit_mode.Enabled = 0

	End If
End Sub

Private Sub grp_el_enable_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_el_enable_1.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		Soft_Limit_enable(intChoiceAxisNo) = 1
		' Turning the limit back on sends the mode already stored for this axis. For example, if
		' mode 2 was picked earlier, this call sends 2 again.
		Call B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))

		' 1 converts to True, which makes the mode choices usable again.
		grp_set_Soft_Limit_mode.Enabled = 1

	End If
End Sub

Private Sub set_Soft_Limit_mode_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_0.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		Soft_Limit_mode(intChoiceAxisNo) = 0
		' The array is written first, so the element passed here is the new mode. The enable call
		' is repeated with that value.
		Call B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
	End If
End Sub

Private Sub set_Soft_Limit_mode_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_1.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		Soft_Limit_mode(intChoiceAxisNo) = 1
		Call B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
	End If
End Sub

Private Sub set_Soft_Limit_mode_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_2.CheckedChanged
    If Not DefInstance.IsInitializing Then Exit Sub

    If sender.Checked Then
		Soft_Limit_mode(intChoiceAxisNo) = 2
		Call B_8158_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
	End If
End Sub

Private Sub Config58_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
    ' Once IsInitializing is False, every handler in this class returns at once until the flag is
    ' set again.
    bolConfig58a = False
    DefInstance.IsInitializing = False
End Sub

    Private Sub grp_el_enable_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The help key is the control's name given as a string, and each MouseDown handler
            ' below passes its own.
            Call frmhelp_txt("grp_el_enable_0")
        End If
    End Sub

    Private Sub grp_el_enable_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("grp_el_enable_1")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("set_Soft_Limit_mode_0")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("set_Soft_Limit_mode_1")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("set_Soft_Limit_mode_2")
        End If
    End Sub
End Class
