Option Strict Off
Option Explicit On


Partial Friend Class Config44
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class attach to these controls. If one
    ''' of these fields is later assigned a different control, its handlers move to the new control
    ''' and stop firing for the old one.
    ''' </summary>
    Public WithEvents grp_di_int_factor_5 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_6 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_7 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_8 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_9 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_10 As System.Windows.Forms.CheckBox
    Public WithEvents grp_di_int_factor_11 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each option below is a radio pair ending in _0 and _1. The suffix matches the 0 or 1 that
    ''' frmhelp_txt shows being stored for that choice, and the CheckedChanged handlers in this
    ''' class write that same digit.
    ''' </summary>
    Public WithEvents grp_LIMIT_Logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_LIMIT_Logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_IO_Sensitivity_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_IO_Sensitivity_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ORG_Stop_Enable_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ORG_Stop_Enable_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SD_Singal_Enable_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SD_Singal_Enable_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' DBoolean4 is the lamp control that Timer1_Tick writes. Lamps 0 to 6 are set on each tick
    ''' that gets past both the card-type test and the flag test.
    ''' </summary>
    Public WithEvents DBoolean4 As AxADUILib.AxDBoolean


    ''' <summary>
    ''' A right click opens the help text whose key is this control's name; other buttons do
    ''' nothing. Every MouseDown handler below follows this pattern, so renaming a control means
    ''' renaming its help key string as well.
    ''' </summary>
    Private Sub grp_di_int_factor_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_1.MouseDown
        ' The handler goes on only while DefInstance.IsInitializing is True. When the flag is
        ' False the click is ignored, help included. Each MouseDown and CheckedChanged handler
        ' below opens with this same test.
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        ' Only the right button is tested for. A left click falls through untouched, so the check
        ' box keeps its normal toggle.
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_1")
        End If
    End Sub
    ''' <summary>
    ''' The key selects the bit-1 GPIO help, whose mask is 2 ^ 1 = 2.
    ''' </summary>
    Private Sub grp_di_int_factor_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_2.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_2")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-3 GPIO help, whose mask is 2 ^ 3 = 8.
    ''' </summary>
    Private Sub grp_di_int_factor_3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_3.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_3")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-4 GPIO help, whose mask is 2 ^ 4 = 16.
    ''' </summary>
    Private Sub grp_di_int_factor_4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_4.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_4")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-5 GPIO help, whose mask is 2 ^ 5 = 32.
    ''' </summary>
    Private Sub grp_di_int_factor_5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_5.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_5")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-6 GPIO help, whose mask is 2 ^ 6 = 64.
    ''' </summary>
    Private Sub grp_di_int_factor_6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_6.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_6")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-7 GPIO help, whose mask is 2 ^ 7 = 128.
    ''' </summary>
    Private Sub grp_di_int_factor_7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_7.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_7")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-8 GPIO help, whose mask is 2 ^ 8 = 256.
    ''' </summary>
    Private Sub grp_di_int_factor_8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_8.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_8")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-9 GPIO help, whose mask is 2 ^ 9 = 512.
    ''' </summary>
    Private Sub grp_di_int_factor_9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_9.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_9")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-10 GPIO help, whose mask is 2 ^ 10 = 1024.
    ''' </summary>
    Private Sub grp_di_int_factor_10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_10.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_10")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-11 GPIO help, whose mask is 2 ^ 11 = 2048.
    ''' </summary>
    Private Sub grp_di_int_factor_11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_11.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_11")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-12 GPIO help, whose mask is 2 ^ 12 = 4096.
    ''' </summary>
    Private Sub grp_di_int_factor_12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_12.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_12")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-13 GPIO help, whose mask is 2 ^ 13 = 8192.
    ''' </summary>
    Private Sub grp_di_int_factor_13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_13.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_13")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-14 GPIO help, whose mask is 2 ^ 14 = 16384.
    ''' </summary>
    Private Sub grp_di_int_factor_14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_14.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_14")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the bit-15 GPIO help, the highest input, whose mask is 2 ^ 15 = 32768.
    ''' </summary>
    Private Sub grp_di_int_factor_15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_di_int_factor_15.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_di_int_factor_15")
        End If
    End Sub


    ''' <summary>
    ''' The help for the limit-logic pair shows the stored 0 or 1 being passed to
    ''' B_8144_set_limit_logic for the axis in intChoiceAxisNo.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_LIMIT_Logic_0")
        End If
    End Sub
    Private Sub grp_LIMIT_Logic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_LIMIT_Logic_1.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_LIMIT_Logic_1")
        End If
    End Sub

    ''' <summary>
    ''' This key selects the per-axis motion interrupt help for bit 0, mask 1. That help works on
    ''' int_factor, indexed by axis, not on the per-card GPIO mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_chk_int_factor_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_0")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the motion interrupt help for bit 1, mask 2.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_1")
        End If
    End Sub
    ''' <summary>
    ''' The key selects the motion interrupt help for bit 2, mask 4.
    ''' </summary>
    Private Sub grp_chk_int_factor_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_chk_int_factor_2")
        End If
    End Sub


    ''' <summary>
    ''' The trailing 1 in the method name plays no part in wiring. The Handles clause alone ties
    ''' this method to the control's MouseDown event.
    ''' </summary>
    Private Sub grp_ORG_Stop_Enable_0_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ORG_Stop_Enable_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ORG_Stop_Enable_0")
        End If
    End Sub

    ''' <summary>
    ''' This handler works like the one above, for the origin-stop choice that stores 1.
    ''' </summary>
    Private Sub grp_ORG_Stop_Enable_1_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_ORG_Stop_Enable_1.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_ORG_Stop_Enable_1")
        End If
    End Sub

    ''' <summary>
    ''' The sensitivity help shows a store into io_sensitivity followed by
    ''' B_8144_set_mio_sensitivity. The live handlers for this pair follow the same order.
    ''' </summary>
    Private Sub grp_IO_Sensitivity_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_IO_Sensitivity_1.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_IO_Sensitivity_1")
        End If
    End Sub

    Private Sub grp_IO_Sensitivity_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_IO_Sensitivity_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_IO_Sensitivity_0")
        End If
    End Sub

    ''' <summary>
    ''' The Next_Card help is one line that adds 1 to intChoiceCardNo.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("Next_Card")
        End If
    End Sub


    ''' <summary>
    ''' The Next_Axis help is one line that adds 1 to intChoiceAxisNo, the index every per-axis
    ''' handler here writes through.
    ''' </summary>
    Private Sub Next_Axis_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("Next_Axis")
        End If
    End Sub

    ''' <summary>
    ''' A radio pair raises CheckedChanged on both the button being cleared and the one being set.
    ''' The sender.checked test lets only the newly selected choice write to the card. sender is
    ''' late bound here, which relies on Option Strict Off.
    ''' </summary>
    Private Sub grp_SD_Singal_Enable_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SD_Singal_Enable_0.CheckedChanged
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' The value is stored before the call so that the array always matches what was last
            ' sent for this axis.
            sd_enable(intChoiceAxisNo) = 0
            ' The call reads its value back from sd_enable, so it always sends the 0 just stored.
            ' The value goes to whichever axis intChoiceAxisNo names at that moment.
            Call B_8144_enable_sd_signal(intChoiceAxisNo, sd_enable(intChoiceAxisNo))
        End If
    End Sub
    ''' <summary>
    ''' This is the counterpart of the handler above: selecting this button stores 1 for the axis
    ''' and sends it through B_8144_enable_sd_signal.
    ''' </summary>
    Private Sub grp_SD_Singal_Enable_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_SD_Singal_Enable_1.CheckedChanged
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' This is the only place where 1 is written to sd_enable. The pair's handlers store
            ' nothing but 0 or 1.
            sd_enable(intChoiceAxisNo) = 1
            ' Switching from choice 0 to choice 1 makes exactly one call, with value 1. The
            ' handler for the button being cleared returns at its sender.checked test.
            Call B_8144_enable_sd_signal(intChoiceAxisNo, sd_enable(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' The pulse-logic help shows only B_8144_set_pls_outmode with the logic value, which matches
    ''' what the pulse-logic CheckedChanged handlers send.
    ''' </summary>
    Private Sub grp_PulseLogic_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PulseLogic_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_PulseLogic_0")
        End If
    End Sub

    Private Sub grp_PulseLogic_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_PulseLogic_1.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_PulseLogic_1")
        End If
    End Sub

    ''' <summary>
    ''' This is the help click for the slow-down choice. The same control also raises
    ''' CheckedChanged, which is the event that actually writes to the card.
    ''' </summary>
    Private Sub grp_SD_Singal_Enable_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SD_Singal_Enable_0.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_SD_Singal_Enable_0")
        End If
    End Sub

    Private Sub grp_SD_Singal_Enable_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_SD_Singal_Enable_1.MouseDown
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            frmhelp_txt("grp_SD_Singal_Enable_1")
        End If
    End Sub

    ''' <summary>
    ''' Polls only when the card type is PCI-8144. The card type is checked before the initializing
    ''' flag, so any other card type skips both the flag check and the read.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' io_value is a local, so it starts at 0 on every tick. The lamps show whatever it holds
        ' after the status call, and nothing carries over from the tick before.
        Dim io_value As Int32

        ' The card type must match the text exactly. For any other type the tick does nothing, and
        ' the lamps keep their last states.
        If ChoiceCardType = "PCI-8144" Then
            If (DefInstance.IsInitializing = False) Then
                Exit Sub
            End If
            ' Bits 0 to 6 of io_value drive lamps 6 down to 0, in reverse order. Bits above 6 are
            ' not shown.
            Call B_8144_get_mio_status(intChoiceAxisNo, io_value)
            ' Each mask passes the bit's own weight rather than 1 when the bit is set. For
            ' example, io_value = 20 (16 + 4) gives lamp 4 the value 4 and lamp 2 the value 16,
            ' and every other lamp gets 0.
            DBoolean4.SetState(6, io_value And 1)
            ' Bit 1 has weight 2, so lamp 5 gets 2 when the bit is set and 0 when it is clear.
            DBoolean4.SetState(5, io_value And 2)
            DBoolean4.SetState(4, io_value And 4)
            DBoolean4.SetState(3, io_value And 8)
            ' Bit 3 has weight 8. For example, io_value = 9 gives lamp 3 the value 8 and lamp 6
            ' the value 1.
            DBoolean4.SetState(2, io_value And 16)
            DBoolean4.SetState(1, io_value And 32)
            ' Bit 6 has weight 64, so lamp 0 gets 64 when that bit is set. With io_value = 127,
            ' each lamp gets its own weight, from 1 on lamp 6 up to 64 on lamp 0.
            DBoolean4.SetState(0, io_value And 64)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection rule as the slow-down pair: only the button that becomes checked
    ''' stores mode 0 and calls the card.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_0.CheckedChanged
        ' The selection rule is the same as for the slow-down pair. Only the button that becomes
        ' checked writes mode 0 and calls the card.
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' The mode is stored before the call because the call reads it back from PLS_outmode.
            PLS_outmode(intChoiceAxisNo) = 0
            ' The stored pulse logic for this axis is sent along with the new mode, so changing
            ' the mode re-sends whatever logic value the array holds for this axis.
            Call B_8144_set_pls_outmode2(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo), PLS_output_logic(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_PLS_outmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_1.CheckedChanged
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' Mode 1 is stored for this axis only. The other axes keep their stored modes.
            PLS_outmode(intChoiceAxisNo) = 1
            ' For example, if the stored logic for this axis is 1, choosing mode 1 sends the axis
            ' number, 1 and 1.
            Call B_8144_set_pls_outmode2(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo), PLS_output_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' The stored logic is written first, so a later mode change through B_8144_set_pls_outmode2
    ''' carries this choice with it.
    ''' </summary>
    Private Sub grp_PulseLogic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PulseLogic_0.CheckedChanged
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' Logic 0 is stored first, so a later change of mode through B_8144_set_pls_outmode2
            ' sends 0 as the logic.
            PLS_output_logic(intChoiceAxisNo) = 0
            ' Only the logic goes to the card here, through B_8144_set_pls_outmode. PLS_outmode is
            ' not passed and keeps its stored value.
            Call B_8144_set_pls_outmode(intChoiceAxisNo, PLS_output_logic(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_PulseLogic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PulseLogic_1.CheckedChanged
        If (DefInstance.IsInitializing = False) Then
            Exit Sub
        End If
        If (sender.checked) Then
            ' Logic 1 is stored for the selected axis, and a later mode change re-sends that 1
            ' along with the new mode.
            PLS_output_logic(intChoiceAxisNo) = 1
            ' Only the logic goes to the card, through the single-value call, and PLS_outmode for
            ' the axis is left as it was.
            Call B_8144_set_pls_outmode(intChoiceAxisNo, PLS_output_logic(intChoiceAxisNo))
        End If

    End Sub


End Class
