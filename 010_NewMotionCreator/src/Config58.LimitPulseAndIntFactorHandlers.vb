' Event handlers copy each per-axis setting chosen on the form into module arrays indexed by
' intChoiceAxisNo, then pass the stored values for that axis to the matching B_8158 set routine.
' Every handler returns at once unless Config58.DefInstance.IsInitializing is True. Radio-button
' handlers act only for the button that becomes checked, and each writes the number in its own
' name suffix. Settings that share a routine (home config, sd, pulse input) resend every related
' array element, so the routine always receives the full current set for the axis. The
' interrupt-factor check boxes each own one bit of int_factor and resend the whole mask, while a
' text box validates and sends the move ratio; Option Strict Off is what lets the handlers read
' sender.Checked from a plain Object.
Option Strict Off
Option Explicit On
Partial Friend Class Config58
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores 0 in LIMIT_Logic for the axis in intChoiceAxisNo and passes that element to
    ''' B_8158_set_limit_logic. The axis index is read at click time, so whichever axis is currently
    ''' chosen receives the change.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_0.CheckedChanged
        ' Every handler in this class opens with this guard: the body runs only while
        ' IsInitializing is True, and with it False a click changes neither the array nor the
        ' board.
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        ' Selecting a radio button raises CheckedChanged on both the button losing the check and
        ' the button gaining it. Testing sender.Checked lets only the newly selected button write
        ' and send, so one click gives one call instead of two.
        If sender.Checked Then
            LIMIT_Logic(intChoiceAxisNo) = 0
            Call B_8158_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Counterpart storing 1, so across the pair the array element follows whichever button is
    ''' selected.
    ''' </summary>
    Private Sub grp_LIMIT_Logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_LIMIT_Logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            LIMIT_Logic(intChoiceAxisNo) = 1
            Call B_8158_set_limit_logic(intChoiceAxisNo, LIMIT_Logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' B_8158_set_home_config takes five per-axis values at once, so setting org_logic to 0 also
    ''' resends the stored Home_mode, ez_logic, ez_count and ERC_Out. Those arrays must already hold
    ''' the axis' current settings, because whatever they contain is sent as well.
    ''' </summary>
    Private Sub grp_org_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            org_logic(intChoiceAxisNo) = 0
            Call B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Same five-value call with org_logic set to 1; only that element differs from the previous
    ''' send.
    ''' </summary>
    Private Sub grp_org_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            org_logic(intChoiceAxisNo) = 1
            Call B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' EZ logic shares the home-config call with origin logic, so storing ez_logic 0 still resends
    ''' org_logic and the other three values for the axis.
    ''' </summary>
    Private Sub grp_EZ_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ez_logic(intChoiceAxisNo) = 0
            Call B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores ez_logic 1 and sends it through the same five-argument call.
    ''' </summary>
    Private Sub grp_EZ_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_EZ_logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ez_logic(intChoiceAxisNo) = 1
            Call B_8158_set_home_config(intChoiceAxisNo, Home_mode(intChoiceAxisNo), org_logic(intChoiceAxisNo), ez_logic(intChoiceAxisNo), ez_count(intChoiceAxisNo), ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' sd_logic, sd_latch and sd_mode go to B_8158_set_sd together, so each of the six sd handlers
    ''' changes one element and resends all three. Example: with sd_latch 1 and sd_mode 0 stored,
    ''' selecting this button sends (axis, 0, 1, 0).
    ''' </summary>
    Private Sub grp_sd_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_logic(intChoiceAxisNo) = 0
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores sd_logic 1; latch and mode are passed as already stored for the axis.
    ''' </summary>
    Private Sub grp_sd_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_logic(intChoiceAxisNo) = 1
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores sd_mode 0, which travels as the last argument after logic and latch.
    ''' </summary>
    Private Sub grp_sd_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_mode(intChoiceAxisNo) = 0
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores sd_mode 1 for the axis and resends the unchanged logic and latch alongside it.
    ''' </summary>
    Private Sub grp_sd_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_mode(intChoiceAxisNo) = 1
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores sd_latch 0, passed as the middle data argument of B_8158_set_sd.
    ''' </summary>
    Private Sub grp_sd_latch_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_latch(intChoiceAxisNo) = 0
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores sd_latch 1; with sd_logic 0 and sd_mode 1 stored, this sends (axis, 0, 1, 1).
    ''' </summary>
    Private Sub grp_sd_latch_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            sd_latch(intChoiceAxisNo) = 1
            Call B_8158_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Eight PLS_outmode buttons map suffix to value: button _n stores n, from 0 through 7, for the
    ''' axis and passes only that value to B_8158_set_pls_outmode.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 0
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Output mode 1. Because only the checked sender acts, the previously selected outmode button
    ''' does not also send its own value.
    ''' </summary>
    Private Sub grp_PLS_outmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 1
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Output mode 2, stored and sent just like the others in the group.
    ''' </summary>
    Private Sub grp_PLS_outmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_2.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 2
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_PLS_outmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_3.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 3
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Example: selecting grp_PLS_outmode_4 sets PLS_outmode(axis) to 4 and calls
    ''' B_8158_set_pls_outmode(axis, 4).
    ''' </summary>
    Private Sub grp_PLS_outmode_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_4.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 4
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_PLS_outmode_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_5.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 5
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_PLS_outmode_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_6.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 6
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Output mode 7, the highest value any outmode handler here writes.
    ''' </summary>
    Private Sub grp_PLS_outmode_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_7.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 7
            Call B_8158_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Feedback_Src pair: stores 0 or 1 for the axis and sends it alone to B_8158_set_feedback_src.
    ''' </summary>
    Private Sub grp_Feedback_Src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Feedback_Src(intChoiceAxisNo) = 0
            Call B_8158_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Feedback source 1; the array keeps this value until the other button of the pair is
    ''' selected.
    ''' </summary>
    Private Sub grp_Feedback_Src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Feedback_Src(intChoiceAxisNo) = 1
            Call B_8158_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Accepts a positive number typed for the axis, stores it in move_ratio and sends it to
    ''' B_8158_set_move_ratio. Each keystroke raises TextChanged, so partial entries pass through
    ''' these checks as they are typed.
    ''' </summary>
    Private Sub txt_move_ratio_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_move_ratio.TextChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        ' Any runtime error before Exit Sub, including a failing CDbl or an error raised by the
        ' set call, jumps to err_Renamed and shows a message instead of leaving the event with an
        ' exception.
        On Error GoTo err_Renamed
        ' A lone minus sign, as typed when starting a negative number, is answered with a message;
        ' nothing is stored or sent.
        If txt_move_ratio.Text = "-" Then
            MsgBox("Move Ratio must be grater than '0' ")
            Exit Sub
        End If
        ' Numeric text is stored and sent only when it is above 0.
        If IsNumeric(txt_move_ratio.Text) Then
            ' Zero or negative values leave silently, so move_ratio keeps its previous value and
            ' the board is not called. Example: "0" or "-2" stop here, while "0.5" is stored and
            ' sent.
            If CDbl(txt_move_ratio.Text) <= 0 Then Exit Sub
            move_ratio(intChoiceAxisNo) = CDbl(txt_move_ratio.Text)
        Else
            ' Non-numeric text is replaced with text built from the stored ratio. Setting Text
            ' raises TextChanged again when the text differs, so the handler re-enters with the
            ' restored text and the unchanged ratio is sent by that inner call and again by this
            ' one.
            txt_move_ratio.Text = Format(move_ratio(intChoiceAxisNo), "")
        End If

        ' Reached for a positive number or after restoring non-numeric text; in both cases the
        ' stored ratio for the axis is what goes out.
        Call B_8158_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))

        ' Keeps the normal path from falling into the error label below.
        Exit Sub
err_Renamed:
        ' Shown for any trapped error, whatever its cause.
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' B_8158_set_pls_iptmode takes the input mode and PLS_logic together, so the four mode buttons
    ''' and the two logic buttons all resend both stored values for the axis. This one stores mode
    ''' 0.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 0
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Input mode 1, sent with the axis' current PLS_logic.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 1
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Input mode 2; as with every handler here, the array is updated before the call, so the board
    ''' and the array agree afterwards.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_2.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 2
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Input mode 3, the largest input mode any handler in this class writes.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_3.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 3
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Stores PLS_logic 0 and sends it with the stored input mode. Example: with PLS_Iptmode 2
    ''' stored, this sends (axis, 2, 0).
    ''' </summary>
    Private Sub grp_PLS_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_logic(intChoiceAxisNo) = 0
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' PLS_logic 1, again paired with the current input mode.
    ''' </summary>
    Private Sub grp_PLS_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            PLS_logic(intChoiceAxisNo) = 1
            Call B_8158_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' ltc_logic pair: stores 0 or 1 for the axis and passes it alone to B_8158_set_ltc_logic.
    ''' </summary>
    Private Sub grp_ltc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ltc_logic(intChoiceAxisNo) = 0
            Call B_8158_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Latch logic 1 for the chosen axis.
    ''' </summary>
    Private Sub grp_ltc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ltc_logic(intChoiceAxisNo) = 1
            Call B_8158_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' ltc_src pair: stores 0 or 1 and passes it to B_8158_set_latch_source.
    ''' </summary>
    Private Sub grp_ltc_src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ltc_src(intChoiceAxisNo) = 0
            Call B_8158_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Latch source 1 for the chosen axis.
    ''' </summary>
    Private Sub grp_ltc_src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ltc_src(intChoiceAxisNo) = 1
            Call B_8158_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Each interrupt-factor box owns one bit of int_factor for the axis; this box owns value 1.
    ''' The handler sets or clears that bit and sends the whole mask to
    ''' B_8158_set_motion_int_factor, so the other bits go out exactly as stored.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_0.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        ' While check1_flag is 1 these handlers do nothing, so code that sets the boxes with the
        ' flag at 1 changes neither int_factor nor the board.
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 1

        If grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Subtracting (value And mask) clears the bit only when it is set. Example: int_factor
            ' 7 with mask 1 gives 7 - 1 = 6; with int_factor 6 the And yields 0 and the value
            ' stays 6.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_0.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Or sets the bit and leaves it set if already on: 6 Or 1 = 7, and 7 Or 1 stays 7.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' An Indeterminate CheckState matches neither branch above, yet the unchanged mask is
        ' still sent.
        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 2 of the mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_1.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 2

        If grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Example: with int_factor 7, unchecking gives 7 - (7 And 2) = 5.
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_1.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 4 of the mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_2.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 4

        If grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_2.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 16. The masks across the seven boxes are 1, 2, 4, 16, 32, 64 and 128, so
    ''' value 8 is neither set nor cleared by any of them.
    ''' </summary>
    Private Sub grp_chk_int_factor_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_3.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 16

        If grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_3.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 32. Example: starting from 0, checking this box and the value-16 box
    ''' gives 16 Or 32 = 48.
    ''' </summary>
    Private Sub grp_chk_int_factor_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_4.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 32

        If grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_4.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 64 of the mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_5.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 64

        If grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_5.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub

    ''' <summary>
    ''' This box owns value 128, the highest bit any box here touches, so the seven masks all fall
    ''' within the low byte of int_factor.
    ''' </summary>
    Private Sub grp_chk_int_factor_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_6.CheckedChanged
        If Config58.DefInstance.IsInitializing = False Then Exit Sub
        If check1_flag = 1 Then
            GoTo EventExitSub
        End If

        Dim bitMask As Integer
        bitMask = 128

        If grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
        ElseIf grp_chk_int_factor_6.CheckState = System.Windows.Forms.CheckState.Checked Then
            int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
        End If

        ' Sends the full mask, including every bit owned by the other boxes, for the chosen axis.
        Call B_8158_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))

EventExitSub:
    End Sub


End Class
