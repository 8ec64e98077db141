' Provides right-click help and diagonal jog buttons for the two-axis motion form, plus a button
' that rescales and recentres the plot scope around the current position. Each help handler passes
' its own control name to frmhelp_txt on a right click, and returns early unless
' DefInstance.IsInitializing is True. The four diagonal buttons share one pattern: MouseDown
' stores a direction code in Jog only while OpMode is 2, and MouseUp sets Jog back to 0 and, when
' JogType is 2, calls B_8158_sd_stop on both chosen axes. Button1 derives zoom values SX and SY
' and offsets SXO and SYO from the typed distances and current coordinates, then turns them into
' scope axis limits and resets the plot state.
Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion58
    Inherits System.Windows.Forms.Form

#Region "XY_Reduce"
    ''' <summary>
    ''' Help text appears only while DefInstance.IsInitializing is True; otherwise the handler
    ''' returns before it checks the button. The string passed to frmhelp_txt matches the region
    ''' name and acts as the help lookup key for this control.
    ''' </summary>
    Private Sub XY_Reduce_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("XY_Reduce")
    End Sub
#End Region

#Region "Y_Move_UP"
    ''' <summary>
    ''' Same pattern as XY_Reduce: it shows help on a right click, and only while the form reports
    ''' that it is initializing.
    ''' </summary>
    Private Sub Y_Move_UP_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Y_Move_UP")
    End Sub
#End Region

#Region "Y_Move_DOWN"
    Private Sub Y_Move_DOWN_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Y_Move_DOWN")
    End Sub
#End Region

#Region "X_Move_UP"
    Private Sub X_Move_UP_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("X_Move_UP")
    End Sub
#End Region

#Region "X_Move_DOWN"
    Private Sub X_Move_DOWN_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("X_Move_DOWN")
    End Sub
#End Region

#Region "XY_Move_Def"
    Private Sub XY_Move_Def_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("XY_Move_Def")
    End Sub
#End Region

#Region "Next_Card"
    ''' <summary>
    ''' This handler is bound through its Handles clause. A left click does nothing here.
    ''' </summary>
    Private Sub Next_Card_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Card")
    End Sub
#End Region

#Region "B_IJog"
    Private Sub B_IJog_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_IJog.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("B_IJog")
    End Sub
#End Region

#Region "B_CJog"
    Private Sub B_CJog_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles B_CJog.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("B_CJog")
    End Sub
#End Region

#Region "O_Mode0"
    Private Sub O_Mode0_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode0.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("O_Mode0")
    End Sub
#End Region

#Region "O_Mode1"
    Private Sub O_Mode1_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("O_Mode1")
    End Sub
#End Region

#Region "O_Mode2"
    Private Sub O_Mode2_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_Mode2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("O_Mode2")
    End Sub
#End Region

#Region "T_Step"
    Private Sub T_Step_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Step.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Step")
    End Sub
#End Region

#Region "T_CmdX"
    Private Sub T_CmdX_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdX.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_CmdX")
    End Sub
#End Region

#Region "T_CmdY"
    Private Sub T_CmdY_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CmdY.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_CmdY")
    End Sub
#End Region

#Region "C_Clear_Command"
    Private Sub C_Clear_Command_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear_Command.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_Clear_Command")
    End Sub
#End Region

#Region "T_CurX"
    Private Sub T_CurX_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurX.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_CurX")
    End Sub
#End Region

#Region "T_CurY"
    Private Sub T_CurY_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_CurY.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_CurY")
    End Sub
#End Region

#Region "C_Clear"
    Private Sub C_Clear_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_Clear.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_Clear")
    End Sub
#End Region

#Region "C_XFYF"
    ''' <summary>
    ''' Releasing the button ends the diagonal jog whatever the mode, because Jog returns to 0. In
    ''' JogType 2, intChoiceAxisNo1 and intChoiceAxisNo2 are each passed to B_8158_sd_stop with 0.1.
    ''' </summary>
    Private Sub C_XFYF_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub

    ''' <summary>
    ''' Jog code 1 is set only in OpMode 2. In other modes a press leaves Jog unchanged, which is 0
    ''' after the last MouseUp. Unlike the help-only handlers, no IsInitializing check guards the
    ''' help call here.
    ''' </summary>
    Private Sub C_XFYF_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYF.MouseDown
        If OpMode = 2 Then Jog = 1 'If the operation mode is Jog Mode, initial parameter Jog to  "1". 
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_XFYF")
    End Sub
#End Region

#Region "C_XBYF"
    ''' <summary>
    ''' This is identical to C_XFYF_MouseUp. All four diagonal buttons repeat this release logic, so
    ''' any change to the stop behaviour has to be made in each of them.
    ''' </summary>
    Private Sub C_XBYF_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub

    ''' <summary>
    ''' This button uses Jog code 2. The four diagonal buttons use codes 1 to 4 in the order XFYF,
    ''' XBYF, XBYB, XFYB.
    ''' </summary>
    Private Sub C_XBYF_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYF.MouseDown
        If OpMode = 2 Then Jog = 2 'If the operation mode is Jog Mode, initial parameter Jog to  "2". 
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_XBYF")
    End Sub
#End Region

#Region "C_XBYB"
    Private Sub C_XBYB_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub

    ''' <summary>
    ''' Code 3 is the diagonal opposite of code 1, with both axes reversed.
    ''' </summary>
    Private Sub C_XBYB_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XBYB.MouseDown
        If OpMode = 2 Then Jog = 3 'If the operation mode is Jog Mode, initial parameter Jog to  "3". 
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_XBYB")
    End Sub
#End Region

#Region "C_XFYB"
    Private Sub C_XFYB_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseUp
        Jog = 0
        If JogType = 2 Then
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo1, 0.1)
            PCI_8158.B_8158_sd_stop(intChoiceAxisNo2, 0.1)
        End If
    End Sub

    ''' <summary>
    ''' Code 4 completes the set. A new direction needs its own code and a matching MouseUp handler.
    ''' </summary>
    Private Sub C_XFYB_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles C_XFYB.MouseDown
        If OpMode = 2 Then Jog = 4 'If the operation mode is Jog Mode, initial parameter Jog to  "4". 
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then frmhelp_txt("C_XFYB")
    End Sub
#End Region

    ''' <summary>
    ''' Fits the scope to the move. Each axis zoom grows with |Distance + Cur| in thousands, and
    ''' each offset places the current coordinate within the view. Text that CDbl cannot parse
    ''' throws out of this handler, since there is no Catch, after Finally has cleared bolInRWData.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This flag stays True while the plot is rescaled. The Finally block resets it, even when
        ' a distance too large for CInt (1E+20, say) throws.
        bolInRWData = True
        Try

        ' Index 0 of cbo_Operation_Mode selects absolute mode, which uses the larger scale
        ' factor.
        If cbo_Operation_Mode.SelectedIndex = 0 Then 'Absolute Mode
            '//////X Scaling
            If CInt(4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) >= 100 Then
                ' The test rounds with CInt, so a raw value of 99.6 already counts as 100 and is
                ' clamped.
                SX.Value = 100
            ElseIf CInt(4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) <= 1 Then
                ' Any raw value below 1.5 rounds to at most 1, so SX never drops under 1. The
                ' offset divisions by SX.Value further down depend on this.
                SX.Value = 1
            Else
                ' Inside the range the unrounded double is stored. Worked example: Distance1 1500
                ' and T_CurX 500 give |2000|/1000 = 2, then 4*2+1 = 9, so SX becomes 9.
                SX.Value = (4 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1)
            End If

            '//////Y Scaling
            If CInt(4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) >= 100 Then
                ' Y uses the same formula with Distance2 and T_CurY, clamped the same way.
                SY.Value = 100
            ElseIf CInt(4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (4 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1)
            End If
        Else
            '//////X Scaling
            If CInt(2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) >= 100 Then
                ' The non-absolute branch halves the growth rate. The same 1500 and 500 give 2*2+1
                ' = 5.
                SX.Value = 100
            ElseIf CInt(2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1) <= 1 Then
                SX.Value = 1
            Else
                SX.Value = (2 * (Math.Abs((CDbl(Distance1.Text) + CDbl(T_CurX.Text)) / 1000)) + 1)
            End If

            '//////Y Scaling
            If CInt(2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) >= 100 Then
                SY.Value = 100
            ElseIf CInt(2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1) <= 1 Then
                SY.Value = 1
            Else
                SY.Value = (2 * (Math.Abs((CDbl(Distance2.Text) + CDbl(T_CurY.Text)) / 1000)) + 1)
            End If
        End If

        '//////X Lock
        If Lock1.Checked Then
            ' With Lock1 checked, both axes share the mean zoom: SX 9 and SY 5 become 7 each. SX
            ' must be updated before SY copies it.
            SX.Value = (SX.Value + SY.Value) / 2
            SY.Value = SX.Value
        End If

        '//////X/Y Offset
        If (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50) >= 100 Then
            ' A current coordinate of 0 puts the offset at 50. It moves 50 for every SX thousand
            ' units of position. Worked example: T_CurX 500 with SX 9 gives 0.5/9*50+50, about
            ' 52.8. Results outside 0 to 100 are clamped.
            SXO.Value = 100
        ElseIf (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50) <= 0 Then
            SXO.Value = 0
        Else
            SXO.Value = (CDbl(T_CurX.Text) / 1000 / SX.Value * 50 + 50)
        End If
        ' The Y offset mirrors X but divides by SY.Value.
        If (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50) >= 100 Then
            SYO.Value = 100
        ElseIf (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50) <= 0 Then
            SYO.Value = 0
        Else
            SYO.Value = (CDbl(T_CurY.Text) / 1000 / SY.Value * 50 + 50)
        End If

        '//////X Offset Lock
        If Lock2.Checked Then
            ' Lock2 averages the two offsets in the same way that Lock1 averages the zooms.
            SXO.Value = (SXO.Value + SYO.Value) / 2
            SYO.Value = SXO.Value
        End If

        ' XRatio is the share of the SXO range that lies above its current value. With SXO at half
        ' its Maximum, XRatio is 0.5.
        XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
        YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
        ' Maximum minus Minimum always equals 2*SX, so the zoom sets the window width and the
        ' ratio only slides the window. With SX 9 and XRatio 0.5, the X axis spans -9 to 9.
        Scope.XAxis.Maximum = 2 * SX.Value * (1 - XRatio)
        Scope.XAxis.Minimum = -2 * SX.Value * (XRatio)
        Scope.YAxis.Maximum = 2 * SY.Value * (1 - YRatio)
        Scope.YAxis.Minimum = -2 * SY.Value * (YRatio)
        System.Threading.Thread.Sleep(50)
        ' Old traces are cleared only after the new limits are in place, with a 50 ms pause before
        ' and after the clear.
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)
        ' RunPPdataCount and bolcenter are reset only when every step above succeeds. An exception
        ' anywhere earlier skips both, leaving their previous values.
        RunPPdataCount = 0 'Initialize the run_PP data counter
        bolcenter = True
        Finally
        bolInRWData = False
        End Try
    End Sub
End Class
