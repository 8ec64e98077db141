Option Strict Off
Option Explicit On
Partial Friend Class Config64
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the bit for this checkbox in the selected axis's interrupt-factor mask, then writes
    ''' the whole mask for that axis to the card. The other int_factor handlers in this file follow
    ''' the same steps and differ only in the checkbox and the bit.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_1.CheckedChanged

        ' The handler goes on only while DefInstance.IsInitializing is True. In every other state
        ' it returns before int_factor or the card is touched.
        If Not DefInstance.IsInitializing Then
            ' Exit Sub ends only this handler. The checkbox keeps the state the user or code gave
            ' it, so after this return the tick on screen can differ from the bit held in
            ' int_factor for the selected axis.
            Exit Sub
        End If

        ' While check1_flag is 1, a change to this checkbox leaves int_factor as it is and sends
        ' nothing to the card. The screen and the stored mask can then disagree until something
        ' else brings them back together.
        If check1_flag = 1 Then Exit Sub

        ' This sets bit 1. Across the twelve handlers the bits are 1, 2, 4, 5, 6, 7, 10, 11, 12,
        ' 14, 15 and 16. Bits 0, 3, 8, 9 and 13 are never changed here, so whatever int_factor
        ' already holds in them goes to the card as it is.
        Dim bitMask As Integer = &H2 '1<<1

        ' An Indeterminate checkbox matches neither branch. The mask is then left as it was, but
        ' it is still sent to the card below.
        If grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Subtracting (mask And bit) clears only that bit. If the bit is already clear, the
            ' And gives 0 and nothing changes. For example, &H26 with bit &H2 becomes &H26 - &H2 =
            ' &H24, and &H24 stays &H24.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Or sets the bit without touching the others, and setting it twice has no further
            ' effect. For example, &H24 Or &H2 = &H26.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' The card receives the full mask for the axis each time, not just the changed bit. So
        ' int_factor must already hold the right value for every other bit. An intChoiceAxisNo
        ' outside the bounds of int_factor fails before this call. A value outside the Short range
        ' makes CShort throw an OverflowException.
        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Same guard, update and send steps as the bit-1 handler, here for bit 2 of the selected
    ''' axis's mask. CheckedChanged is raised whenever the Checked property flips, whether from a
    ''' click or from code that assigns Checked or CheckState. Code that fills these boxes therefore
    ''' runs this handler too, unless one of the two guards stops it.
    ''' </summary>
    Private Sub grp_chk_int_factor_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_2.CheckedChanged

        ' Both guards have to stay ahead of the mask update. If the write were moved above them,
        ' int_factor would change in the states where the current code leaves both the mask and
        ' the card untouched.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        ' check1_flag is only compared with 1. Any other value, 0 or otherwise, lets the update
        ' and the card write go ahead.
        If check1_flag = 1 Then Exit Sub

        ' Bit 2. For example, &H26 cleared gives &H22, and &H22 set gives &H26 again.
        Dim bitMask As Integer = &H4 '1<<2

        ' Checked is True for both the Checked and the Indeterminate states, and CheckedChanged
        ' fires only when Checked flips. So this branch runs on a change to Unchecked. A change
        ' from Unchecked to Indeterminate reaches neither branch and only resends the mask.
        If grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Same clear step as for bit 1. If bit 2 is not set, the mask stays unchanged.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' For example, &H22 Or &H4 = &H26. If bit 2 was already set, as in &H26, the value
            ' stays &H26 and the same mask is still written to the card below.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' All the other bits of int_factor for this axis go to the card along with bit 2.
        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Handler for bit 4 of the axis mask. Checkbox numbers do not map to bit positions by a fixed
    ''' offset: checkbox n uses bit n only for n = 1 and n = 2, and from here on the bit is higher
    ''' than the checkbox number.
    ''' </summary>
    Private Sub grp_chk_int_factor_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_3.CheckedChanged

        ' The guard reads DefInstance.IsInitializing rather than a field of Me. If more than one
        ' Config64 exists, every one of them follows the state of whichever instance DefInstance
        ' returns.
        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        ' int_factor and intChoiceAxisNo are read only after this point. An out-of-range axis
        ' number therefore cannot fail in this handler while either guard returns early.
        If check1_flag = 1 Then Exit Sub

        ' Bit 4. Bit 3 lies between this one and the previous handler's bit, and no handler here
        ' sets or clears it.
        Dim bitMask As Integer = &H10 '1<<4

        ' Trace for bit 4: with int_factor = &H14, Unchecked gives &H14 - (&H14 And &H10) = &H14 -
        ' &H10 = &H4.
        If grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' And Not bitMask would give the same result. Both forms remove only the selected bit,
            ' because the amount subtracted is exactly that bit when it is set and 0 when it is
            ' not.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Checked with &H4 gives &H4 Or &H10 = &H14, which restores the value from the trace
            ' above.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' intChoiceAxisNo picks both the array slot and the card axis, so the value sent is the
        ' slot that was just edited. Changing the selected axis between clicks changes which slot
        ' later clicks edit and send.
        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 5 handler. Checkboxes 3 through 6 cover bits 4 through 7, in consecutive order.
    ''' </summary>
    Private Sub grp_chk_int_factor_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_4.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 5. For example, &H30 cleared gives &H10, and &H10 set gives &H30.
        Dim bitMask As Integer = &H20 '1<<5

        ' A bitMask of &H20 is 32 in decimal. Clearing it from 63 gives 31, and setting it on 31
        ' gives 63 again.
        If grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' Nothing here reads a result from the call. int_factor is updated before the call, so the
        ' stored mask changes first and the card second.
        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 6 handler, with the same guards and steps as the handlers above.
    ''' </summary>
    Private Sub grp_chk_int_factor_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_5.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 6.
        Dim bitMask As Integer = &H40  '1<<6

        ' Example for bit 6: &H7F unchecked gives &H7F - &H40 = &H3F.
        If grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' &H3F Or &H40 = &H7F, which undoes the example above.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' The full mask, for example &H7F, is sent even though only bit 6 moved.
        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 7 handler, the highest bit in the low byte that these checkboxes change.
    ''' </summary>
    Private Sub grp_chk_int_factor_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_6.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 7. This is the last of the low-byte bits these handlers touch.
        Dim bitMask As Integer = &H80   '1<<7

        ' Example: &HFF unchecked gives &H7F. A mask with only bit 7 set, &H80, becomes 0, and
        ' that 0 is still sent to the card below.
        If grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Setting bit 7 on 0 gives &H80.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 10 handler. The jump from bit 7 to bit 10 makes checkbox 7 the first one that works in
    ''' the second byte of the mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_7.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 10. Bits 8 and 9 are skipped, and none of these handlers changes them.
        Dim bitMask As Integer = &H400  '1<<10

        ' Example: &H4FF unchecked gives &H4FF - &H400 = &HFF, which leaves bits 0 to 7 as they
        ' were.
        If grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_7.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' &HFF Or &H400 = &H4FF.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 11 handler, with the same guards and steps.
    ''' </summary>
    Private Sub grp_chk_int_factor_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_8.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        ' check1_flag is read fresh on each event. Changing it between two clicks therefore
        ' changes whether the second click reaches the card.
        If check1_flag = 1 Then Exit Sub

        ' Bit 11. For example, &HC00 cleared gives &H400, which leaves bit 10 set.
        Dim bitMask As Integer = &H800  '1<<11

        If grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_8.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Setting bit 11 on &H400 gives &HC00. Bits 10 and 11 are set and cleared
            ' independently of each other.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 12 handler.
    ''' </summary>
    Private Sub grp_chk_int_factor_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_9.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 12. Bit 13 comes next and is not handled, so the following handler uses bit 14.
        Dim bitMask As Integer = &H1000  '1<<12

        ' Example: &H1C00 unchecked gives &HC00, and checking it again gives &H1C00.
        If grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_9.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 14 handler, with the same guards and steps as the others.
    ''' </summary>
    Private Sub grp_chk_int_factor_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_10.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 14.
        Dim bitMask As Integer = &H4000  '1<<14

        ' Example: &H5000 unchecked gives &H1000, which keeps bit 12.
        If grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_10.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' &H1000 Or &H4000 = &H5000.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 15 handler.
    ''' </summary>
    Private Sub grp_chk_int_factor_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_11.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 15. As an Integer this is the positive value 32768.
        Dim bitMask As Integer = &H8000  '1<<15

        ' Example: &HC000 (49152) unchecked gives &H4000 (16384).
        If grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_11.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Checked on 0 gives 32768. That is above 32767, the largest Short value, so a mask
            ' with this bit set needs a type wider than Short wherever it is stored or passed.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub

    ''' <summary>
    ''' Bit 16 handler, the highest bit that any checkbox here changes.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_12.CheckedChanged

        If Not DefInstance.IsInitializing Then
            Exit Sub
        End If

        If check1_flag = 1 Then Exit Sub

        ' Bit 16 lies above the low 16 bits. int_factor therefore has to hold more than a 16-bit
        ' value, or this bit cannot be kept.
        Dim bitMask As Integer = &H10000  '1<<16

        ' Example: &H10000 alone unchecked gives 0.
        If grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' For example, &H18000 cleared gives &H8000, which leaves bit 15 set.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_12.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Checked with &H8000 gives &H18000, which is 98304.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        PCI_8164.B_8164_set_int_factor(CShort(intChoiceAxisNo), int_factor(intChoiceAxisNo))

    End Sub
    ''' <summary>
    ''' Activated fires every time the form comes to the front, not only on the first show.
    ''' DisplayData therefore runs again on each return to this screen.
    ''' </summary>
    Private Sub Config64_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' DisplayData runs without the IsInitializing or check1_flag guards that the other
        ' handlers here use. If it sets any of these checkboxes, their CheckedChanged handlers run
        ' and apply their own guards.
        DisplayData()
    End Sub




    ''' <summary>
    ''' Right-clicking shows help for this setting. Left and middle clicks do nothing. The other
    ''' MouseDown handlers in this file differ only in the help key they pass.
    ''' </summary>
    Private Sub grp_alm_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_0.MouseDown
        ' The help handlers use the same IsInitializing guard as the checkbox handlers, so help is
        ' shown only while it is True.
        If Not Me.DefInstance.IsInitializing Then
            ' Returning here also ignores the right button, so no help appears in this state.
            Return
        End If
        ' Only the right button opens help. This leaves left-clicks to the control's normal
        ' behaviour.
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            ' The help key is a string literal equal to the control's name. Renaming the control
            ' does not change it, so the literal has to be edited by hand to keep the same help
            ' entry.
            frmhelp_txt("grp_alm_logic_0")
        End If
    End Sub
    ''' <summary>
    ''' Same guard and right-button test as grp_alm_logic_0. Each control of a _0/_1 pair has its
    ''' own handler and its own key.
    ''' </summary>
    Private Sub grp_alm_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            ' Key grp_alm_logic_1, the name of the second control in the pair.
            frmhelp_txt("grp_alm_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause ties this method to the MouseDown event of grp_alm_mode_0, so that
    ''' control must exist as a WithEvents field of the form.
    ''' </summary>
    Private Sub grp_alm_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_alm_mode_0")
        End If
    End Sub
    Private Sub grp_alm_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_alm_mode_1")
        End If
    End Sub
    ''' <summary>
    ''' MouseDown is raised as the button goes down, before any Click, so help opens on the press
    ''' itself.
    ''' </summary>
    Private Sub grp_inp_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_inp_logic_0")
        End If
    End Sub
    Private Sub grp_inp_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_inp_logic_1")
        End If
    End Sub
    Private Sub grp_inp_enable_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_inp_enable_0")
        End If
    End Sub
    Private Sub grp_inp_enable_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_inp_enable_1")
        End If
    End Sub
    ''' <summary>
    ''' The keys grp_erc_logic_0 and grp_erc_logic_1 are spelled with a lower-case erc.
    ''' </summary>
    Private Sub grp_erc_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_erc_logic_0")
        End If
    End Sub
    Private Sub grp_erc_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_erc_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_erc_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' This key is spelled with an upper-case ERC, grp_ERC_time_0, which matches this control's
    ''' name rather than the lower-case erc keys above. Both spellings have to stay as written.
    ''' </summary>
    Private Sub grp_ERC_time_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_0")
        End If
    End Sub
    Private Sub grp_ERC_time_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_1")
        End If
    End Sub
    Private Sub grp_ERC_time_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_2.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_2")
        End If
    End Sub
    Private Sub grp_ERC_time_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_3.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_3")
        End If
    End Sub
    Private Sub grp_ERC_time_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_4.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_4")
        End If
    End Sub
    Private Sub grp_ERC_time_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_5.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_5")
        End If
    End Sub
    ''' <summary>
    ''' grp_ERC_time_6 is the last of seven ERC_time handlers, numbered 0 to 6, and each one passes
    ''' its own control name.
    ''' </summary>
    Private Sub grp_ERC_time_6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ERC_time_6.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ERC_time_6")
        End If
    End Sub
    Private Sub grp_el_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_mode_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_el_mode_0")
        End If
    End Sub
    Private Sub grp_el_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_el_mode_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_el_mode_1")
        End If
    End Sub
    Private Sub grp_org_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_org_logic_0")
        End If
    End Sub
    Private Sub grp_org_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_org_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_org_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' The key grp_EZ_logic_0 keeps the upper-case EZ of the control name.
    ''' </summary>
    Private Sub grp_EZ_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_EZ_logic_0")
        End If
    End Sub
    Private Sub grp_EZ_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_EZ_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_EZ_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' The sd settings have four pairs (enable, logic, mode and latch), and each pair has _0 and _1
    ''' handlers that pass their own names.
    ''' </summary>
    Private Sub grp_sd_enable_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_enable_0")
        End If
    End Sub
    Private Sub grp_sd_enable_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_enable_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_enable_1")
        End If
    End Sub
    Private Sub grp_sd_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_logic_0")
        End If
    End Sub
    Private Sub grp_sd_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_logic_1")
        End If
    End Sub
    Private Sub grp_sd_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_mode_0")
        End If
    End Sub
    Private Sub grp_sd_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_mode_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_mode_1")
        End If
    End Sub
    Private Sub grp_sd_latch_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_latch_0")
        End If
    End Sub
    Private Sub grp_sd_latch_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_sd_latch_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_sd_latch_1")
        End If
    End Sub
    ''' <summary>
    ''' The key follows the same control-name pattern as the handlers above.
    ''' </summary>
    Private Sub grp_ltc_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ltc_logic_0")
        End If
    End Sub
    ''' <summary>
    ''' Second ltc_logic control, following the same pattern as the first.
    ''' </summary>
    Private Sub grp_ltc_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ltc_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ltc_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' The help key is the button's name, the same as for the group controls.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        ' A Button raises Click from the left button, so a right press shows help without running
        ' the click action of Next_Card.
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("Next_Card")
        End If
    End Sub
    ''' <summary>
    ''' The help key is the button's name.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        ' As with Next_Card, this handler does nothing on a left press and leaves it to the
        ' button's own click handling.
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub
    ''' <summary>
    ''' Eight handlers, for output modes 0 to 7, cover grp_Pulse_output_mode, and each passes its
    ''' own name.
    ''' </summary>
    Private Sub grp_Pulse_output_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_0")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_1")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_2.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_2")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_3.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_3")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_4.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_4")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_5.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_5")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_6.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_6")
        End If
    End Sub
    Private Sub grp_Pulse_output_mode_7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_output_mode_7.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_output_mode_7")
        End If
    End Sub
    ''' <summary>
    ''' The pulse input source has two controls, _0 and _1, and each has its own help key.
    ''' </summary>
    Private Sub grp_Pulse_input_source_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_source_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_source_0")
        End If
    End Sub
    Private Sub grp_Pulse_input_source_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_source_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_source_1")
        End If
    End Sub
    ''' <summary>
    ''' For this text box, the help key is the text box name, with no grp_ prefix.
    ''' </summary>
    Private Sub txt_move_ratio_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_move_ratio.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        ' Nothing here stops the text box's own right-click handling, which still runs after this
        ' handler returns.
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("txt_move_ratio")
        End If
    End Sub
    ''' <summary>
    ''' Four handlers, for input modes 0 to 3, cover grp_Pulse_input_mode.
    ''' </summary>
    Private Sub grp_Pulse_input_mode_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_mode_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_mode_0")
        End If
    End Sub
    Private Sub grp_Pulse_input_mode_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_mode_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_mode_1")
        End If
    End Sub
    Private Sub grp_Pulse_input_mode_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_mode_2.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_mode_2")
        End If
    End Sub
    Private Sub grp_Pulse_input_mode_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_mode_3.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_mode_3")
        End If
    End Sub
    ''' <summary>
    ''' The Pulse_input_logic pair follows the same pattern.
    ''' </summary>
    Private Sub grp_Pulse_input_logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_logic_0.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_logic_0")
        End If
    End Sub
    Private Sub grp_Pulse_input_logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_Pulse_input_logic_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_Pulse_input_logic_1")
        End If
    End Sub
    ''' <summary>
    ''' The help key matches the checkbox name. The bit each int_factor checkbox controls is listed
    ''' in its CheckedChanged handler, not in these help handlers.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_0.MouseDown
        ' The guard reads Me.DefInstance, the same member that the CheckedChanged handlers read as
        ' DefInstance.
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        ' Checkbox 0 gets help here, while the bit handlers above start at checkbox 1.
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_0")
        End If
    End Sub
    ''' <summary>
    ''' Right-click help for the checkbox whose CheckedChanged handler works on bit 1.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_1.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_1")
        End If
    End Sub
    Private Sub grp_chk_int_factor_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_2.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_2")
        End If
    End Sub
    Private Sub grp_chk_int_factor_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_3.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_3")
        End If
    End Sub
    Private Sub grp_chk_int_factor_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_4.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_4")
        End If
    End Sub
    Private Sub grp_chk_int_factor_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_5.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_5")
        End If
    End Sub
    Private Sub grp_chk_int_factor_6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_6.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_6")
        End If
    End Sub
    Private Sub grp_chk_int_factor_7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_7.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_7")
        End If
    End Sub
    Private Sub grp_chk_int_factor_8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_8.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_8")
        End If
    End Sub
    Private Sub grp_chk_int_factor_9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_9.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_9")
        End If
    End Sub
    Private Sub grp_chk_int_factor_10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_10.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_10")
        End If
    End Sub
    Private Sub grp_chk_int_factor_11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_11.MouseDown
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_11")
        End If
    End Sub
    ''' <summary>
    ''' Right-click help for the checkbox whose CheckedChanged handler works on bit 16.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_12.MouseDown
        ' A left press falls through both tests untouched. The checkbox then toggles as usual, and
        ' its CheckedChanged handler runs under its own guards.
        If Not Me.DefInstance.IsInitializing Then
            Return
        End If
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_12")
        End If
    End Sub

End Class
