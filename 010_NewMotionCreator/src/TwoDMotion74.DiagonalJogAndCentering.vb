' Gives the form's controls right-click help, runs the diagonal jog buttons and rescales the
' scope. Each plain MouseDown handler passes its own control name to frmhelp_txt. The four
' diagonal buttons also write a code into the shared Jog field when pressed and clear it when
' released, stopping both chosen axes through PCI_8174 when JogType is 2. Button1_Click turns the
' distance and current-position text boxes into scales on SX and SY and offsets on SXO and SYO,
' then sets the Scope axis ranges from them. While it runs it holds bolInRWData True, and on
' success it clears the plots, zeroes RunPPdataCount and sets bolcenter.
Partial Friend Class TwoDMotion74
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Like every help handler down to C_Clear_MouseDown, this acts only on the ElseIf branch,
	''' which is reached when TwoDMotion74.DefInstance.IsInitializing is True and the right button
	''' is down; it then asks frmhelp_txt for the entry keyed by the control's own name.
	''' </summary>
	Private Sub XY_Enlargement_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("XY_Enlargement")
        End If
	End Sub
	
	Private Sub XY_Reduce_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("XY_Reduce")
        End If
	End Sub
	
	Private Sub Y_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Y_Move_UP")
        End If
	End Sub
	
	Private Sub Y_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Y_Move_DOWN")
        End If
	End Sub
	
	Private Sub X_Move_UP_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("X_Move_UP")
        End If
	End Sub
	
	Private Sub X_Move_DOWN_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("X_Move_DOWN")
        End If
	End Sub
	
	Private Sub XY_Move_Def_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("XY_Move_Def")
        End If
	End Sub
	
	Private Sub Next_Card_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("Next_Card")
        End If
	End Sub
	
	Private Sub B_IJog_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_IJog.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("B_IJog")
        End If
	End Sub
	
	
	Private Sub B_CJog_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_CJog.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("B_CJog")
        End If
	End Sub
	
	Private Sub O_Mode0_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode0.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode0")
        End If
	End Sub
	
	Private Sub O_Mode1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode1.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode1")
        End If
	End Sub
	
	Private Sub O_Mode2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode2.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("O_Mode2")
        End If
	End Sub
	
	Private Sub T_Step_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Step.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_Step")
        End If
	End Sub
	
	Private Sub T_CmdX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdX.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CmdX")
        End If
	End Sub
	
	Private Sub T_CmdY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdY.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CmdY")
        End If
	End Sub
	
	Private Sub C_Clear_Command_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear_Command.MouseDown
		If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_Clear_Command")
        End If
	End Sub

    Private Sub T_CurX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurX.MouseDown
        If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CurX")
        End If
    End Sub


    Private Sub T_CurY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurY.MouseDown
        If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("T_CurY")
        End If
    End Sub

    Private Sub C_Clear_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear.MouseDown
        If Not TwoDMotion74.DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_Clear")
        End If
    End Sub


    Private Sub C_XFYF_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseUp
        ' Release zeroes Jog whatever OpMode is, undoing the code the matching MouseDown wrote.
        Jog = 0
        If JogType = 2 Then
            ' Axes are stopped here only when JogType is 2. Both intChoiceAxisNo1 and
            ' intChoiceAxisNo2 get the same call with 0.1 as the second argument, so the diagonal
            ' move ends on both axes together. For any other JogType, clearing Jog is all the
            ' release does.
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo2, 0.1)

        End If
    End Sub

    ''' <summary>
    ''' Same release steps as C_XFYF_MouseUp; the four release handlers differ only in the button
    ''' they hook.
    ''' </summary>
    Private Sub C_XBYF_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo2, 0.1)

        End If

    End Sub

    Private Sub C_XBYB_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo2, 0.1)

        End If
    End Sub

    Private Sub C_XFYB_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8174.B_8174_sd_stop(intChoiceAxisNo2, 0.1)

        End If
    End Sub

    Private Sub C_XFYF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseDown
        ' The press codes are 1 for C_XFYF, 2 for C_XBYF, 3 for C_XBYB and 4 for C_XFYB. They are
        ' written only when OpMode is 2; in any other mode Jog keeps its value.
        If OpMode = 2 Then Jog = 1

        ' This test is separate from the jog one, so a right press in OpMode 2 both sets Jog and
        ' opens help.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XFYF")
        End If

    End Sub

    Private Sub C_XBYF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseDown
        If OpMode = 2 Then Jog = 2

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XBYF")
        End If
    End Sub

    Private Sub C_XBYB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseDown
        If OpMode = 2 Then Jog = 3

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XBYB")
        End If
    End Sub

    Private Sub C_XFYB_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseDown
        If OpMode = 2 Then Jog = 4

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            frmhelp_txt("C_XFYB")
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' bolInRWData stays True for the whole rescale. A distance too large for CInt (1E+20, say)
        ' throws, and the Finally block resets the flag on that path too.
        bolInRWData = True
        Try

        ' Mode index 0 uses a factor of 4 per thousand units and any other index uses 2, so the
        ' same distance gives about twice the scale in mode 0.
        If cbo_Operation_Mode.SelectedIndex = 0 Then
            ' Scale is factor × |distance + current| / 1000 + 1, clamped to 1..100, and Abs makes
            ' the sign irrelevant. Example in mode 0: Distance1 5000 and T_CurX 2000 give 4 × 7 +
            ' 1 = 29. Distance1 30000 and T_CurX 0 give 121, so SX is set to 100.
            If CInt((4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1) >= 100 Then
                SX.Value = 100
            ElseIf CInt((4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = (4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1
            End If

            If CInt((4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt((4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1
            End If
        Else
            ' Same formula with factor 2: Distance1 5000 and T_CurX 2000 give 2 × 7 + 1 = 15 here.
            If CInt((2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1) >= 100 Then
                SX.Value = 100
            ElseIf CInt((2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = (2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000))) + 1
            End If

            If CInt((2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt((2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000))) + 1
            End If

        End If

        ' The scales are averaged before the offsets below use them. Assigning the average to
        ' Value rounds it to a whole number.
        If (Lock1.Checked = True) Then
            ' Example: SX 29 and SY 10 average to 19.5, stored as 20, which is then copied to SY
            ' so both axes share one scale.
            SX.Value = (SX.Value + SY.Value) / 2
            SY.Value = SX.Value
        End If

        '白橫軸定位
        If ((CDbl(T_CurX.Text) / 1000) / SX.Value * 50 + 50) >= 100 Then
            SXO.Value = 100
        ElseIf ((CDbl(T_CurX.Text) / 1000) / SX.Value * 50 + 50) <= 0 Then
            SXO.Value = 0
        Else
            ' Offset is current / 1000 / scale × 50 + 50, clamped to 0..100, so position zero maps
            ' to 50. SX is at least 1 here, so the division never meets zero. Example: T_CurX 2000
            ' with SX 29 gives 2 / 29 × 50 + 50 ≈ 53.4, stored as 53. T_CurX -2000 gives about
            ' 46.6, stored as 47.
            SXO.Value = (CDbl(T_CurX.Text) / 1000) / SX.Value * 50 + 50
        End If
        '白縱軸定位
        If ((CDbl(T_CurY.Text) / 1000) / SY.Value * 50 + 50) >= 100 Then
            SYO.Value = 100
        ElseIf ((CDbl(T_CurY.Text) / 1000) / SY.Value * 50 + 50) <= 0 Then
            SYO.Value = 0
        Else
            ' Same mapping for Y, using SY as the divisor.
            SYO.Value = (CDbl(T_CurY.Text) / 1000) / SY.Value * 50 + 50
        End If

        ' Like Lock1, this averages the two offsets and copies the result to SYO, rounded on
        ' assignment.
        If (Lock2.Checked = True) Then
            SXO.Value = (SXO.Value + SYO.Value) / 2
            SYO.Value = SXO.Value
        End If


        '橫軸
        XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum

        ' XRatio is the share of SXO's range above its value. The axis runs from -2 × SX × XRatio
        ' to 2 × SX × (1 - XRatio), so its span is always 2 × SX and the offset only slides the
        ' window. Example, if SXO.Maximum is 100: SX 29 and SXO 53 give XRatio 0.47 and a range of
        ' -27.26 to 30.74, a span of 58.
        Scope.XAxis.Maximum = ((2L * SX.Value)) * (1 - XRatio)
        Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
        '縱軸
        YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
        ' Y uses the same construction with SY and SYO; SYO at half its Maximum gives a range
        ' symmetric about zero.
        Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
        Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio

        ' Each Sleep blocks the UI thread for 50 ms, so the two add about 100 ms to every click.
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()


        System.Threading.Thread.Sleep(50)
        ' Zeroing the count right after ClearPlots leaves an empty plot paired with an empty
        ' count.
        RunPPdataCount = 0

        ' This line is reached only if nothing above threw, so a failed rescale leaves bolcenter
        ' as it was.
        bolcenter = True
        ' The flag is cleared after the axes, plot and counters are reset, or when the rescale throws.
        Finally
        bolInRWData = False
        End Try
    End Sub

End Class
