' Handles events on the Config54 form. A right-click on an option control opens help for that
' control. Changing a radio button or a soft-limit box stores the choice in a per-axis array
' indexed by intChoiceAxisNo and then passes it to a PCI_8154 driver call. Every handler except
' Config54_Closed first exits unless DefInstance.IsInitializing is True, and Config54_Closed
' clears that flag, so these handlers do nothing once the form has closed. Radio-button handlers
' act only for the button that became checked. The handlers read sender.Checked through late
' binding on an Object, which needs Option Strict Off.
Option Strict Off
Option Explicit On

Partial Friend Class Config54
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can bind to them; in
    ''' this file each of them gets only a right-click help handler.
    ''' </summary>
    Public WithEvents grp_chk_int_factor_6 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_7 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_8 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_9 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_10 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_11 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_12 As System.Windows.Forms.CheckBox
    Public WithEvents grp_PLS_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_0 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Every MouseDown handler here follows this help pattern. A right-button press calls
    ''' frmhelp_txt with the control's own name as a literal string, and other buttons do nothing
    ''' here. The string is not checked by the compiler, so renaming a control means editing it by
    ''' hand.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_0.MouseDown
        ' The guard is inverted: the handler goes on only while the flag is True and leaves once
        ' it is False, as it is after Config54_Closed.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_Iptmode_0")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_Iptmode_1")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_2.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_Iptmode_2")
        End If
    End Sub

    Private Sub grp_PLS_Iptmode_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_3.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_Iptmode_3")
        End If
    End Sub

    ''' <summary>
    ''' The two logic buttons share the same help pattern; each passes its own name.
    ''' </summary>
    Private Sub grp_PLS_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_0.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_logic_0")
        End If
    End Sub

    Private Sub grp_PLS_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_logic_1")
        End If
    End Sub

    ''' <summary>
    ''' grp_chk_int_factor_0 through grp_chk_int_factor_12 each have an identical handler in which
    ''' only the string differs.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_0.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_0")
        End If
    End Sub

    Private Sub grp_chk_int_factor_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_1")
        End If
    End Sub

    Private Sub grp_chk_int_factor_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_2.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_2")
        End If
    End Sub

    Private Sub grp_chk_int_factor_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_3.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_3")
        End If
    End Sub

    Private Sub grp_chk_int_factor_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_4.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_4")
        End If
    End Sub

    Private Sub grp_chk_int_factor_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_5.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_5")
        End If
    End Sub

    Private Sub grp_chk_int_factor_6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_6.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_6")
        End If
    End Sub

    Private Sub grp_chk_int_factor_7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_7.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_7")
        End If
    End Sub

    Private Sub grp_chk_int_factor_8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_8.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_8")
        End If
    End Sub

    Private Sub grp_chk_int_factor_9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_9.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_9")
        End If
    End Sub

    Private Sub grp_chk_int_factor_10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_10.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_10")
        End If
    End Sub

    Private Sub grp_chk_int_factor_11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_11.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_11")
        End If
    End Sub

    Private Sub grp_chk_int_factor_12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_12.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_chk_int_factor_12")
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both buttons of a pair when the choice moves: once for the button
    ''' that clears and once for the one that becomes checked. The Checked test limits the driver
    ''' call to the newly selected button, so each user change sends exactly one call.
    ''' </summary>
    Private Sub grp_pcs_logic_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_pcs_logic_0.CheckedChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then

            ' The value is stored before the call, so the array holds what was last sent to the
            ' card for the axis in intChoiceAxisNo.
            pcs_logic(intChoiceAxisNo) = 0

            ' The driver call gets the axis index and the stored value; its result is not
            ' examined.
            Call PCI_8154.B_8154_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' This mirrors grp_pcs_logic_0 with the value 1, so together the pair keeps pcs_logic for the
    ''' axis at 0 or 1.
    ''' </summary>
    Private Sub grp_pcs_logic_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_pcs_logic_1.CheckedChanged
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If CBool(sender.Checked) Then
            pcs_logic(intChoiceAxisNo) = 1

            Call PCI_8154.B_8154_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Each edit stores the typed number for the selected axis and then sends both limits of that
    ''' axis together, so the new plus value always goes out paired with the last stored minus
    ''' value.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_soft_PLUS_Limit.TextChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        ' Any runtime error below, such as an overflow in CInt, jumps to ErrSec, and the driver
        ' call is skipped for that keystroke.
        On Error GoTo ErrSec
        ' A string such as "12.5" passes IsNumeric and is stored as a Double. An empty box fails
        ' the test and leaves the stored value as it was.
        If IsNumeric(set_soft_PLUS_Limit.Text) Then
            PLUS_Limit(intChoiceAxisNo) = CDbl(set_soft_PLUS_Limit.Text)
        ElseIf set_soft_PLUS_Limit.Text <> "" Then
            ' Non-numeric text is replaced at once by the last stored value; an empty box is left
            ' for the user to type into. Setting Text raises TextChanged again. That nested
            ' call sees numeric text and sends the limits, and then this call sends the same pair
            ' again.
            set_soft_PLUS_Limit.Text = Format(PLUS_Limit(intChoiceAxisNo))
        End If
        ' The limits are stored as Double but sent as Integer. CInt rounds half to even, so 12.5
        ' goes out as 12 and 13.5 as 14, while the array keeps the fraction. A value outside the
        ' Integer range, such as 3000000000, makes CInt overflow and lands in ErrSec. This call
        ' also runs when the box was just emptied, resending the stored pair unchanged.
        Call PCI_8154.B_8154_set_soft_limit(intChoiceAxisNo, CInt(PLUS_Limit(intChoiceAxisNo)), CInt(NEG_Limit(intChoiceAxisNo)))

        Exit Sub
' The message appears for any trapped error. PLUS_Limit keeps whatever was stored above, so after
' an overflow the next send of this pair overflows again until the plus value is back in Integer
' range.
ErrSec:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The minus limit follows the same flow as the plus box. Both limits for the axis are sent
    ''' after every accepted or reset edit.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_soft_NEG_Limit.TextChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        On Error GoTo ErrSec
        ' A partly typed negative number such as "-5" already passes IsNumeric, so it is stored
        ' and sent at once.
        If IsNumeric(set_soft_NEG_Limit.Text) Then
            NEG_Limit(intChoiceAxisNo) = CDbl(set_soft_NEG_Limit.Text)
        ElseIf set_soft_NEG_Limit.Text <> "" And set_soft_NEG_Limit.Text <> "-" Then
            ' Same reset as the plus limit, and a lone minus sign is also left to type on: the
            ' nested TextChanged sends the pair, then this call sends it again.
            set_soft_NEG_Limit.Text = Format(NEG_Limit(intChoiceAxisNo))
        End If
        ' The pair goes out in the same order as from the plus box, plus first, so the card sees
        ' the same two stored values whichever box changed last.
        Call PCI_8154.B_8154_set_soft_limit(intChoiceAxisNo, CInt(PLUS_Limit(intChoiceAxisNo)), CInt(NEG_Limit(intChoiceAxisNo)))

        Exit Sub
ErrSec:
        MsgBox("Float Number required ")
        Exit Sub

    End Sub

    ''' <summary>
    ''' This gives right-click help for the limit boxes and does not touch the stored limits or the
    ''' text.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_soft_PLUS_Limit.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_soft_PLUS_Limit")
        End If
    End Sub

    Private Sub set_soft_NEG_Limit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_soft_NEG_Limit.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_soft_NEG_Limit")
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where it is attached to an event at run
    ''' time. The same holds for the two pin handlers below.
    ''' </summary>
    Private Sub Set_FA_Speed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Set_FA_Speed")
        End If
    End Sub

    Private Sub pin23_input_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("pin23_input")
        End If
    End Sub

    Private Sub pin57_input_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("pin57_input")
        End If
    End Sub

    ''' <summary>
    ''' The sd_enable pair follows the radio-pair pattern: it stores 0 or 1 for the axis, then
    ''' passes the same literal to B_8154_enable_sd.
    ''' </summary>
    Private Sub grp_sd_enable_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_sd_enable_0.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then

            sd_enable(intChoiceAxisNo) = 0
            PCI_8154.B_8154_enable_sd(intChoiceAxisNo, 0)

        End If
    End Sub

    Private Sub grp_sd_enable_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_sd_enable_1.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then

            sd_enable(intChoiceAxisNo) = 1
            PCI_8154.B_8154_enable_sd(intChoiceAxisNo, 1)
        End If
    End Sub

    ''' <summary>
    ''' Turning soft limits off also disables grp_set_Soft_Limit_mode, and in Windows Forms a
    ''' disabled container disables the mode buttons inside it. The user therefore cannot pick a
    ''' mode while limits are off. Soft_Limit_mode keeps its value for the next enable.
    ''' </summary>
    Private Sub grp_el_enable_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_el_enable_0.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then

            Soft_Limit_enable(intChoiceAxisNo) = 0

            Call PCI_8154.B_8154_disable_soft_limit(intChoiceAxisNo)
            grp_set_Soft_Limit_mode.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' This re-enables limits with the mode stored for this axis, so a mode picked earlier comes
    ''' back. If no mode was picked, the array's current element for the axis is what gets sent.
    ''' </summary>
    Private Sub grp_el_enable_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_el_enable_1.CheckedChanged


        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then

            Soft_Limit_enable(intChoiceAxisNo) = 1

            Call PCI_8154.B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
            grp_set_Soft_Limit_mode.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each mode button stores 0, 1 or 2 and calls B_8154_enable_soft_limit with it, the same call
    ''' grp_el_enable_1 makes. Through the UI this is reachable only while grp_set_Soft_Limit_mode
    ''' is enabled.
    ''' </summary>
    Private Sub set_Soft_Limit_mode_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_0.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then
            Soft_Limit_mode(intChoiceAxisNo) = 0
            Call PCI_8154.B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_1.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then
            Soft_Limit_mode(intChoiceAxisNo) = 1
            Call PCI_8154.B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles set_Soft_Limit_mode_2.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If
        If CBool(sender.Checked) Then
            Soft_Limit_mode(intChoiceAxisNo) = 2
            Call PCI_8154.B_8154_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
        End If

    End Sub


    ''' <summary>
    ''' This clears bolConfig54a and IsInitializing. With the flag False, every guarded handler in
    ''' this form exits at once, so controls that change while the form is torn down send nothing to
    ''' the card and open no help.
    ''' </summary>
    Private Sub Config54_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        bolConfig54a = False
        DefInstance.IsInitializing = False

    End Sub

    ''' <summary>
    ''' The soft-limit enable and mode buttons use the same right-click help pattern as the other
    ''' controls.
    ''' </summary>
    Private Sub grp_el_enable_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_0.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_el_enable_0")
        End If
    End Sub

    Private Sub grp_el_enable_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_el_enable_1")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_0.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_0")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_1.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_1")
        End If
    End Sub

    Private Sub set_Soft_Limit_mode_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_2.MouseDown
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("set_Soft_Limit_mode_2")
        End If
    End Sub
End Class
