' Handles events on a configuration form for one axis of a motion card. Right-clicks on controls
' open help text, while option buttons and limit text boxes store a per-axis setting and pass it
' to a B_8174_ routine. Settings live in arrays indexed by intChoiceAxisNo, so each event changes
' whichever axis is chosen at the moment it fires. Every handler except Config74_Closed does
' nothing unless DefInstance.IsInitializing is True, and Config74_Closed sets that flag to False,
' so events raised after the form closes are ignored.
Option Strict Off
Option Explicit On

Partial Friend Class Config74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Right-click help pattern used throughout: only the right button opens help, and the literal
    ''' string passed to frmhelp_txt matches the control's name, so renaming a control means
    ''' changing this string too or the old name is still passed. Left and middle clicks do nothing
    ''' here.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Next_Card")
            End If
        End If

    End Sub

    Private Sub Next_Axis_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Next_Axis")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The eight output-mode option buttons, numbered 0 to 7, each pass their own name, so each can
    ''' carry separate help text. None of these MouseDown handlers changes a setting.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_0")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_1")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_2_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_2.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_2")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_3_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_3.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_3")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_4_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_4.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_4")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_5_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_5.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_5")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_6_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_6.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_6")
            End If
        End If

    End Sub

    Private Sub grp_PLS_outmode_7_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_outmode_7.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_outmode_7")
            End If
        End If

    End Sub

    ''' <summary>
    ''' For the feedback source buttons this handler only shows help and changes no setting.
    ''' </summary>
    Private Sub grp_Feedback_Src_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_Feedback_Src_0")
            End If
        End If

    End Sub

    Private Sub grp_Feedback_Src_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_Feedback_Src_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_Feedback_Src_1")
            End If
        End If

    End Sub

    ''' <summary>
    ''' For the move ratio box this handler reacts to the mouse only and leaves the box's text
    ''' untouched.
    ''' </summary>
    Private Sub txt_move_ratio_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txt_move_ratio.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("txt_move_ratio")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The four input-mode buttons follow the same pattern, numbered 0 to 3.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_Iptmode_0")
            End If
        End If

    End Sub

    Private Sub grp_PLS_Iptmode_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_Iptmode_1")
            End If
        End If

    End Sub

    Private Sub grp_PLS_Iptmode_2_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_2.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_Iptmode_2")
            End If
        End If

    End Sub

    Private Sub grp_PLS_Iptmode_3_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_Iptmode_3.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_Iptmode_3")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Logic buttons 0 and 1 only open help. The grp_pcs_logic handlers below are the ones that
    ''' send a logic setting to the card.
    ''' </summary>
    Private Sub grp_PLS_logic_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_logic_0")
            End If
        End If

    End Sub

    Private Sub grp_PLS_logic_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_PLS_logic_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_PLS_logic_1")
            End If
        End If

    End Sub

    Private Sub grp_pcs_logic_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pcs_logic_0.CheckedChanged
        If DefInstance.IsInitializing = True Then

            ' Option Strict is Off, so Checked is resolved on the Object at run time. When the
            ' selection moves, the button being cleared also raises CheckedChanged but fails this
            ' test. Only the newly selected button acts, so each click sends one value to the
            ' card.
            If eventSender.Checked Then
                pcs_logic(intChoiceAxisNo) = 0
                ' The value is written to the array first and then read back from it for the call,
                ' so the array and the card agree. For axis 2, selecting this button sends (2, 0).
                Call B_8174_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
            End If
        End If

    End Sub

    Private Sub grp_pcs_logic_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_pcs_logic_1.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                pcs_logic(intChoiceAxisNo) = 1
                Call B_8174_set_pcs_logic(intChoiceAxisNo, pcs_logic(intChoiceAxisNo))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so a limit is sent to the card each time the text changes, not when
    ''' editing ends. Typing 25, for example, stores and sends 2, then 25.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_soft_PLUS_Limit.TextChanged
        If DefInstance.IsInitializing = True Then
            ' Any run-time error in the assignment or the card call jumps to err_num, which shows
            ' a message and ends the handler without retrying.
            On Error GoTo err_num
            If IsNumeric(set_soft_PLUS_Limit.Text) = True Then
                ' With Option Strict Off the text converts implicitly to the array's element type
                ' here.
                PLUS_Limit(intChoiceAxisNo) = set_soft_PLUS_Limit.Text
            ElseIf set_soft_PLUS_Limit.Text <> "" Then
                ' Setting Text here raises TextChanged again before this call returns. The
                ' restored text is numeric, so the nested pass stores it and sends the limits, and
                ' then this pass sends them a second time. An empty box is left for the user to
                ' type into.
                set_soft_PLUS_Limit.Text = Format(PLUS_Limit(intChoiceAxisNo), "")
            End If
            ' Both limits are always sent together, so editing the positive limit also re-sends
            ' the stored negative limit. With an empty box neither branch above runs, and the
            ' stored pair goes out unchanged.
            Call B_8174_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))
            ' Exit Sub keeps the normal path from falling into the error label.
            Exit Sub
err_num:
            ' Nothing is rolled back. The array keeps whatever was stored before the failing step.
            MsgBox("Float Number required ")
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the positive-limit handler. Entering -10 fires with -, -1 and -10, and the last two
    ''' of these store and send a new negative limit.
    ''' </summary>
    Private Sub set_soft_NEG_Limit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_soft_NEG_Limit.TextChanged
        If DefInstance.IsInitializing = True Then
            On Error GoTo err_num
            If IsNumeric(set_soft_NEG_Limit.Text) = True Then
                NEG_Limit(intChoiceAxisNo) = set_soft_NEG_Limit.Text
            ElseIf set_soft_NEG_Limit.Text <> "" And set_soft_NEG_Limit.Text <> "-" Then
                ' As with the positive limit, this assignment re-enters the handler, and the card
                ' then receives the limits twice. An empty box or a lone minus sign is left to type
                ' on.
                set_soft_NEG_Limit.Text = Format(NEG_Limit(intChoiceAxisNo), "")
            End If
            ' The stored positive limit is sent alongside, so both halves of the pair always come
            ' from the arrays.
            Call B_8174_set_soft_limit(intChoiceAxisNo, PLUS_Limit(intChoiceAxisNo), NEG_Limit(intChoiceAxisNo))
            Exit Sub
err_num:
            MsgBox("Float Number required ")
        End If

    End Sub

    ''' <summary>
    ''' Right-click help for the limit boxes. A right-click leaves the text as it is, so it raises
    ''' no TextChanged.
    ''' </summary>
    Private Sub set_soft_PLUS_Limit_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_PLUS_Limit.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("set_soft_PLUS_Limit")
            End If
        End If

    End Sub

    Private Sub set_soft_NEG_Limit_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_soft_NEG_Limit.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("set_soft_NEG_Limit")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the handlers above, this one has no Handles clause, so it runs only for a control
    ''' attached to it with AddHandler.
    ''' </summary>
    Private Sub Set_FA_Speed_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("Set_FA_Speed")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same right-click help pattern, also declared without a Handles clause.
    ''' </summary>
    Private Sub pin23_input_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("pin23_input")
            End If
        End If

    End Sub

    Private Sub pin57_input_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("pin57_input")
            End If
        End If

    End Sub

    Private Sub grp_sd_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_sd_enable_0.CheckedChanged
        If DefInstance.IsInitializing = True Then

            ' Only the button being selected acts, as in the logic group above.
            If eventSender.Checked Then
                sd_enable(intChoiceAxisNo) = 0
                ' The card receives the literal 0 rather than the array element, which holds the
                ' same value at this point.
                Call B_8174_enable_sd(intChoiceAxisNo, 0)
            End If
        End If

    End Sub

    Private Sub grp_sd_enable_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_sd_enable_1.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                sd_enable(intChoiceAxisNo) = 1
                ' Likewise, the literal 1 matches what was just stored.
                Call B_8174_enable_sd(intChoiceAxisNo, 1)
            End If
        End If

    End Sub

    Private Sub grp_el_enable_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_el_enable_0.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                ' Disabling stores 0 but leaves Soft_Limit_mode for this axis as it was, so a
                ' later enable brings back the earlier mode.
                Soft_Limit_enable(intChoiceAxisNo) = 0
                Call B_8174_disable_soft_limit(intChoiceAxisNo)
                ' Greying out the mode group stops the user from choosing a mode while soft limits
                ' are off.
                grp_set_Soft_Limit_mode.Enabled = False
            End If
        End If

    End Sub
    Private Sub grp_el_enable_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_el_enable_1.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                Soft_Limit_enable(intChoiceAxisNo) = 1
                ' Re-enabling passes the remembered mode. If mode 2 was chosen before disabling,
                ' the card gets (axis, 2).
                Call B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
                grp_set_Soft_Limit_mode.Enabled = True
            End If
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_0.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                Soft_Limit_mode(intChoiceAxisNo) = 0
                ' Choosing a mode repeats the enable call with the new value, so the mode takes
                ' effect at once rather than waiting for the enable button.
                Call B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
            End If
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_1.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                Soft_Limit_mode(intChoiceAxisNo) = 1
                ' Same as mode 0, sending 1.
                Call B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
            End If
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles set_Soft_Limit_mode_2.CheckedChanged
        If DefInstance.IsInitializing = True Then

            If eventSender.Checked Then
                Soft_Limit_mode(intChoiceAxisNo) = 2
                ' Same as mode 0, sending 2.
                Call B_8174_enable_soft_limit(intChoiceAxisNo, Soft_Limit_mode(intChoiceAxisNo))
            End If
        End If

    End Sub

    Private Sub Config74_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Both flags are cleared when the form closes. Resetting IsInitializing makes any event
        ' that still reaches these handlers return without touching settings or the card.
        bolConfig74a = False
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Help for the soft-limit enable buttons. The CheckedChanged handlers above do the actual
    ''' switching.
    ''' </summary>
    Private Sub grp_el_enable_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_el_enable_0")
            End If
        End If

    End Sub

    Private Sub grp_el_enable_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grp_el_enable_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("grp_el_enable_1")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Help keys for the three mode buttons, 0 to 2, matching the mode numbers their CheckedChanged
    ''' handlers send.
    ''' </summary>
    Private Sub set_Soft_Limit_mode_0_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_0.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("set_Soft_Limit_mode_0")
            End If
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_1_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_1.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("set_Soft_Limit_mode_1")
            End If
        End If

    End Sub

    Private Sub set_Soft_Limit_mode_2_MouseDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles set_Soft_Limit_mode_2.MouseDown
        If DefInstance.IsInitializing = True Then
            If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
                frmhelp_txt("set_Soft_Limit_mode_2")
            End If
        End If

    End Sub

End Class
