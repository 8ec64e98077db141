' Handles the per-axis GPIO and hardware-limit settings on the Config54 form, and refreshes its
' I/O status lamps on a timer. Radio-button handlers store the chosen value in per-axis arrays
' indexed by intChoiceAxisNo (PIN23, gpio_logic, Limit_mode) and then push it to the card through
' B_8154 calls, so each array entry and the card setting change together for the selected axis.
' Right-clicking a control opens help text keyed by that control's name. Every handler, including
' the timer refresh, does its work only while DefInstance.IsInitializing is True and otherwise
' returns at once. intChoiceCardNo and intChoiceAxisNo must already point at the intended card and
' axis when these events fire.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects input function 0 for the current axis. The six Set_gpio_input handlers all follow
    ''' this pattern and differ only in the value stored in PIN23.
    ''' </summary>
    Private Sub Set_gpio_input_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' An error from the late-bound sender access or from the card call jumps to err_handle and
        ' leaves the handler silently. If the card call is what fails, PIN23 already holds the new
        ' value.
        On Error GoTo err_handle
        ' A radio-button group raises CheckedChanged on both the button being cleared and the one
        ' being set. This check lets only the newly selected button write, so the card is called
        ' once per change.
        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 0
        ' PIN23 and gpio_logic are sent together, so changing the input function keeps the axis's
        ' stored logic level. The axis is reduced Mod 4 to a position within the card; for
        ' example, axis 6 becomes 2 on card intChoiceCardNo.
        B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    Private Sub Set_gpio_input_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo err_handle
        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 1
        B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    Private Sub Set_gpio_input_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo err_handle
        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 2
        B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    Private Sub Set_gpio_input_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_3.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo err_handle
        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 3
        B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    Private Sub Set_gpio_input_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_4.CheckedChanged

        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo err_handle
            If Not sender.Checked Then Exit Sub
            PIN23(intChoiceAxisNo) = 4
            B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    Private Sub Set_gpio_input_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Set_gpio_input_5.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo err_handle
            If Not sender.Checked Then Exit Sub
            PIN23(intChoiceAxisNo) = 5
            B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
err_handle:
    End Sub
    ''' <summary>
    ''' Sets logic level 0 for the current axis and resends it with the input function stored in
    ''' PIN23. Unlike the input-function handlers, this one has no On Error handler, so a failing
    ''' call raises out of the event.
    ''' </summary>
    Private Sub grp_gpio_logic_0_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_gpio_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            gpio_logic(intChoiceAxisNo) = 0
            B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
        End If
    End Sub
    ''' <summary>
    ''' Same as the level-0 handler, but stores and sends 1.
    ''' </summary>
    Private Sub grp_gpio_logic_1_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_gpio_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            gpio_logic(intChoiceAxisNo) = 1
            B_8154_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 4, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))
        End If
    End Sub
    ''' <summary>
    ''' A right-click opens help for this control, using the control's own name as the help key. The
    ''' other MouseDown handlers differ only in that key.
    ''' </summary>
    Private Sub Set_gpio_input_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_0")
        End If
    End Sub
    Private Sub Set_gpio_input_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_1")
        End If
    End Sub
    Private Sub Set_gpio_input_2_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_2")
        End If
    End Sub
    Private Sub Set_gpio_input_3_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_3")
        End If
    End Sub
    Private Sub Set_gpio_input_4_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_4")
        End If
    End Sub
    Private Sub Set_gpio_input_5_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_5")
        End If
    End Sub
    Private Sub grp_gpio_logic_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_gpio_logic_0")
        End If
    End Sub
    Private Sub grp_gpio_logic_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_gpio_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' Polls the selected axis's I/O status and mirrors it onto the DBoolean4 lamp row. Nothing is
    ''' read for any card type other than PCI-8154.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ioStatus As Int32
        If ChoiceCardType = "PCI-8154" Then
            If DefInstance.IsInitializing = False Then
                ' Skips the status read entirely, so the lamps keep their last state.
                GoTo jump
            End If
            ' Only the axis number is passed here, without intChoiceCardNo and without the Mod 4
            ' reduction used by the GPIO calls. The full axis index therefore selects which status
            ' is read.
            B_8154_get_io_status(intChoiceAxisNo, ioStatus)
            ' Bit n of ioStatus drives lamp 14 - n, e.g. ioStatus = 5 (bits 0 and 2) sets lamps 14 and
            ' 12. Only bits 0 to 14 are shown. The masked value is passed as it is, e.g. 4 rather
            ' than 1, which Option Strict Off permits.
            Me.DBoolean4.SetState(14, ioStatus And 1)
            Me.DBoolean4.SetState(13, ioStatus And 2)
            Me.DBoolean4.SetState(12, ioStatus And 4)
            Me.DBoolean4.SetState(11, ioStatus And 8)
            Me.DBoolean4.SetState(10, ioStatus And 16)
            Me.DBoolean4.SetState(9, ioStatus And 32)
            Me.DBoolean4.SetState(8, ioStatus And 64)
            Me.DBoolean4.SetState(7, ioStatus And 128)
            Me.DBoolean4.SetState(6, ioStatus And 256)
            Me.DBoolean4.SetState(5, ioStatus And 512)
            Me.DBoolean4.SetState(4, ioStatus And 1024)
            Me.DBoolean4.SetState(3, ioStatus And 2048)
            Me.DBoolean4.SetState(2, ioStatus And 4096)
            Me.DBoolean4.SetState(1, ioStatus And 8192)
            Me.DBoolean4.SetState(0, ioStatus And 16384)
        End If
jump:
    End Sub

    ''' <summary>
    ''' Stores limit mode 0 for the current axis and applies it. The same Checked test as in the
    ''' GPIO handlers keeps the cleared radio button from writing.
    ''' </summary>
    Private Sub set_Hardware_Limit_mode_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Hardware_Limit_mode_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Limit_mode(intChoiceAxisNo) = 0
            ' The full axis number is passed without a card number, as in the status read. This
            ' handler has no error handler, so a failing call raises out of the event.
            B_8154_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Same as the mode-0 handler, but stores and applies mode 1.
    ''' </summary>
    Private Sub set_Hardware_Limit_mode_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Hardware_Limit_mode_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Limit_mode(intChoiceAxisNo) = 1
            B_8154_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        End If
    End Sub
End Class
