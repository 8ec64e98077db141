' Shows, for a right-clicked field of the four-axis form, the statement that field feeds. It also
' stores the Single_axis_move_position_abs1 entry of the first chosen axis as its box is edited,
' and halts motion when the form closes. Each mouse handler passes its control's name to
' frmhelp_txt, which picks the matching text and writes it to the help window's box. Every handler
' acts only while DefInstance.IsInitializing is True, and the Closed handler sets it False as its
' last step. The text-change handler also skips storing while para_flag is 1.
Option Strict Off
Option Explicit On

Partial Friend Class fouraxisoperate64
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These boxes are declared WithEvents so the Handles clauses can bind to them; Position1_2
    ''' gets its right-click help through Position1_2_MouseDown below.
    ''' </summary>
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Move_Delay_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_2 As System.Windows.Forms.TextBox

    'For all Single axis move funtions

    'For single_absolute_position() function

    'For  single_relative_position() function


    'Para_key define which distance to change, if Para_key =1 then define abs1  2-abs2 3-rel
  
 

    Private Sub frmhelp_txt(ByVal sendbox As String)
        ' The help text is chosen by the exact control name, so a renamed control needs its Case
        ' string changed too. A name with no Case leaves txtfrmhelp as it was, and that earlier
        ' text is shown again.
        Select Case sendbox
            Case "Start_Velocity_1"
                ' Cases ending in _1 show statements indexed by intChoiceAxisNo1 and those ending
                ' in _2 by intChoiceAxisNo2, so the two groups describe the same arrays for
                ' different axes.
                txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"
            Case "Maximum_Velocity_1"
                txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"
            Case "Move_Delay_1"
                ' The help for the move delay shows the typed value multiplied by 1000 before it
                ' is stored, unlike the other fields, which are shown stored as typed.
                txtfrmhelp = "Single_axis_move_delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000.0#"
            Case "T_Acceleration_1"
                txtfrmhelp = "Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)"
            Case "T_Deceleration_1"
                txtfrmhelp = "Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)"
            Case "S_Acceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsacc(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)"
            Case "S_Deceleration_1"
                txtfrmhelp = "Single_axis_move_s_vsdec(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)"
            Case "Distance1"
                ' Distance and position cases clear the text and then append one line with a
                ' trailing vbNewLine, so their help ends in a line break while the others do not.
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" + vbNewLine

            Case "Next_Card_1"
                ' The card and axis buttons show a plain increment; the displayed text names no
                ' upper limit.
                txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"
            Case "Next_Axis_1"
                txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"
            Case "Repeat_Mode_OFF_1"
                ' Repeat mode and profile use 0 and 1: 0 for off or the T curve, 1 for on or the S
                ' curve.
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0"
            Case "Repeat_Mode_ON_1"
                txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1"
            Case "Vel_T_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"
            Case "Vel_S_Curve_1"
                txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"

            Case "Position1_1"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" + vbNewLine
            Case "Position1_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" + vbNewLine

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
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" + vbNewLine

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
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" + vbNewLine

            Case "Position2_2"
                txtfrmhelp = ""
                txtfrmhelp = txtfrmhelp + "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" + vbNewLine

        End Select
        ' txtfrmhelp is written to frmhelpa.TextBox1 after every call, whether or not a Case
        ' matched.
        frmhelpa.TextBox1.Text = txtfrmhelp

    End Sub
    Private Sub Position1_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1_1.TextChanged
        ' The handler stores nothing unless DefInstance.IsInitializing is True, so after the
        ' Closed handler clears it, edits are ignored.
        If Not DefInstance.IsInitializing Then Exit Sub
        '将原来的数字转换到变量
        'if 'para_key=1 put the value to abs1;
        'if 'para_key=2 put the value to abs2;
        'if 'para_key=3 put the value to single rel
        On Error GoTo ErrorHandler
        ' While para_flag is 1 the boxes are being refilled, so nothing is stored.
        If para_flag = 1 Then Exit Sub
        ' With Option Strict Off, CDbl parses the text by the current culture. Text that is not a
        ' number, including an empty box, raises an error, and the array entry keeps its previous
        ' value.
        Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)

        Exit Sub


ErrorHandler:
        ' The message appears once for each failing change, for example when the box is cleared
        ' before a new number is typed.
        MsgBox("Float Number required ")
        Exit Sub


    End Sub

    Private Sub Position1_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the right button shows help; left and middle clicks have no effect here.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_1")
        End If

    End Sub
    Private Sub Position1_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position1_2")
        End If
    End Sub

    Private Sub Position2_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_1")
        End If
    End Sub
    Private Sub Position2_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Position2_2")
        End If
    End Sub


    'UPGRADE_WARNING: Event fouraxisoperate64.Closed may fire when form is initialized.
    Private Sub fouraxisoperate64_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' The repeat loops are ended first, so none takes a stopped axis as done and starts a leg.
        in_move(0) = 0
        in_move(1) = 0
        in_move(2) = 0
        in_move(3) = 0
        ' Each axis is stopped with the deceleration time stored for that axis. The Integer index
        ' is narrowed to Short for the card call, so an axis number outside the Short range raises an
        ' overflow here.
        PCI_8164.B_8164_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
        ' The four calls run in axis order 1 to 4. If two chosen numbers name the same axis, that
        ' axis receives the stop twice, each with its own stored deceleration time.
        PCI_8164.B_8164_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
        PCI_8164.B_8164_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
        PCI_8164.B_8164_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))

        ' Threads are aborted only after the stop calls, so the axes are already decelerating when
        ' the threads end. IsAlive needs each Thread field to hold a Thread object, otherwise the
        ' call raises NullReferenceException.
        If Thread_0.IsAlive Then Thread_0.Abort()
        If Thread_1.IsAlive Then Thread_1.Abort()
        If Thread_2.IsAlive Then Thread_2.Abort()
        If Thread_3.IsAlive Then Thread_3.Abort()
        ' Both flags are cleared last, once motion and threads are halted; with IsInitializing
        ' False, every handler above that checks it exits at once.
        bolfouraxisoperate64a = False
        DefInstance.IsInitializing = False

    End Sub

End Class
