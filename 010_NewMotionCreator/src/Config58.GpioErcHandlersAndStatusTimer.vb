Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Config58
    Inherits System.Windows.Forms.Form
#Region "Windows Form 設計工具產生的程式碼 "
    ''' <summary>
    ''' Radio buttons that pick the GPIO input function for the selected axis. Each one's
    ''' CheckedChanged handler below writes its own fixed index into PIN23.
    ''' </summary>
    Public WithEvents Set_gpio_input_1 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_0 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_4 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These two radio buttons choose the GPIO input logic level, 0 or 1. The level is kept per
    ''' axis in gpio_logic and is sent together with the PIN23 function by both logic handlers and
    ''' all function handlers.
    ''' </summary>
    Public WithEvents grp_gpio_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_gpio_logic_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Status indicator whose states 0 to 14 Timer1_Tick rewrites from the axis I/O word on every
    ''' tick while polling is active.
    ''' </summary>
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
#End Region

    ''' <summary>
    ''' Stores function index 0 for the selected axis and sends it to the card. The card number and
    ''' the per-axis arrays are read when the event fires, so intChoiceCardNo and intChoiceAxisNo
    ''' must already point at the axis being shown before the button changes.
    ''' </summary>
    Private Sub Set_gpio_input_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_0.CheckedChanged
        ' Every handler on this form acts only while DefInstance.IsInitializing is True. At any
        ' other time it returns without storing or sending anything.
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' Any runtime error from here on jumps to an empty label and is dropped. An error in the
        ' array store means the driver is never called. Either way the user sees nothing.
        On Error GoTo Set_gpio_input_0_CheckedChanged_Error

        ' The number stored and sent is the function index of this radio button, 0 to 5 across the
        ' six Set_gpio_input handlers. The logic level already stored for the axis goes with it.
        If Not sender.Checked Then Exit Sub
        ' The array is updated before the driver call. If that call raises an error and the trap
        ' swallows it, PIN23 holds the new index while the card may still hold the old one.
        PIN23(intChoiceAxisNo) = 0
        ' The GPIO call takes intChoiceCardNo plus the axis index within that card, found as
        ' intChoiceAxisNo Mod 8. For example, axis 11 gives 3. The limit and ERC calls take the
        ' full axis number instead.
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_0_CheckedChanged_Error:

    End Sub

    ''' <summary>
    ''' Identical to the index 0 handler except that it stores 1. The function handlers differ only
    ''' in this constant.
    ''' </summary>
    Private Sub Set_gpio_input_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' The trap is set on every call. It covers the late-bound sender.Checked read below as
        ' well as the array store and the driver call, so a failure in any of them ends the
        ' handler silently.
        On Error GoTo Set_gpio_input_1_CheckedChanged_Error

        ' The button losing its check also raises CheckedChanged and leaves here. Moving from one
        ' function to another therefore reaches the driver once, from the newly checked button.
        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 1
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_1_CheckedChanged_Error:

    End Sub

    Private Sub Set_gpio_input_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_2.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo Set_gpio_input_2_CheckedChanged_Error

        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 2
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_2_CheckedChanged_Error:

    End Sub

    Private Sub Set_gpio_input_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_3.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo Set_gpio_input_3_CheckedChanged_Error

        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 3
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_3_CheckedChanged_Error:

    End Sub


    Private Sub Set_gpio_input_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_4.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo Set_gpio_input_4_CheckedChanged_Error

        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 4
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_4_CheckedChanged_Error:

    End Sub

    ''' <summary>
    ''' Index 5 is the highest function value any handler here stores into PIN23.
    ''' </summary>
    Private Sub Set_gpio_input_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_gpio_input_5.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        On Error GoTo Set_gpio_input_5_CheckedChanged_Error

        If Not sender.Checked Then Exit Sub
        PIN23(intChoiceAxisNo) = 5
        B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        Exit Sub

Set_gpio_input_5_CheckedChanged_Error:

    End Sub


    ''' <summary>
    ''' Unlike the function handlers, this one sets no On Error trap. An error from the array store
    ''' or the driver call is not caught here and propagates out of the event handler.
    ''' </summary>
    Private Sub grp_gpio_logic_0_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_gpio_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' Only the button that became checked writes. The one being unchecked in the same group is
        ' ignored, so each choice is sent once.
        If sender.Checked Then
            gpio_logic(intChoiceAxisNo) = 0
            ' The pin function in PIN23 is re-sent with the new logic level, because the driver
            ' sets both in one call.
            B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        End If
    End Sub

    ''' <summary>
    ''' Stores logic level 1. The pin function sent with it is whatever PIN23 currently holds for
    ''' this axis.
    ''' </summary>
    Private Sub grp_gpio_logic_1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_gpio_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            gpio_logic(intChoiceAxisNo) = 1
            B_8158_set_gpio_input_function(intChoiceCardNo, intChoiceAxisNo Mod 8, PIN23(intChoiceAxisNo), gpio_logic(intChoiceAxisNo))

        End If
    End Sub

    ''' <summary>
    ''' Right-click help for the first function button. Other mouse buttons do nothing, and so does
    ''' any click while IsInitializing is False.
    ''' </summary>
    Private Sub Set_gpio_input_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_0.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        ' A right-click opens help keyed by the control's name. The string must match the key the
        ' help lookup uses, not just the control.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_0")

        End If
    End Sub

    ''' <summary>
    ''' Each remaining MouseDown handler repeats this pattern, using its own control name as the
    ''' help key.
    ''' </summary>
    Private Sub Set_gpio_input_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_1")

        End If
    End Sub

    Private Sub Set_gpio_input_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_2.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_2")

        End If
    End Sub

    Private Sub Set_gpio_input_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_3.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_3")

        End If
    End Sub

    Private Sub Set_gpio_input_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_4.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_4")

        End If
    End Sub

    Private Sub Set_gpio_input_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Set_gpio_input_5.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_gpio_input_5")

        End If
    End Sub

    Private Sub grp_gpio_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_gpio_logic_0")

        End If
    End Sub

    Private Sub grp_gpio_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_gpio_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_gpio_logic_1")

        End If
    End Sub

    ''' <summary>
    ''' Polls the selected axis's I/O status word and copies its low 15 bits onto DBoolean4. The
    ''' axis is passed as the full intChoiceAxisNo, not the card-relative Mod 8 index the GPIO calls
    ''' use.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A new local on each tick, so it starts at 0 before the driver call fills it.
        Dim io_status As Integer

        ' Only a PCI-8158 card is polled. For any other card type each tick does nothing.
        If ChoiceCardType = "PCI-8158" Then
            ' Polling needs both PCI-8158 selected and IsInitializing True. Otherwise the panel
            ' keeps the states drawn on the last polled tick.
            If DefInstance.IsInitializing = False Then
                Exit Sub
            End If

            ' io_status is filled for the selected axis on every tick. The panel is redrawn in
            ' full each time rather than only where bits change.
            B_8158_get_io_status(intChoiceAxisNo, io_status)
            '----------------------------------------------------------------------------
            DBoolean4.SetState(14, io_status And &H1S)
            ' The state index runs opposite to the bit number: index = 14 - bit. Each call passes
            ' the masked value, not 0 or 1. With io_status = &H0005, state 14 gets 1, state 13
            ' gets 0 and state 12 gets 4.
            DBoolean4.SetState(13, io_status And &H2S)
            DBoolean4.SetState(12, io_status And &H4S)
            DBoolean4.SetState(11, io_status And &H8S)
            DBoolean4.SetState(10, io_status And &H10S)
            DBoolean4.SetState(9, io_status And &H20S)
            ' &H40 is bit 6, so it lands on state 8 (14 - 6).
            DBoolean4.SetState(8, io_status And &H40S)
            DBoolean4.SetState(7, io_status And &H80S)
            DBoolean4.SetState(6, io_status And &H100S)
            DBoolean4.SetState(5, io_status And &H200S)
            DBoolean4.SetState(4, io_status And &H400S)
            DBoolean4.SetState(3, io_status And &H800S)
            DBoolean4.SetState(2, io_status And &H1000S)
            DBoolean4.SetState(1, io_status And &H2000S)
            ' Bit 14 is the highest bit read. Bit 15 and any bit above it never reach the panel.
            DBoolean4.SetState(0, io_status And &H4000S)


            '----------------------------------------------------------------------------
        End If

    End Sub

    ''' <summary>
    ''' Limit mode 0 for the selected axis. Like the ERC and GPIO-logic handlers, this one sets no
    ''' error trap, so an exception from the store or the driver call is not caught here.
    ''' </summary>
    Private Sub set_Hardware_Limit_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_Hardware_Limit_mode_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            Limit_mode(intChoiceAxisNo) = 0
            ' The limit mode goes to the driver by the full axis number. Only the checked button
            ' of the pair writes.
            B_8158_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores mode 1. Between them the pair sends one driver call per switch, from the button that
    ''' became checked.
    ''' </summary>
    Private Sub set_Hardware_Limit_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_Hardware_Limit_mode_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            Limit_mode(intChoiceAxisNo) = 1
            B_8158_set_limit_mode(intChoiceAxisNo, Limit_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Every mode, logic and pulse-width handler calls B_8158_set_erc with all three per-axis
    ''' settings. erc_logic, ERC_Pulse_Width and erc_mode for an axis must therefore all hold the
    ''' intended values before any one of them is changed, or the other two go to the card as they
    ''' stand.
    ''' </summary>
    Private Sub grp_erc_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_mode(intChoiceAxisNo) = 0
            ' B_8158_set_erc takes logic, pulse width and mode together. Changing the mode
            ' therefore re-sends the axis's stored logic and width. The literal passed here is
            ' always the value just stored in erc_mode.
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 0)
        End If
    End Sub

    ''' <summary>
    ''' ERC mode 1. Logic and pulse width are re-sent unchanged from their arrays.
    ''' </summary>
    Private Sub grp_erc_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_mode(intChoiceAxisNo) = 1
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 1)
        End If
    End Sub

    Private Sub grp_erc_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_2.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_mode(intChoiceAxisNo) = 2
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 2)
        End If
    End Sub

    ''' <summary>
    ''' Mode 3 is the highest ERC mode any handler here selects.
    ''' </summary>
    Private Sub grp_erc_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_mode_3.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_mode(intChoiceAxisNo) = 3
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), 3)
        End If
    End Sub

    ''' <summary>
    ''' ERC logic 0. The mode argument here is read from erc_mode, not given as a literal, so it
    ''' carries whichever mode was last stored for this axis.
    ''' </summary>
    Private Sub grp_erc_logic_0_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_logic(intChoiceAxisNo) = 0
            ' Only the logic changes here. The stored pulse width and mode for the axis go out
            ' again in the same call.
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Logic 1. Apart from that value it matches the logic 0 handler.
    ''' </summary>
    Private Sub grp_erc_logic_1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            erc_logic(intChoiceAxisNo) = 1
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_0_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_0.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 0
            ' The width is stored as a choice index from 0 to 6, matching the radio buttons, and
            ' is passed on as is.
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Each width handler stores its own index. Checking the button that stores 2, for example,
    ''' sends (axis, stored erc_logic, 2, stored erc_mode).
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_1.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 1
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_2.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 2
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_3.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 3
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_4_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_4.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 4
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_Pulse_Width_5_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_5.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 5
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Index 6 is the largest width value this form stores in ERC_Pulse_Width.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_6_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_Pulse_Width_6.CheckedChanged
        If DefInstance.IsInitializing = False Then
            Exit Sub
        End If
        If sender.Checked Then
            ERC_Pulse_Width(intChoiceAxisNo) = 6
            B_8158_set_erc(intChoiceAxisNo, erc_logic(intChoiceAxisNo), ERC_Pulse_Width(intChoiceAxisNo), erc_mode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub IO_Config_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IO_Config_2.Click

    End Sub

    Private Sub grp_org_logic_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic.Enter

    End Sub
End Class
