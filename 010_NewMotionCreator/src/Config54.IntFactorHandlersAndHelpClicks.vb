' Event handlers for one axis's settings on the Config54 form, plus right-click help lookups. Each
' change handler uses intChoiceAxisNo to pick an array slot, writes the chosen value into per-axis
' arrays (PLS_logic, ltc_logic, ltc_src, int_factor), and then passes that slot's values to the
' matching B_8154_set_* call. The int_factor checkboxes each own one bit of a shared mask; each
' one sets or clears its bit and resends the whole mask. The mouse handlers react only to the
' right button, passing the clicked control's name to frmhelp_txt. Every handler first tests
' DefInstance.IsInitializing and continues only when it reads True.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class Config54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the value-1 choice for PLS logic changes state. Both the array and the card end up
    ''' holding 1 for the axis in intChoiceAxisNo.
    ''' </summary>
    Private Sub grp_PLS_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_1.CheckedChanged

        ' This same guard opens every handler in the file. Work goes on only while
        ' DefInstance.IsInitializing is True; otherwise the handler returns before any array or
        ' driver call is touched.
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Option Strict Off lets sender.Checked bind at run time, so sender must expose a Checked
        ' property or the call throws. When a choice is switched, CheckedChanged is raised for the
        ' control losing the check as well as the one gaining it; this test makes only the newly
        ' checked control act.
        If sender.Checked Then

            ' The array is written first because the driver call below reads its argument back
            ' from the array. PLS_Iptmode for the same axis is passed through unchanged, so the
            ' stored input mode is re-sent with the new logic. For example, with PLS_Iptmode(axis)
            ' = 2 the call gets (axis, 2, 1).
            PLS_logic(intChoiceAxisNo) = 1
            'CALL 8154 function, set one axis
            B_8154_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' Sets latch logic to 0 for the selected axis. It pairs with grp_ltc_logic_1, which stores 1,
    ''' so the array slot always matches whichever of the two was checked last while the guards
    ''' passed.
    ''' </summary>
    Private Sub grp_ltc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            ltc_logic(intChoiceAxisNo) = 0
            ' The driver gets the value read back from the array. If a change is ever made only
            ' here, the array and the card can drift apart, so any later read of ltc_logic should
            ' stay in step with the card.
            B_8154_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above, storing 1. The same array slot and the same driver call are
    ''' used, so the last checked choice wins.
    ''' </summary>
    Private Sub grp_ltc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_1.CheckedChanged


        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            ltc_logic(intChoiceAxisNo) = 1
            B_8154_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Latch source choice 0. Like the ltc_logic pair, it writes ltc_src for the axis in
    ''' intChoiceAxisNo and then sends that slot to B_8154_set_latch_source.
    ''' </summary>
    Private Sub grp_ltc_src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_0.CheckedChanged


        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            ' An unchecked sender leaves ltc_src untouched. Only a control turning on changes the
            ' stored source.
            ltc_src(intChoiceAxisNo) = 0
            B_8154_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
    End Sub


    ''' <summary>
    ''' Latch source choice 1, the partner of grp_ltc_src_0. Both write the same slot.
    ''' </summary>
    Private Sub grp_ltc_src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_1.CheckedChanged


        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            ltc_src(intChoiceAxisNo) = 1
            B_8154_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' First of thirteen checkbox handlers that share one shape, each differing only in its
    ''' checkbox and bitMask. Each edits int_factor(intChoiceAxisNo) for its own bit and sends the
    ''' whole mask to B_8154_set_motion_int_factor.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_0.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        ' While check1_flag is 1, a state change on the box neither edits int_factor nor calls the
        ' driver. The GoTo jumps straight to the label at the end of the handler, so checkboxes
        ' can be set from code without any writes.
        If check1_flag = 1 Then GoTo EventExitSub
        ' bitMask holds this box's bit in the mask. Each box owns a different bit, so the set and
        ' clear below never touch another box's bit.
        bitMask = 1

        ' Unlike the radio-style handlers above, this reads CheckState instead of sender.Checked.
        ' That makes three cases: Unchecked clears the bit, Checked sets it, and Indeterminate
        ' changes nothing.
        If grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Subtracting (value And bitMask) clears the bit whether or not it was set. With
            ' int_factor = 37 (bits 0, 2, 5) and mask 1: 37 And 1 = 1, giving 36. If the bit was
            ' already clear, the And gives 0 and the value stays the same.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Or makes setting idempotent. For example, 37 Or 1 stays 37, and 36 Or 1 becomes 37.
            ' No other bit changes.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' This call runs on every path past the guards, including Indeterminate, where the mask is
        ' unchanged and simply re-sent. The driver gets the full mask for the axis, not just this
        ' box's bit.
        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


' Target of the check1_flag skip. Reaching it that way skips both the mask edit and the driver
' call.
EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern as the bit-0 handler, for bit 1.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_1.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 2 is bit 1. Clearing it from 37 leaves 37, since 37 And 2 = 0. Setting it gives 39.
        bitMask = 2

        If grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 2.
    ''' </summary>
    Private Sub grp_chk_int_factor_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_2.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 4 is bit 2. Clearing it from 37 gives 33, since 37 And 4 = 4.
        bitMask = 4

        If grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 4.
    ''' </summary>
    Private Sub grp_chk_int_factor_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_3.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 16 is bit 4. Mask 8 (bit 3) is used by none of these handlers, so bit 3 keeps
        ' whatever value int_factor already holds.
        bitMask = 16

        If grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:

    End Sub

    ''' <summary>
    ''' Same pattern, for bit 5.
    ''' </summary>
    Private Sub grp_chk_int_factor_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_4.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 32 is bit 5. Clearing it from 37 gives 5.
        bitMask = 32

        If grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 6.
    ''' </summary>
    Private Sub grp_chk_int_factor_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_5.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 64 is bit 6. Setting it on 37 gives 101.
        bitMask = 64

        If grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 7.
    ''' </summary>
    Private Sub grp_chk_int_factor_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_6.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 128 is bit 7, the top bit of the low byte.
        bitMask = 128

        If grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 10.
    ''' </summary>
    Private Sub grp_chk_int_factor_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_7.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 1024 is bit 10. Masks 256 and 512 (bits 8 and 9) appear in no handler here, so
        ' those bits only ever keep their existing value.
        bitMask = 1024

        If grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 11.
    ''' </summary>
    Private Sub grp_chk_int_factor_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_8.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 2048 is bit 11.
        bitMask = 2048

        If grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 12.
    ''' </summary>
    Private Sub grp_chk_int_factor_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_9.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 4096 is bit 12. Bit 13 (8192) is skipped next, like bits 3, 8 and 9.
        bitMask = 4096

        If grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 14.
    ''' </summary>
    Private Sub grp_chk_int_factor_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_10.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 16384 is bit 14. The jump from 4096 leaves bit 13 outside every handler.
        bitMask = 16384

        If grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Same pattern, for bit 15.
    ''' </summary>
    Private Sub grp_chk_int_factor_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_11.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 32768 is bit 15. It is still positive in a 32-bit Integer, so the subtraction and
        ' Or behave as they do for lower bits.
        bitMask = 32768

        If grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Last of the bit handlers, for bit 16.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_12.CheckedChanged
        Dim bitMask As Integer
        If DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then GoTo EventExitSub
        ' Mask 65536 is bit 16, the highest bit any box here touches. It fits in bitMask's 32-bit
        ' Integer.
        bitMask = 65536

        If grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' As in every bit handler, the full mask is sent even if this box's bit did not change.
        B_8154_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))


EventExitSub:
    End Sub

    ''' <summary>
    ''' Activated fires each time the form becomes the active window, not only when it is first
    ''' shown. So DisplayData runs again whenever focus returns to this form, and the shown values
    ''' are read again at that point.
    ''' </summary>
    Private Sub Config54_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        DisplayData()
    End Sub

#Region "滑鼠右鍵說明顯示事件"
    ''' <summary>
    ''' Start of the right-click help handlers. Each one passes the control's own name as a literal
    ''' string to frmhelp_txt. Left and middle clicks do nothing here, so normal selection is left
    ''' to the CheckedChanged handlers.
    ''' </summary>
    Private Sub grp_alm_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The literal is not tied to the control. If the control is renamed, this text stays
            ' as the old name unless it is edited to match.
            frmhelp_txt("grp_alm_logic_0")
        End If
    End Sub
    Private Sub grp_alm_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_alm_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the alm_mode options. This follows the same guard and right-button test as every
    ''' handler in this region.
    ''' </summary>
    Private Sub grp_alm_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_alm_mode_0")
        End If
    End Sub
    Private Sub grp_alm_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_alm_mode_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for inp_logic, choice 0. Its partner at choice 1 follows.
    ''' </summary>
    Private Sub grp_inp_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_inp_logic_0")
        End If
    End Sub
    Private Sub grp_inp_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_inp_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the inp_enable pair. Only the string passed differs from the handlers around it.
    ''' </summary>
    Private Sub grp_inp_enable_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_inp_enable_0")
        End If
    End Sub
    Private Sub grp_inp_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_inp_enable_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the erc_logic pair.
    ''' </summary>
    Private Sub grp_erc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_logic_0")
        End If
    End Sub
    Private Sub grp_erc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' First of seven ERC_Pulse_Width help handlers, numbered 0 to 6. Each passes its own numbered
    ''' name, so a new option needs its own handler and string.
    ''' </summary>
    Private Sub grp_ERC_Pulse_Width_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_0")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_1")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_2")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_3")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_4")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_5")
        End If
    End Sub
    Private Sub grp_ERC_Pulse_Width_6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_Pulse_Width_6.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ERC_Pulse_Width_6")
        End If
    End Sub
    ''' <summary>
    ''' Help for the erc_mode options, numbered 0 to 3.
    ''' </summary>
    Private Sub grp_erc_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_mode_0")
        End If
    End Sub
    Private Sub grp_erc_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_mode_1")
        End If
    End Sub
    Private Sub grp_erc_mode_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_mode_2")
        End If
    End Sub
    Private Sub grp_erc_mode_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_erc_mode_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_erc_mode_3")
        End If
    End Sub
    ''' <summary>
    ''' Help for LIMIT_Logic. Note the mixed case, which the string copies exactly.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_LIMIT_Logic_0")
        End If
    End Sub
    Private Sub grp_LIMIT_Logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_LIMIT_Logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the org_logic pair.
    ''' </summary>
    Private Sub grp_org_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_org_logic_0")
        End If
    End Sub
    Private Sub grp_org_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_org_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the EZ_logic pair.
    ''' </summary>
    Private Sub grp_EZ_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_EZ_logic_0")
        End If
    End Sub
    Private Sub grp_EZ_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_EZ_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the sd_enable pair. The sd_logic, sd_mode and sd_latch pairs that follow use the
    ''' same form.
    ''' </summary>
    Private Sub grp_sd_enable_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_enable_0")
        End If
    End Sub
    Private Sub grp_sd_enable_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_enable_1")
        End If
    End Sub
    Private Sub grp_sd_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_logic_0")
        End If
    End Sub
    Private Sub grp_sd_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_logic_1")
        End If
    End Sub
    Private Sub grp_sd_mode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_mode_0")
        End If
    End Sub
    Private Sub grp_sd_mode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_mode_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for sd_latch, choice 0.
    ''' </summary>
    Private Sub grp_sd_latch_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_latch_0")
        End If
    End Sub
    Private Sub grp_sd_latch_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_sd_latch_1")
        End If
    End Sub
    ''' <summary>
    ''' This control also has a CheckedChanged handler above. A right click raises this MouseDown
    ''' handler, while the stored value changes only through CheckedChanged.
    ''' </summary>
    Private Sub grp_ltc_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ltc_logic_0")
        End If
    End Sub
    Private Sub grp_ltc_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ltc_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for ltc_src, whose value handlers are also in this file.
    ''' </summary>
    Private Sub grp_ltc_src_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ltc_src_0")
        End If
    End Sub
    Private Sub grp_ltc_src_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_src_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_ltc_src_1")
        End If
    End Sub
    ''' <summary>
    ''' Help for the pcs_logic pair.
    ''' </summary>
    Private Sub grp_pcs_logic_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pcs_logic_0")
        End If
    End Sub
    Private Sub grp_pcs_logic_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_pcs_logic_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_pcs_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' Right-click help for Next_Card. Only the help lookup is handled here.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub
    ''' <summary>
    ''' Right-click help for Next_Axis, following the same form as Next_Card.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub

    ''' <summary>
    ''' First of eight PLS_outmode help handlers, numbered 0 to 7.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_0")
        End If
    End Sub
    Private Sub grp_PLS_outmode_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_1")
        End If
    End Sub
    Private Sub grp_PLS_outmode_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_2")
        End If
    End Sub
    Private Sub grp_PLS_outmode_3_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_3.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_3")
        End If
    End Sub
    Private Sub grp_PLS_outmode_4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_4.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_4")
        End If
    End Sub
    Private Sub grp_PLS_outmode_5_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_5.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_5")
        End If
    End Sub
    Private Sub grp_PLS_outmode_6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_6.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_6")
        End If
    End Sub
    Private Sub grp_PLS_outmode_7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_7.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_PLS_outmode_7")
        End If
    End Sub

    ''' <summary>
    ''' Help for Feedback_Src, choice 0. The blank line after the guard does not change the flow.
    ''' </summary>
    Private Sub grp_Feedback_Src_0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Feedback_Src_0")
        End If
    End Sub
    Private Sub grp_Feedback_Src_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("grp_Feedback_Src_1")
        End If
    End Sub
    ''' <summary>
    ''' The only text box in this region. It uses the same right-button test and passes its name,
    ''' txt_move_ratio, to frmhelp_txt.
    ''' </summary>
    Private Sub txt_move_ratio_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txt_move_ratio.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("txt_move_ratio")
        End If
    End Sub


#End Region


End Class
