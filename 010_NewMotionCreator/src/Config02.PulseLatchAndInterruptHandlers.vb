' Event handlers that edit motion settings for the axis whose index is held in intChoiceAxisNo.
' Each radio button, check box or text box writes a value into a per-axis array and then calls a
' B_8102_set_* routine with that array's current entries, so the arrays hold what was last sent
' for every axis. Every handler first checks DefInstance.IsInitializing and does nothing unless it
' is True. The interrupt-factor check boxes also stop when check1_flag is 1. Activating the form
' calls DisplayData, and a right click on the listed option buttons calls frmhelp_txt with the
' control's name.
Option Strict Off
Option Explicit On

Partial Friend Class Config02
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Selecting this button sets sd_logic for the current axis to 1. B_8102_set_sd always receives
    ''' the stored logic, latch and mode together, so the other two values are sent again unchanged.
    ''' </summary>
    Private Sub grp_sd_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_logic_1.CheckedChanged
		' The handler continues only while DefInstance.IsInitializing is True. When it is False,
		' the array is not changed and nothing is sent, and every other handler in this class
		' follows the same rule.
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        ' Option Strict Off allows sender.Checked to bind late. Switching radio buttons raises
        ' CheckedChanged on both the button that lost the check and the one that gained it. Only
        ' the button that is now checked gets past this test, so each switch sends one call.
        If sender.Checked Then
            sd_logic(intChoiceAxisNo) = 1
            ' The call passes the arrays, not the constant just set. If grp_sd_mode_1 and
            ' grp_sd_latch_0 were chosen earlier, this sends logic 1, latch 0 and mode 1.
            B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
		
	End Sub
    ''' <summary>
    ''' Sets sd_mode to 0 for the current axis and re-sends the stored sd_logic and sd_latch with
    ''' it.
    ''' </summary>
    Private Sub grp_sd_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            sd_mode(intChoiceAxisNo) = 0
            B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
		
	End Sub
    ''' <summary>
    ''' Sets sd_mode to 1. The call has the same argument order as the other sd handlers.
    ''' </summary>
    Private Sub grp_sd_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_mode_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            sd_mode(intChoiceAxisNo) = 1
            B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Sets sd_latch for the current axis to 0. The stored logic and mode go out in the same
    ''' B_8102_set_sd call.
    ''' </summary>
    Private Sub grp_sd_latch_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            sd_latch(intChoiceAxisNo) = 0
            B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
		
	End Sub
    ''' <summary>
    ''' Sets sd_latch to 1 for the current axis and re-sends the sd triple.
    ''' </summary>
    Private Sub grp_sd_latch_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_sd_latch_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            sd_latch(intChoiceAxisNo) = 1
            B_8102_set_sd(intChoiceAxisNo, sd_logic(intChoiceAxisNo), sd_latch(intChoiceAxisNo), sd_mode(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' The six PLS_outmode buttons map to values 0 through 5 in the order of their name suffixes.
    ''' The chosen value is the only setting passed to B_8102_set_pls_outmode.
    ''' </summary>
    Private Sub grp_PLS_outmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 0
            ' Only the current axis's entry changes. The other axes keep the values they already
            ' hold in PLS_outmode.
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
		
	End Sub
    Private Sub grp_PLS_outmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 1
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Sets PLS_outmode to 2 and sends it.
    ''' </summary>
    Private Sub grp_PLS_outmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_2.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 2
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
	End Sub
    Private Sub grp_PLS_outmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_3.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 3
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
	End Sub
    Private Sub grp_PLS_outmode_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_4.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 4
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Sets PLS_outmode to 5, the highest value these buttons store.
    ''' </summary>
    Private Sub grp_PLS_outmode_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_outmode_5.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_outmode(intChoiceAxisNo) = 5
            B_8102_set_pls_outmode(intChoiceAxisNo, PLS_outmode(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' The two Feedback_Src buttons store 0 or 1 for the current axis and pass it straight to
    ''' B_8102_set_feedback_src.
    ''' </summary>
    Private Sub grp_Feedback_Src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            Feedback_Src(intChoiceAxisNo) = 0
            B_8102_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        End If
	End Sub
    Private Sub grp_Feedback_Src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Feedback_Src_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            Feedback_Src(intChoiceAxisNo) = 1
            B_8102_set_feedback_src(intChoiceAxisNo, Feedback_Src(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Each edit of the move-ratio text box is checked and converted. A positive number is stored
    ''' and sent, and anything that is not numeric is replaced with the stored ratio. Because it
    ''' runs on TextChanged, it runs after every keystroke, not only when editing ends.
    ''' </summary>
    Private Sub txt_move_ratio_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_move_ratio.TextChanged
		If Not Me.DefInstance.IsInitializing Then Exit Sub

		On Error GoTo ErrHandler

        ' A lone minus sign is what the box holds after typing the first character of a negative
        ' number. It passes IsNumeric as False, so it is caught here with a message instead of
        ' falling into the restore branch below.
        If txt_move_ratio.Text = "-" Then
            Call MsgBox("Move Ratio must be grater than '0' ", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' An empty box also fails IsNumeric and takes the restore branch.
        If IsNumeric(txt_move_ratio.Text) Then
            ' A zero or negative ratio is neither stored nor sent. Under Option Strict Off the
            ' text is converted implicitly to the element type of move_ratio.
            If CDbl(txt_move_ratio.Text) <= 0 Then Exit Sub
            ' For example, typing "2.5" stores 2.5 for the current axis. The same value is then
            ' sent below.
            move_ratio(intChoiceAxisNo) = txt_move_ratio.Text
        Else
            ' Writing Text raises TextChanged again, so the handler re-enters with the restored
            ' text. If the stored ratio is 0.5 and the user types "abc", the box becomes "0.5",
            ' the nested call stores 0.5 and sends it, and this outer call then sends it a second
            ' time.
            txt_move_ratio.Text = Format(move_ratio(intChoiceAxisNo))
        End If

        ' Both branches reach this call, so the stored ratio is sent even after non-numeric input
        ' has been rejected and restored.
        Call B_8102_set_move_ratio(intChoiceAxisNo, move_ratio(intChoiceAxisNo))

        ' Skips the handler label on the normal path so that the message below appears only after
        ' a runtime error.
        Exit Sub
' Any runtime error after On Error GoTo lands here, for example a failure while converting or
' storing the text. The user sees a message, and nothing is sent.
ErrHandler:
        Call MsgBox("Float Number required ", MsgBoxStyle.OkOnly)
    End Sub
    ''' <summary>
    ''' The four PLS_Iptmode buttons store 0 through 3 for the current axis.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 0
            ' B_8102_set_pls_iptmode takes both the input mode and PLS_logic, so the stored logic
            ' value is re-sent every time the mode changes.
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
		
	End Sub
    Private Sub grp_PLS_Iptmode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 1
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Sets PLS_Iptmode to 2. The stored PLS_logic goes out in the same call.
    ''' </summary>
    Private Sub grp_PLS_Iptmode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_2.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 2
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
	End Sub
    Private Sub grp_PLS_Iptmode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_Iptmode_3.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_Iptmode(intChoiceAxisNo) = 3
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' PLS_logic shares B_8102_set_pls_iptmode with the Iptmode buttons. Choosing logic 0 or 1
    ''' re-sends the current PLS_Iptmode with it.
    ''' </summary>
    Private Sub grp_PLS_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_logic(intChoiceAxisNo) = 0
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
		
	End Sub
    ''' <summary>
    ''' Sets PLS_logic to 1 and re-sends the stored input mode.
    ''' </summary>
    Private Sub grp_PLS_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_PLS_logic_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            PLS_logic(intChoiceAxisNo) = 1
            B_8102_set_pls_iptmode(intChoiceAxisNo, PLS_Iptmode(intChoiceAxisNo), PLS_logic(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' The two ltc_logic buttons store 0 or 1 for the current axis and send it alone through
    ''' B_8102_set_ltc_logic.
    ''' </summary>
    Private Sub grp_ltc_logic_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            ltc_logic(intChoiceAxisNo) = 0
            B_8102_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
		
	End Sub
    Private Sub grp_ltc_logic_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_logic_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            ltc_logic(intChoiceAxisNo) = 1
            B_8102_set_ltc_logic(intChoiceAxisNo, ltc_logic(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' The ltc_src buttons store 0 or 1 and pass it to B_8102_set_latch_source.
    ''' </summary>
    Private Sub grp_ltc_src_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            ltc_src(intChoiceAxisNo) = 0
            B_8102_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
		
	End Sub
    Private Sub grp_ltc_src_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ltc_src_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
        If sender.Checked Then
            ltc_src(intChoiceAxisNo) = 1
            B_8102_set_latch_source(intChoiceAxisNo, ltc_src(intChoiceAxisNo))
        End If
	End Sub
    ''' <summary>
    ''' Each interrupt-factor check box owns one bit of int_factor for the current axis. This box
    ''' owns the bit with value 1. The handler sets or clears only that bit, leaves all other bits
    ''' as they are, and sends the whole mask.
    ''' </summary>
    Private Sub grp_chk_int_factor_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_0.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		' When check1_flag is 1, the handler returns before touching int_factor or calling the set
		' routine. Any code that sets check1_flag to 1 before changing these boxes therefore does
		' not write back through them.
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 1
		
		Select Case grp_chk_int_factor_0.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				' Subtracting (value And mask) clears the bit only if it is set, so an
				' already-clear bit stays clear. For example, 17 And 1 is 1, and 17 minus 1 gives
				' 16.
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				' Or sets the bit without disturbing the others. For example, 16 Or 1 is 17, and
				' 17 Or 1 stays 17.
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			' In the indeterminate state, int_factor keeps its value. The call below still sends
			' the unchanged mask.
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		' The full mask for the current axis is sent, not just the bit that changed.
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 2. Unchecking it when int_factor is 19 gives 19 - (19 And
    ''' 2) = 17.
    ''' </summary>
    Private Sub grp_chk_int_factor_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_1.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 2
		
		Select Case grp_chk_int_factor_1.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 4.
    ''' </summary>
    Private Sub grp_chk_int_factor_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_2.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 4
		
		Select Case grp_chk_int_factor_2.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 16. No box in this class uses 8, so the handlers never
    ''' change that bit of int_factor.
    ''' </summary>
    Private Sub grp_chk_int_factor_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_3.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 16
		
		Select Case grp_chk_int_factor_3.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 32.
    ''' </summary>
    Private Sub grp_chk_int_factor_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_4.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 32
		
		Select Case grp_chk_int_factor_4.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 64.
    ''' </summary>
    Private Sub grp_chk_int_factor_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_5.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 64
		
		Select Case grp_chk_int_factor_5.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 128.
    ''' </summary>
    Private Sub grp_chk_int_factor_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_6.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 128
		
		Select Case grp_chk_int_factor_6.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 1024. The handlers here never touch the values 256 and 512.
    ''' </summary>
    Private Sub grp_chk_int_factor_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_7.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		
		bitMask = 1024
		
		Select Case grp_chk_int_factor_7.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 2048.
    ''' </summary>
    Private Sub grp_chk_int_factor_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_8.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 2048
		
		Select Case grp_chk_int_factor_8.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 4096.
    ''' </summary>
    Private Sub grp_chk_int_factor_9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_9.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 4096
		
		Select Case grp_chk_int_factor_9.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 16384. No box in this class uses 8192.
    ''' </summary>
    Private Sub grp_chk_int_factor_10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_10.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 16384
		
		Select Case grp_chk_int_factor_10.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 32768.
    ''' </summary>
    Private Sub grp_chk_int_factor_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_11.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 32768
		
		Select Case grp_chk_int_factor_11.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
    ''' <summary>
    ''' This box owns the bit with value 65536, the highest bit these boxes set.
    ''' </summary>
    Private Sub grp_chk_int_factor_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_chk_int_factor_12.CheckedChanged
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		If check1_flag = 1 Then
			Exit Sub
		End If
		
		Dim bitMask As Integer
		bitMask = 65536
		
		Select Case grp_chk_int_factor_12.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) - (int_factor(intChoiceAxisNo) And bitMask)
			Case System.Windows.Forms.CheckState.Checked
				int_factor(intChoiceAxisNo) = int_factor(intChoiceAxisNo) Or bitMask
			Case System.Windows.Forms.CheckState.Indeterminate
		End Select
		
		Call B_8102_set_motion_int_factor(intChoiceAxisNo, int_factor(intChoiceAxisNo))
		
	End Sub
	
    ''' <summary>
    ''' DisplayData runs on every activation, including each return to this form from another
    ''' window, not only when the form is first shown.
    ''' </summary>
    Private Sub Config02_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
		Call DisplayData()
	End Sub
	
    ''' <summary>
    ''' A right click passes this control's name to frmhelp_txt. Other buttons do nothing, and no
    ''' setting is changed.
    ''' </summary>
    Private Sub grp_alm_logic_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_0.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		' Each help handler compares e.Button with MouseButtons.Right before it calls frmhelp_txt.
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_alm_logic_0")
		End If
	End Sub
	
    ''' <summary>
    ''' The name passed to frmhelp_txt matches the control that handles the event.
    ''' </summary>
    Private Sub grp_alm_logic_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_logic_1.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_alm_logic_1")
		End If
	End Sub
	
    ''' <summary>
    ''' Right-clicking grp_alm_mode_0 requests help under its own name.
    ''' </summary>
    Private Sub grp_alm_mode_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_0.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_alm_mode_0")
		End If
	End Sub
	
    Private Sub grp_alm_mode_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_alm_mode_1.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_alm_mode_1")
		End If
	End Sub
	
    ''' <summary>
    ''' Same pattern for grp_inp_logic_0. The string literal must be updated if the control is
    ''' renamed.
    ''' </summary>
    Private Sub grp_inp_logic_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_0.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_inp_logic_0")
		End If
	End Sub
	
    Private Sub grp_inp_logic_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_logic_1.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_inp_logic_1")
		End If
	End Sub
	
    ''' <summary>
    ''' Right-clicking grp_inp_enable_0 requests help under its own name. This handler, like the
    ''' others above, returns early unless IsInitializing is True.
    ''' </summary>
    Private Sub grp_inp_enable_0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grp_inp_enable_0.MouseDown
		If Not Me.DefInstance.IsInitializing Then
			Exit Sub
		End If
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			Call frmhelp_txt("grp_inp_enable_0")
		End If
	End Sub
End Class
