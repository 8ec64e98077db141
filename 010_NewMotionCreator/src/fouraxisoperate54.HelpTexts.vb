' Gives the second single-axis panel of a four-axis motion form its right-click help, and keeps
' the absolute-position boxes of both panels in step with the per-axis setting arrays. Each
' right-click handler passes its own control name to frmhelp_txt, which picks a text showing the
' assignment that control feeds and puts it in frmhelpa.TextBox1. The position TextChanged
' handlers store numeric input at the index of the axis chosen for their panel (intChoiceAxisNo1
' or intChoiceAxisNo2), and put the stored value back for anything else. Every mouse and text
' handler acts only while DefInstance.IsInitializing is True. The Closed handler ends the repeat
' loops, stops all four axes, ends the worker threads and clears that flag, so the handlers go
' quiet after the form closes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Friend Class fouraxisoperate54
  Inherits System.Windows.Forms.Form
#Region "eukeanosvarng"

  '-----------------------------------------------------------------------
  ' Single Axis Move Settings            'eukehar mL.rgaseLg
  '-----------------------------------------------------------------------

#End Region

#Region "eukekeyL`tgl "

  ''' <summary>
  ''' A left or middle click does nothing here; only a right click asks frmhelp_txt for help. The
  ''' handlers below follow the same pattern, each passing the exact name its own Case in
  ''' frmhelp_txt expects.
  ''' </summary>
  Private Sub S_Deceleration_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("S_Deceleration_2")
    End If
  End Sub

  Private Sub Distance2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Distance2")
    End If
  End Sub

  Private Sub Next_Card_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Next_Card_2")
    End If
  End Sub

  Private Sub Next_Axis_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown

    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Next_Axis_2")
    End If

  End Sub

  Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Repeat_Mode_OFF_2")
    End If
  End Sub

  Private Sub Repeat_Mode_ON_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_ON_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Repeat_Mode_ON_2")
    End If
  End Sub

  Private Sub Vel_T_Curve_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Vel_T_Curve_2")
    End If
  End Sub

  Private Sub Vel_S_Curve_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_2.MouseDown
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Vel_S_Curve_2")
    End If
  End Sub

  ''' <summary>
  ''' Maps a control name to a one-line statement showing which setting that control writes, then
  ''' shows it in the help form's text box. The names of panel 1 (suffix 1) and panel 2 (suffix 2)
  ''' differ only in which chosen-axis index the statement uses.
  ''' </summary>
  Private Sub frmhelp_txt(ByVal sendbox As String)
    ' The match is an exact, case-sensitive string compare. A name with no Case leaves txtfrmhelp
    ' unchanged, so the text box shows the previous help text again, or whatever txtfrmhelp held
    ' before.
    Select Case sendbox
      Case "Start_Velocity_1"

        txtfrmhelp = "Single_axis_move_speed_min(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)"

      Case "Maximum_Velocity_1"

        txtfrmhelp = "Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)"

      Case "Move_Delay_1"
        ' The statement shown scales the delay entry by 1000 before it is stored, so an entry of
        ' 0.5 appears as becoming 500.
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

        ' The distance and position texts are reset to empty and then built with a trailing line
        ' break. The other cases assign a single line with no break.
        txtfrmhelp = ""
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo1) = CDbl(Distance1.Text)" & vbNewLine

      Case "Next_Card_1"

        ' The card and axis buttons show a plain increment of the chosen number rather than an
        ' array assignment.
        txtfrmhelp = "intChoiceCardNo1 = intChoiceCardNo1 + 1"

      Case "Next_Axis_1"

        txtfrmhelp = "intChoiceAxisNo1 = intChoiceAxisNo1 + 1"

      Case "Repeat_Mode_OFF_1"

        txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 0"

      Case "Repeat_Mode_ON_1"

        txtfrmhelp = "Single_axis_move_repeat_mode(intChoiceAxisNo1) = 1"

      Case "Vel_T_Curve_1"

        ' Profile 0 goes with the T-curve option and 1 with the S-curve option. Repeat mode
        ' likewise uses 0 for OFF and 1 for ON.
        txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 0"

      Case "Vel_S_Curve_1"

        txtfrmhelp = "Single_axis_move_profile(intChoiceAxisNo1) = 1"

      Case "Position1_1"
        txtfrmhelp = ""
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)" & vbNewLine

      Case "Position1_2"

        txtfrmhelp = ""
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)" & vbNewLine

      Case "Start_Velocity_2"

        ' From here on the panel 2 entries index every array with intChoiceAxisNo2, so the two
        ' panels can edit different axes in the same shared arrays.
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
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_rel(intChoiceAxisNo2) = CDbl(Distance2.Text)" & vbNewLine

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
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)" & vbNewLine


      Case "Position2_2"

        txtfrmhelp = ""
        txtfrmhelp = txtfrmhelp & "Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)" & vbNewLine

    End Select
    ' txtfrmhelp is shared state written just above, and the result goes straight into the help
    ' form's text box.
    frmhelpa.TextBox1.Text = txtfrmhelp
  End Sub

  ''' <summary>
  ''' Keeps the first absolute position of panel 1's chosen axis equal to what the box shows,
  ''' accepting only text that IsNumeric approves.
  ''' </summary>
  Private Sub Position1_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position1_1.TextChanged
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If


    ' Any error raised while converting or storing jumps to the message below and leaves the array
    ' entry as it was.
    On Error GoTo Err_Position1_1_Change

    ' While para_flag is 1, edits to the box are not copied into the array.
    If para_flag = 1 Then Exit Sub
    If IsNumeric(Position1_1.Text) = True Then
      Single_axis_move_position_abs1(intChoiceAxisNo1) = CDbl(Position1_1.Text)
    Else
      ' Writing the stored value back raises TextChanged again. That second pass sees numeric text
      ' and stores the same value, so typing "12a" over a stored 5 leaves both box and array at 5.
      Position1_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo1))
    End If
    Exit Sub
Err_Position1_1_Change:
    ' The routine ends after the message; the box keeps the text that caused the error.
    MsgBox("Float Number required ")
  End Sub

  Private Sub Position1_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position1_2.TextChanged
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If


    On Error GoTo Err_Position1_2_Change

    If para_flag = 1 Then Exit Sub
    If IsNumeric(Position1_2.Text) = True Then
      ' This box feeds the second position array, abs2, at panel 1's axis index, while Position1_1
      ' feeds abs1 at the same index.
      Single_axis_move_position_abs2(intChoiceAxisNo1) = CDbl(Position1_2.Text)
    Else
      Position1_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo1))
    End If
    Exit Sub
Err_Position1_2_Change:
    MsgBox("Float Number required ")
  End Sub

  Private Sub Position2_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position2_1.TextChanged
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If


    On Error GoTo Err_Position2_1_Change

    If para_flag = 1 Then Exit Sub
    If IsNumeric(Position2_1.Text) = True Then
      ' Panel 2's boxes use intChoiceAxisNo2, so changing that panel's chosen axis moves these
      ' boxes to a different array slot.
      Single_axis_move_position_abs1(intChoiceAxisNo2) = CDbl(Position2_1.Text)
    Else
      Position2_1.Text = CStr(Single_axis_move_position_abs1(intChoiceAxisNo2))
    End If
    Exit Sub
Err_Position2_1_Change:
    MsgBox("Float Number required ")
  End Sub

  Private Sub Position2_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Position2_2.TextChanged
    If Not DefInstance.IsInitializing Then
      Exit Sub
    End If


    On Error GoTo Err_Position2_2_Change

    If para_flag = 1 Then Exit Sub
    If IsNumeric(Position2_2.Text) = True Then
      ' The same revert-and-re-enter behaviour as Position1_1 applies to each of the four position
      ' boxes.
      Single_axis_move_position_abs2(intChoiceAxisNo2) = CDbl(Position2_2.Text)
    Else
      Position2_2.Text = CStr(Single_axis_move_position_abs2(intChoiceAxisNo2))
    End If
    Exit Sub
Err_Position2_2_Change:
    MsgBox("Float Number required ")
  End Sub

  ''' <summary>
  ''' Single-line guard form, but the same rule as the other handlers: help is shown only while
  ''' IsInitializing is True.
  ''' </summary>
  Private Sub Position1_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub

    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Position1_1")
    End If

  End Sub

  Private Sub Position1_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position1_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub

    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Position1_2")
    End If

  End Sub

  Private Sub Position2_1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_1.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub

    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Position2_1")
    End If

  End Sub

  Private Sub Position2_2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Position2_2.MouseDown
    If Not DefInstance.IsInitializing Then Exit Sub
    If e.Button = Windows.Forms.MouseButtons.Right Then
      frmhelp_txt("Position2_2")
    End If

  End Sub

  ''' <summary>
  ''' The shutdown order matters: repeat flags first, then stop commands, then thread ends, then the
  ''' flags that open the handlers are cleared.
  ''' </summary>
  Private Sub fouraxisoperate54_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed

    ' The repeat loops are ended first, so none takes a stopped axis as done and starts a leg.
    in_move(0) = 0
    in_move(1) = 0
    in_move(2) = 0
    in_move(3) = 0

    ' The four stop commands are issued next, so every axis has been told to slow down before any
    ' worker thread is ended. Each axis slows using its own stored deceleration time.
    PCI_8154.B_8154_sd_stop(intChoiceAxisNo1, Single_axis_move_time_dec(intChoiceAxisNo1))
    ' Each stop is sent to the axis number chosen on its own panel. If two panels chose the same
    ' axis, that axis gets more than one stop.
    PCI_8154.B_8154_sd_stop(intChoiceAxisNo2, Single_axis_move_time_dec(intChoiceAxisNo2))
    PCI_8154.B_8154_sd_stop(intChoiceAxisNo3, Single_axis_move_time_dec(intChoiceAxisNo3))
    PCI_8154.B_8154_sd_stop(intChoiceAxisNo4, Single_axis_move_time_dec(intChoiceAxisNo4))

    ' The worker threads are ended only after every axis has been sent its stop command, so no
    ' axis is left moving without one.
    Thread_0.Abort()
    Thread_1.Abort()
    Thread_2.Abort()
    Thread_3.Abort()

    ' This form-level flag is cleared together with IsInitializing as the form closes.
    bolfouraxisoperate54a = False

    ' With this False, every guard at the top of the mouse and text handlers exits at once, so
    ' late events after closing change no setting.
    DefInstance.IsInitializing = False
  End Sub

#End Region

End Class
