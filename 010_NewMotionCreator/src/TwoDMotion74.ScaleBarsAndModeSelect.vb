' Handles mouse and scroll input on the two-axis motion form. Right-clicks on jog, home, save,
' close and option controls pass that control's name to frmhelp_txt. Four scroll bars set the
' scope's X and Y range and offset, and the operation-mode list relabels the position inputs. The
' mouse and mode handlers do nothing unless the default instance's IsInitializing is True. The
' scroll handlers share XRatio and YRatio, so an offset set on one bar is kept and reused when
' another bar redraws, and every rescale clears the plots, resets RunPPdataCount and sets
' bolcenter.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class TwoDMotion74
    Inherits System.Windows.Forms.Form
    '*** 利用MouseDown事件来增加滑鼠右键功能 *** Su May 13 04:13:49 CST 2001 ***

    Private Sub T_JogSVel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogSVel.MouseDown
        ' Returns at once while the default instance's IsInitializing is False. The same guard
        ' opens each mouse handler and the mode handler below, but not the four scroll handlers.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the right button is handled, so left and middle clicks do nothing here.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            ' The control's own name is the only argument, so this literal is all that tells
            ' frmhelp_txt which control was clicked.
            Call frmhelp_txt("T_JogSVel")

        End If
    End Sub

    Private Sub T_JogMVel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogMVel.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("T_JogMVel")

        End If
    End Sub

    Private Sub T_JogTacc_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogTacc.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("T_JogTacc")

        End If
    End Sub

    Private Sub T_JogMax_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("T_JogMax")

        End If
    End Sub

    ' 清除绘图区
    Private Sub btnClearPlots_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClearPlots.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("btnClearPlots")

        End If
    End Sub

    Private Sub T_CardNo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("T_CardNo")

        End If
    End Sub

    Private Sub O_HX_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_HX.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("O_HX")

        End If
    End Sub

    Private Sub O_HY_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_HY.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("O_HY")

        End If
    End Sub

    Private Sub Home_Forward_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Home_Forward.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Home_Forward")

        End If
    End Sub

    Private Sub Home_Backward_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Home_Backward.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Home_Backward")

        End If
    End Sub

    Private Sub Save_Config_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Save_Config.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Save_Config")

        End If
    End Sub

    Private Sub Close_Renamed_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Close_Renamed.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Call frmhelp_txt("Close_Renamed")

        End If
    End Sub

    ''' <summary>
    ''' RunSX stays True until the handler ends, so a Scroll event that reaches SX_Scroll in the
    ''' meantime returns at once instead of rescaling twice.
    ''' </summary>
    Private Sub SX_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SX.Scroll
        If RunSX Then Exit Sub
        RunSX = True

        ' bolInRWData stays True through the whole rescale, including both 50 ms pauses, and is
        ' cleared only after the counters below are reset.
        bolInRWData = True

        ' With Lock1 checked, the Y range bar follows the X range bar and Y reuses X's offset
        ' ratio, so both axes get the same span and the same share below zero.
        If Lock1.Checked Then
            SY.Value = SX.Value
            YRatio = XRatio
            Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
            Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
        End If
        ' The axis spans 2 * SX.Value, and XRatio of that span lies below zero. SX.Value 500 with
        ' XRatio 0.5 gives -500..500, and with XRatio 0.25 it gives -250..750.
        Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
        Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
        ' The scope is cleared between two 50 ms pauses on the UI thread, so each scroll step
        ' blocks the form for at least 100 ms.
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)

        ' RunPPdataCount restarts at zero and bolcenter is set after every rescale, whichever bar
        ' moved.
        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSX = False

    End Sub

    ''' <summary>
    ''' Mirror of SX_Scroll for the Y range bar; here Lock1 makes X copy Y's value and ratio
    ''' instead.
    ''' </summary>
    Private Sub SY_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SY.Scroll
        If RunSY Then Exit Sub
        RunSY = True

        bolInRWData = True

        If Lock1.Checked Then
            SX.Value = SY.Value
            XRatio = YRatio
            Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
            Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
        End If
        Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
        Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)

        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSY = False

    End Sub

    ''' <summary>
    ''' The offset bar moves the X origin by setting XRatio, while the span still comes from SX.
    ''' </summary>
    Private Sub SXO_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SXO.Scroll
        If RunSXO Then Exit Sub
        RunSXO = True

        bolInRWData = True

        ' With Lock2 checked only the offset is shared; the Y span still comes from SY, not SX.
        If Lock2.Checked Then
            SYO.Value = SXO.Value
            YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
            Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
            Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
        End If
        ' XRatio is the part of SXO's travel above its value. With Maximum 100, Value 100 gives 0
        ' (axis 0..2*SX), 50 gives 0.5 (centred), and 0 gives 1 (axis -2*SX..0).
        XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
        Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
        Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)

        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSXO = False

    End Sub

    ''' <summary>
    ''' Mirror of SXO_Scroll for the Y offset; here Lock2 makes SXO follow SYO.
    ''' </summary>
    Private Sub SYO_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SYO.Scroll
        If RunSYO Then Exit Sub
        RunSYO = True

        bolInRWData = True

        If Lock2.Checked Then
            SXO.Value = SYO.Value
            XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
            Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
            Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
        End If
        YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
        Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
        Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
        System.Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        System.Threading.Thread.Sleep(50)

        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSYO = False

    End Sub

    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' OpMode picks which labels are rewritten, and SelectedIndex 0 chooses the absolute
        ' wording while any other index chooses the relative one. OpMode 0 changes only the two
        ' distance labels, OpMode 1 also relabels the centre inputs, and any other OpMode leaves
        ' every label unchanged.
        If OpMode = 0 Then
            If cbo_Operation_Mode.SelectedIndex = 0 Then
                labDistance1.Text = "Position X:"
                labDistance2.Text = "Position Y:"
            Else
                labDistance1.Text = "Distance X:"
                labDistance2.Text = "Distance Y:"
            End If

        ElseIf OpMode = 1 Then
            If cbo_Operation_Mode.SelectedIndex = 0 Then
                labDistance1.Text = "ABS EndPos X:"
                labDistance2.Text = "ABS EndPos Y:"

                labPos_Center_X.Text = "ABS Center X:"
                labPos_Center_Y.Text = "ABS Center Y:"
            Else
                labDistance1.Text = "Dis EndPos X:"
                labDistance2.Text = "Dis EndPos Y:"

                labPos_Center_X.Text = "Dis Center X:"
                labPos_Center_Y.Text = "Dis Center Y:"
            End If


        End If
    End Sub
End Class
