' Handles this motion form's diagonal jog buttons, right-click help and plot rescaling. Most
' mouse-down handlers send a right-click to frmhelp_txt, using the control's name as the help key.
' The four diagonal buttons share the Jog field. Pressing one sets a direction code from 1 to 4
' when OpMode is 2. Releasing it sets Jog back to 0 and, when JogType is 2, stops both selected
' axes. Button1_Click reads the distances and current positions, derives the span values SX and SY
' and the offset values SXO and SYO, sets the Scope axis limits from them, and then clears the
' plots.
Partial Friend Class TwoDMotion54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a right-click does anything: it passes this control's key to frmhelp_txt. The guard
    ''' returns whenever DefInstance.IsInitializing is False, so help opens only while that flag is
    ''' True. Every handler down to C_Clear_MouseDown repeats this pattern with its own key.
    ''' </summary>
    Private Sub XY_Reduce_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("XY_Reduce")
        End If
    End Sub

    Private Sub Y_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("Y_Move_UP")
        End If
    End Sub

    Private Sub Y_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("Y_Move_DOWN")
        End If
    End Sub

    Private Sub X_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("X_Move_UP")
        End If
    End Sub

    Private Sub X_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("X_Move_DOWN")
        End If
    End Sub

    Private Sub XY_Move_Def_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("XY_Move_Def")
        End If
    End Sub

    Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("Next_Card")
        End If
    End Sub

    Private Sub B_IJog_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_IJog.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("B_IJog")
        End If
    End Sub

    Private Sub B_CJog_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_CJog.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("B_CJog")
        End If
    End Sub

    Private Sub O_Mode0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode0.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("O_Mode0")
        End If
    End Sub

    Private Sub O_Mode1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode1.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("O_Mode1")
        End If
    End Sub

    Private Sub O_Mode2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode2.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("O_Mode2")
        End If

    End Sub

    Private Sub T_Step_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Step.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("T_Step")
        End If

    End Sub

    Private Sub T_CmdX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdX.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("T_CmdX")
        End If

    End Sub

    Private Sub T_CmdY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdY.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("T_CmdY")
        End If
    End Sub

    Private Sub C_Clear_Command_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear_Command.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_Clear_Command")
        End If
    End Sub

    Private Sub T_CurX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurX.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("T_CurX")
        End If
    End Sub

    Private Sub T_CurY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurY.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("T_CurY")
        End If

    End Sub
    Private Sub C_Clear_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear.MouseDown
        If DefInstance.IsInitializing = False Then Exit Sub
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_Clear")
        End If

    End Sub

    ''' <summary>
    ''' Release always sets Jog back to 0, whatever OpMode was at press time. Both axes get a stop
    ''' call with 0.1 only when JogType is 2. The other three diagonal MouseUp handlers do the same.
    ''' </summary>
    Private Sub C_XFYF_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            Call B_8154_sd_stop(intChoiceAxisNo1, 0.1)
            Call B_8154_sd_stop(intChoiceAxisNo2, 0.1)
        End If

    End Sub

    Private Sub C_XBYF_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            Call B_8154_sd_stop(intChoiceAxisNo1, 0.1)
            Call B_8154_sd_stop(intChoiceAxisNo2, 0.1)
        End If

    End Sub

    Private Sub C_XBYB_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            Call B_8154_sd_stop(intChoiceAxisNo1, 0.1)
            Call B_8154_sd_stop(intChoiceAxisNo2, 0.1)
        End If

    End Sub

    Private Sub C_XFYB_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            Call B_8154_sd_stop(intChoiceAxisNo1, 0.1)
            Call B_8154_sd_stop(intChoiceAxisNo2, 0.1)
        End If

    End Sub

    ''' <summary>
    ''' Direction codes are XFYF 1, XBYF 2, XBYB 3 and XFYB 4, set only when OpMode is 2. Unlike the
    ''' plain help handlers, these have no IsInitializing guard, so a right-click always requests
    ''' help. When OpMode is 2, a right-click also sets the jog code.
    ''' </summary>
    Private Sub C_XFYF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseDown
        If OpMode = 2 Then
            Jog = 1
        End If
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_XFYF")
        End If


    End Sub

    Private Sub C_XBYF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseDown
        If OpMode = 2 Then
            Jog = 2
        End If
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_XBYF")
        End If

    End Sub

    Private Sub C_XBYB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseDown
        If OpMode = 2 Then
            Jog = 3
        End If
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_XBYB")
        End If

    End Sub

    Private Sub C_XFYB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseDown
        If OpMode = 2 Then
            Jog = 4
        End If
        If (eventArgs.Button = System.Windows.Forms.MouseButtons.Right) Then
            Call Me.frmhelp_txt("C_XFYB")
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' bolInRWData stays True for the whole rescale and is cleared at the end, also when a
        ' conversion below throws.
        bolInRWData = True
        Try
        If cbo_Operation_Mode.SelectedIndex = 0 Then
            ' Mode 0 sizes each axis span as 4 per thousand units of (distance + current
            ' position), other modes as 2, plus 1, clamped to 1..100. Example: Distance1 2000 and
            ' T_CurX 3000 give 4*5+1 = 21 in mode 0 and 11 otherwise.
            If CInt(4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) >= 100 Then
                SX.Value = 100
            ElseIf CInt(4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) <= 1 Then
                SX.Value = 1
            Else
                ' The bounds checks compare the CInt-rounded value, but this branch assigns the
                ' unrounded one. The lower clamp applies when the value rounds to 1. Because 4*x+1
                ' is never below 1, that happens only for |Distance1 + T_CurX| under 125 in mode
                ' 0. The same limit is 250 in the factor-2 branch below.
                SX.Value = (4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1)
            End If

            If CInt(4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt(4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1)
            End If
        Else
            If CInt(2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) >= 100 Then
                SX.Value = 100
            ElseIf CInt(2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = (2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1)
            End If

            If CInt(2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt(2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1)
            End If
        End If

        '=======Lock1=======
        If Lock1.Checked = True Then
            ' Lock1 gives both axes the mean span. For example, SX 21 and SY 11 both become 16.
            ' Both inputs are already clamped to at least 1, so the result stays at least 1. That
            ' keeps the later divisions by SX.Value and SY.Value away from zero.
            SX.Value = (SX.Value + SY.Value) / 2
            SY.Value = SX.Value
        End If
        ' The offset maps the current position, in thousandths, onto a 0..100 scale, with 50
        ' meaning a position of zero. Example: T_CurX 3000 with SX 21 gives 3/21*50+50 ≈ 57.14. A
        ' position farther than SX thousandths from zero pushes the result past either end, and it
        ' is clamped.
        If (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50) >= 100 Then
            SXO.Value = 100
        ElseIf (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50) <= 0 Then
            SXO.Value = 0
        Else
            SXO.Value = (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50)
        End If

        If (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50) >= 100 Then
            SYO.Value = 100
        ElseIf (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50) <= 0 Then
            SYO.Value = 0
        Else
            SYO.Value = (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50)
        End If
        '=======Lock2=======
        If Lock2.Checked = True Then
            ' Lock2 applies the same averaging to the offsets, so both axes share one offset
            ' value.
            SXO.Value = (SXO.Value + SYO.Value) / 2
            SYO.Value = SXO.Value
        End If


        ' The ratio is the fraction of the span that sits below zero, so Maximum - Minimum is
        ' always 2*SX.Value. With Maximum 100 and the example above, XRatio ≈ 0.4286, Maximum ≈ 24
        ' and Minimum ≈ -18. The midpoint is then 3, which is T_CurX/1000. So whenever the offset
        ' is not clamped, the axis is centered on the current position.
        XRatio = (SXO.Maximum - (SXO.Value)) / SXO.Maximum
        YRatio = (SYO.Maximum - (SYO.Value)) / SYO.Maximum
        Scope.XAxis.Maximum = 2 * SX.Value * (1 - XRatio)
        Scope.XAxis.Minimum = -2 * SX.Value * (XRatio)
        Scope.YAxis.Maximum = 2 * SY.Value * (1 - YRatio)
        Scope.YAxis.Minimum = -2 * SY.Value * (YRatio)
        ' Each pause blocks the UI thread for 50 ms, so the click takes at least 100 ms around
        ' ClearPlots.
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)
        ' The counter is reset together with the emptied plots, and bolcenter is raised to mark
        ' that a rescale has finished. Neither runs if a CDbl conversion above throws, because the
        ' Try has no Catch. The exception propagates after the Finally clears bolInRWData.
        RunPPdataCount = 0
        bolcenter = True
        Finally
        bolInRWData = False
        End Try
    End Sub

End Class
