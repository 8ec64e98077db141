' Gives each control of the two-axis motion form a right-click help lookup, runs diagonal jogs
' through the shared Jog code, and recenters the Scope plot on the current position. The help
' handlers pass their own control name to frmhelp_txt and act only while
' DefInstance.IsInitializing is True. The four diagonal buttons write a code into Jog on press and
' clear it on release, stopping both chosen axes when JogType is 2. Button1_Click derives scales
' and offsets from the distance and position text boxes, turns them into Scope axis limits, then
' clears the plot and resets RunPPdataCount.
Imports System.Threading

Partial Friend Class TwoDMotion02
    Inherits System.Windows.Forms.Form

    Public WithEvents O_Mode1 As System.Windows.Forms.RadioButton
    Public WithEvents O_Mode0 As System.Windows.Forms.RadioButton
    Public WithEvents O_Mode2 As System.Windows.Forms.RadioButton
    Public WithEvents T_CmdY As System.Windows.Forms.TextBox
    Public WithEvents T_CmdX As System.Windows.Forms.TextBox

#Region "Declare variable"

    '24jan2007
    Dim XRatio As Object, YRatio As Double

#End Region

    ''' <summary>
    ''' Each help handler below returns at once unless DefInstance.IsInitializing is True, and
    ''' reacts only to the right button, using its control's name as the help key. This one and the
    ''' five after it carry no Handles clause, so they fire only if attached with AddHandler.
    ''' </summary>
    Private Sub XY_Reduce_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("XY_Reduce")
        End If
    End Sub
    Private Sub Y_Move_UP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Y_Move_UP")
        End If
    End Sub
    Private Sub Y_Move_DOWN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Y_Move_DOWN")
        End If
    End Sub
    Private Sub X_Move_UP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("X_Move_UP")
        End If
    End Sub
    Private Sub X_Move_DOWN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("X_Move_DOWN")
        End If
    End Sub
    Private Sub XY_Move_Def_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("XY_Move_Def")
        End If
    End Sub
    Private Sub Next_Card_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
    End Sub
    Private Sub B_IJog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_IJog.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("B_IJog")
        End If
    End Sub
    Private Sub B_CJog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_CJog.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("B_CJog")
        End If
    End Sub
    Private Sub O_Mode0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_Mode0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode0")
        End If
    End Sub
    Private Sub O_Mode1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_Mode1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode1")
        End If
    End Sub
    Private Sub O_Mode2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_Mode2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode2")
        End If
    End Sub
    Private Sub T_Step_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_Step.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Step")
        End If
    End Sub
    Private Sub T_CmdX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_CmdX.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CmdX")
        End If
    End Sub
    Private Sub T_CmdY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_CmdY.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CmdY")
        End If
    End Sub
    Private Sub C_Clear_Command_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_Clear_Command.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_Clear_Command")
        End If
    End Sub
    Private Sub T_CurX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_CurX.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CurX")
        End If
    End Sub
    Private Sub T_CurY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_CurY.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CurY")
        End If
    End Sub
    Private Sub C_Clear_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_Clear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_Clear")
        End If
    End Sub
    ''' <summary>
    ''' Releasing any diagonal button clears Jog to 0 whatever OpMode is. Only when JogType is 2 are
    ''' both selected axes, intChoiceAxisNo1 and intChoiceAxisNo2, stopped through B_8102_sd_stop
    ''' with 0.1; for other JogType values clearing Jog is the whole release action.
    ''' </summary>
    Private Sub C_XFYF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            B_8102_sd_stop(intChoiceAxisNo1, 0.1)
            B_8102_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the C_XFYF release, so a change to the stop rule must be made in all four
    ''' release handlers.
    ''' </summary>
    Private Sub C_XBYF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            B_8102_sd_stop(intChoiceAxisNo1, 0.1)
            B_8102_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub
    Private Sub C_XBYB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            B_8102_sd_stop(intChoiceAxisNo1, 0.1)
            B_8102_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub
    Private Sub C_XFYB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            B_8102_sd_stop(intChoiceAxisNo1, 0.1)
            B_8102_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub

    ''' <summary>
    ''' Pressing sets the jog code only in OpMode 2: 1 here, 2 for C_XBYF, 3 for C_XBYB, 4 for
    ''' C_XFYB. The code is set before the button test, so a right-click in OpMode 2 both sets Jog
    ''' and opens help, and unlike the handlers above no IsInitializing check applies.
    ''' </summary>
    Private Sub C_XFYF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseDown
        If OpMode = 2 Then Jog = 1
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XFYF")
        End If
    End Sub
    Private Sub C_XBYF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseDown
        If OpMode = 2 Then Jog = 2
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XBYF")
        End If
    End Sub
    Private Sub C_XBYB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseDown
        If OpMode = 2 Then Jog = 3
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XBYB")
        End If
    End Sub
    Private Sub C_XFYB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseDown
        If OpMode = 2 Then Jog = 4
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XFYB")
        End If
    End Sub
    ''' <summary>
    ''' Rescales and recenters the Scope on the current position: scales SX and SY come from
    ''' distance plus current position, offsets SXO and SYO from position over scale, and each
    ''' offset decides where zero sits inside its axis range. bolInRWData stays True for the whole
    ''' update.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '暫解決20070312,this one is not work on some pc
        bolInRWData = True
        Try
        ' A distance too large for CInt (1E+20, say) throws here; the Finally block still sets
        ' bolInRWData back to False.
        If cbo_Operation_Mode.SelectedIndex = 0 Then
            ' Mode index 0 gives four scale steps per 1000 units of distance plus position, other
            ' modes two, each plus 1 and held to 1..100. Example: Distance1 5000 and T_CurX 0 give
            ' 5*4+1 = 21 here; a sum of 30000 gives 121, clamped to 100. The CInt tests only pick
            ' the branch, and the in-range branch assigns the unrounded Double. An empty or
            ' non-numeric text box makes CDbl throw before any scale is set.
            If CInt(Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 4.0 + 1.0) >= 100 Then
                SX.Value = 100

            ElseIf CInt(Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 4.0 + 1.0) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 4.0 + 1.0
            End If

            ' Y uses the same rule from Distance2 and T_CurY, so the two scales can differ unless
            ' Lock1 is checked.
            If CInt(Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 4.0 + 1.0) >= 100 Then
                SY.Value = 100
            ElseIf CInt(Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 4.0 + 1.0) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 4.0 + 1.0
            End If

        Else
            ' Same formula with a factor of 2 instead of 4, so equal inputs give about half the
            ' mode 0 scale; the example sum of 5000 gives 11.
            If CInt(Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 2.0 + 1) >= 100 Then
                SX.Value = 100

            ElseIf CInt(Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 2.0 + 1) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000.0) * 2.0 + 1
            End If

            If CInt(Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 2.0 + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt(Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 2.0 + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000.0) * 2.0 + 1
            End If

        End If


        ' Lock1 averages the scales before the offsets below use them. The average is rounded to
        ' the Integer scroll value. Example: SX 41 and SY 20 give 30.5, stored as 30.
        If Lock1.Checked = True Then
            SX.Value = (SX.Value + SY.Value) / 2
            SY.Value = SX.Value
        End If
        ' The offset puts the current position, in thousands, on a 0..100 scale where 50 means
        ' centered: position/1000/scale*50+50, clamped. Example: T_CurX 10000 with SX 21 gives
        ' 10/21*50+50, about 73.8, stored as 74. A position beyond one scale from zero, such as
        ' T_CurX 30000 with SX 21, gives 121 and clamps to 100.
        If CDbl(T_CurX.Text) / 1000 / CDbl(SX.Value) * 50.0 + 50.0 >= 100.0 Then
            SXO.Value = 100
        ElseIf CDbl(T_CurX.Text) / 1000 / CDbl(SX.Value) * 50.0 + 50.0 <= 0.0 Then
            SXO.Value = 0
        Else
            SXO.Value = CDbl(T_CurX.Text) / 1000 / CDbl(SX.Value) * 50.0 + 50.0
        End If

        If CDbl(T_CurY.Text) / 1000 / CDbl(SY.Value) * 50.0 + 50.0 >= 100.0 Then
            SYO.Value = 100
        ElseIf CDbl(T_CurY.Text) / 1000 / CDbl(SY.Value) * 50.0 + 50.0 <= 0.0 Then
            SYO.Value = 0
        Else
            SYO.Value = CDbl(T_CurY.Text) / 1000 / CDbl(SY.Value) * 50.0 + 50.0
        End If

        ' Lock2 averages the two offsets the same way Lock1 averages the scales, so both axes then
        ' share one offset.
        If Lock2.Checked = True Then
            SXO.Value = (SXO.Value + SYO.Value) / 2
            SYO.Value = SXO.Value
        End If
        ' Each ratio is the share of the offset range above the offset; with a Maximum of 100, an
        ' offset of 74 gives 0.26 and an offset of 50 gives 0.5.
        XRatio = CDbl(SXO.Maximum - SXO.Value) / CDbl(SXO.Maximum)
        YRatio = CDbl(SYO.Maximum - SYO.Value) / CDbl(SYO.Maximum)

        ' Each axis always spans 2 times its scale, split by the ratio: the maximum takes 1 -
        ' ratio of it above zero and the minimum the rest below. Continuing the example with a
        ' Maximum of 100, SX 21 and ratio 0.26 give -10.92 to 31.08, a window of about 21 either
        ' side of position 10; offset 50 gives a symmetric -SX to +SX.
        Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
        Scope.XAxis.Minimum = (-2L * SX.Value) * (XRatio)
        Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
        Scope.YAxis.Minimum = (-2L * SY.Value) * (YRatio)

        ' The UI thread blocks 50 ms on each side of ClearPlots, so the click takes at least 100
        ' ms before bolInRWData is lowered.
        Thread.Sleep(50)
        Scope.ClearPlots()
        Thread.Sleep(50)
        ' RunPPdataCount is reset to 0 together with the emptied plot, and bolcenter is set True;
        ' nothing in this file clears it again.
        RunPPdataCount = 0  '24jan2007
        bolcenter = True
        Finally
        bolInRWData = False
        End Try

    End Sub
End Class
