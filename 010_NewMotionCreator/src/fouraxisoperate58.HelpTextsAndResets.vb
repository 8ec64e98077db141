' Handles part of a four-slot axis-control form. A right-click on an input control shows, in a
' help window, the assignment statement that the control's value maps to. Position boxes write
' their numeric text into per-axis absolute-target arrays, buttons zero an axis's counters on the
' motion card, and servo-logic options send an on/off level to the card. Each slot works on the
' axis index held in intChoiceAxisNo1 to intChoiceAxisNo4, so the slots share the same per-axis
' arrays, and changing a slot's axis number redirects its edits. Most handlers act only while
' DefInstance.IsInitializing is True. Closing the form stops all four slot axes, aborts the four
' worker threads and clears that flag.
#Region " "
Option Strict Off
Option Explicit On
#End Region

Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to these controls, and the _1 or _2 suffix
    ''' ties a control to slot 1's or slot 2's axis. Per frmhelp_txt, the T curve options stand for
    ''' profile 0 and the S curve options for profile 1 in Single_axis_move_profile.
    ''' </summary>
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_S_Curve_2 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The help text for these boxes shows the entered delay multiplied by 1000 when it is stored
    ''' in Single_axis_move_delay.
    ''' </summary>
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    Public WithEvents Move_Delay_2 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' In PositionN_M the first digit is the slot and the second picks the abs1 or abs2 target
    ''' array, as the TextChanged handlers below show.
    ''' </summary>
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    Public WithEvents Position2_1 As System.Windows.Forms.TextBox
    Public WithEvents Position2_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The help text maps OFF to 0 and ON to 1 in Single_axis_move_repeat_mode for the slot's axis.
    ''' </summary>
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' S_ boxes correspond to the s_vsacc and s_vsdec arrays in the help text, which are kept apart
    ''' from the T acceleration and deceleration times.
    ''' </summary>
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Right-click help for slot 2's S deceleration box. Left and middle clicks do nothing, and so
    ''' does any click while DefInstance.IsInitializing is False. Each MouseDown handler here
    ''' follows this pattern, passing its own control name as the key.
    ''' </summary>
    Private Sub S_Deceleration_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("S_Deceleration_2")
        End If
    End Sub

    ''' <summary>
    ''' The key must match a Case in frmhelp_txt exactly. A name with no Case leaves txtfrmhelp as
    ''' it was, so the help box shows the previous text again.
    ''' </summary>
    Private Sub Distance2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Distance2")
        End If
    End Sub

    ''' <summary>
    ''' For the next-card and next-axis buttons, the help text shows the slot's card or axis counter
    ''' incremented by one.
    ''' </summary>
    Private Sub Next_Card_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Card_2")
        End If
    End Sub

    Private Sub Next_Axis_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Next_Axis_2")
        End If
    End Sub

    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_OFF_2")
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Repeat_Mode_ON_2")
        End If
    End Sub

    ''' <summary>
    ''' Shows the profile-0 statement for slot 2's axis.
    ''' </summary>
    Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_T_Curve_2")
        End If
    End Sub

    Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Vel_S_Curve_2")
        End If
    End Sub


    ''' <summary>
    ''' Maps a control name to the statement its edit performs and shows it in frmhelpa.TextBox1 by
    ''' way of the shared txtfrmhelp string. Only slot 1 and slot 2 names have cases. The text is
    ''' shown literally and is not evaluated, so the axis appears as the name intChoiceAxisNo1 or
    ''' intChoiceAxisNo2 rather than its current number.
    ''' </summary>
    Private Sub frmhelp_txt(ByVal sendbox As String)

        Select Case sendbox
            Case "Start_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000.0#"
            Case "T_Acceleration_1"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)"
            Case "T_Deceleration_1"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)"
            Case "S_Acceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)"
            Case "S_Deceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)"
            ' The distance and position texts are built in two steps and end with a carriage
            ' return and line feed, Chr(13) & Chr(10). The other cases end without one.
            Case "Distance1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & Chr(13) & Chr(10)
            Case "Next_Card_1"
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
            Case "Repeat_Mode_OFF_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0"
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1"
            Case "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"
            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & Chr(13) & Chr(10)
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & Chr(13) & Chr(10)

            ' Slot 2 cases repeat slot 1's, with intChoiceAxisNo2 in place of intChoiceAxisNo1.
            Case "Start_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)"
            Case "Maximum_Velocity_2"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)"
            Case "Move_Delay_2"
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000.0#"
            Case "T_Acceleration_2"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)"
            Case "T_Deceleration_2"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)"
            Case "S_Acceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)"
            Case "S_Deceleration_2"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)"
            Case "Distance2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & Chr(13) & Chr(10)

            Case "Next_Card_2"
                txtfrmhelp = "intChoiceCardNo2 = intChoiceCardNo2 + 1"
            Case "Next_Axis_2"
                txtfrmhelp = "intChoiceAxisNo2 = intChoiceAxisNo2 + 1"
            Case "Repeat_Mode_OFF_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0"
            Case "Repeat_Mode_ON_2"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1"
            Case "Vel_T_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 0"
            Case "Vel_S_Curve_2"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo2) = 1"
            Case "Position2_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" & Chr(13) & Chr(10)
            Case "Position2_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" & Chr(13) & Chr(10)

        End Select
        ' This runs after the Select on every call, so an unmatched name shows again whatever
        ' txtfrmhelp already held.
        frmhelpa.TextBox1.Text = txtfrmhelp
    End Sub

    ''' <summary>
    ''' Keeps slot 1's first absolute target in step with its box. Numeric text is converted with
    ''' CDbl and stored at index intChoiceAxisNo1. Any other text is replaced by the stored value,
    ''' and that assignment raises TextChanged again, which then stores the same number back.
    ''' Example: with 12.5 stored, clearing the box gives "", IsNumeric("") is False, and the box
    ''' shows 12.5 again.
    ''' </summary>
    Private Sub Position1_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        ' While para_flag is 1, the handler returns before touching either the array or the text.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
        Else
            Position1_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo1))
        End If
        Exit Sub
' Reached when the conversion or an array access raises an error, such as an axis index outside
' the array's bounds. The array keeps its previous value and the text stays as typed.
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same as Position1_1, but for slot 1's second absolute target, abs2.
    ''' </summary>
    Private Sub Position1_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position1_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position1_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
        Else
            Position1_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo1))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Slot 2's first absolute target, stored at index intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
        Else
            Position2_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Slot 2's second absolute target, stored at index intChoiceAxisNo2.
    ''' </summary>
    Private Sub Position2_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position2_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position2_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
        Else
            Position2_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Slot 4's boxes write through intChoiceAxisNo4 into the same abs1 and abs2 arrays. If two
    ''' slots hold the same axis number, their boxes overwrite one shared entry.
    ''' </summary>
    Private Sub Position4_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position4_1.Text) = True Then
            Single_axis_move_position_abs1(intChoiceAxisNo4) = CDbl(Position4_1.Text)
        Else
            Position4_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Slot 4's second absolute target, with the same revert-on-non-numeric behaviour.
    ''' </summary>
    Private Sub Position4_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Position4_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Position4_2.Text) = True Then
            Single_axis_move_position_abs2(intChoiceAxisNo4) = CDbl(Position4_2.Text)
        Else
            Position4_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Has no DefInstance.IsInitializing check, so the chosen axis is reset whenever one of the
    ''' three buttons is clicked.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button1.Click, Button2.Click
        ' Zeroes feedback position, command position, error counter and target position of the
        ' slot 3 axis, or of slot 1's (Button1) or slot 2's (Button2).
        Dim axis As Integer = If(sender Is Button1, intChoiceAxisNo1, If(sender Is Button2, intChoiceAxisNo2, intChoiceAxisNo3))
        ' The four card calls run in this order and their return codes are discarded, so a failing
        ' call does not stop the remaining resets.
        Call PCI_8158.B_8158_set_position(axis, 0)
        Call PCI_8158.B_8158_set_command(axis, 0)
        Call PCI_8158.B_8158_reset_error_counter(axis)
        Call PCI_8158.B_8158_reset_target_pos(axis, 0)
    End Sub

    ''' <summary>
    ''' The same four resets for the slot 4 axis, in its own handler and also without the
    ''' IsInitializing check.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call PCI_8158.B_8158_set_position(intChoiceAxisNo4, 0)
        Call PCI_8158.B_8158_set_command(intChoiceAxisNo4, 0)
        Call PCI_8158.B_8158_reset_error_counter(intChoiceAxisNo4)
        Call PCI_8158.B_8158_reset_target_pos(intChoiceAxisNo4, 0)
    End Sub

    ''' <summary>
    ''' Slot 4's servo options. CheckedChanged fires both for the option losing its check and for
    ''' the one gaining it. sender is late-bound under Option Strict Off, so sender.Checked is read
    ''' at run time.
    ''' </summary>
    Private Sub grp_SVON_logic_D_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_D_0.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Only the newly checked option writes; the servo-on logic goes to the card at once.
        If sender.Checked Then
            SVON_logic(intChoiceAxisNo4) = 0
            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))
        End If
    End Sub

    ''' <summary>
    ''' Sets logic 1 for slot 4's axis. SVON_logic is indexed by axis number, so slots pointing at
    ''' the same axis share one entry.
    ''' </summary>
    Private Sub grp_SVON_logic_D_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_D_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            SVON_logic(intChoiceAxisNo4) = 1
            Call PCI_8158.B_8158_set_servo(intChoiceAxisNo4, SVON_logic(intChoiceAxisNo4))
        End If
    End Sub

    ''' <summary>
    ''' The servo options of slots 1 (A), 2 (B) and 3 (C), as grp_SVON_logic_D_0 and _1 do for slot
    ''' 4: the newly checked option sets the logic of its slot's axis, 1 for the _1 option.
    ''' </summary>
    Private Sub grp_SVON_logic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_SVON_logic_A_0.CheckedChanged, grp_SVON_logic_A_1.CheckedChanged, grp_SVON_logic_B_0.CheckedChanged, grp_SVON_logic_B_1.CheckedChanged, grp_SVON_logic_C_0.CheckedChanged, grp_SVON_logic_C_1.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            ' GroupBox5 holds the A options and GroupBox6 the B options.
            Dim axis As Integer = If(sender.Parent Is GroupBox5, intChoiceAxisNo1, If(sender.Parent Is GroupBox6, intChoiceAxisNo2, intChoiceAxisNo3))
            ' Example: checking grp_SVON_logic_B_1 gives parent GroupBox6, so axis is
            ' intChoiceAxisNo2 and the sender test yields 1. Checking grp_SVON_logic_C_0 falls
            ' through both parent tests to intChoiceAxisNo3 and yields 0.
            SVON_logic(axis) = If(sender Is grp_SVON_logic_A_1 Or sender Is grp_SVON_logic_B_1 Or sender Is grp_SVON_logic_C_1, 1, 0)
            ' The stored level is sent at once, with no separate apply step.
            Call PCI_8158.B_8158_set_servo(axis, SVON_logic(axis))
        End If
    End Sub
    ''' <summary>
    ''' Right-click help for the position boxes, keyed by the box name. The help shows the abs1 or
    ''' abs2 assignment for the slot's axis.
    ''' </summary>
    Private Sub Position1_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_1")
        End If
    End Sub

    Private Sub Position1_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position1_2")
        End If
    End Sub

    Private Sub Position2_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_1")
        End If
    End Sub

    Private Sub Position2_2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call frmhelp_txt("Position2_2")
        End If
    End Sub

    ''' <summary>
    ''' Runs after the form closes, however it was closed. Motion is stopped before the worker
    ''' threads are aborted.
    ''' </summary>
    Private Sub fouraxisoperate58_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        ' The repeat loops are ended first, so none takes a stopped axis as done and starts a leg.
        in_move(0) = 0
        in_move(1) = 0
        in_move(2) = 0
        in_move(3) = 0
        ' Each slot's axis gets a decelerating stop using its stored Single_axis_move_time_dec
        ' value, which the help text ties to the T_Deceleration boxes. An axis held by two slots
        ' is stopped twice.
        Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
        Call PCI_8158.B_8158_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))
        ' The four worker threads are aborted only after every stop command has been issued. Abort
        ' raises ThreadAbortException inside each thread.
        Thread_0.Abort()
        Thread_1.Abort()
        Thread_2.Abort()
        Thread_3.Abort()
        bolfouraxisoperate58a = False
        ' Clearing this flag makes every guarded handler in the class return at once. Events
        ' raised while the form is torn down then neither write the arrays nor call the card.
        DefInstance.IsInitializing = False
    End Sub

End Class
