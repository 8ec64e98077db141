' Handles the 2D motion form's right-click help on controls, the four scroll bars that scale and
' offset the scope's X and Y axes, and the relabeling of position fields when the operation mode
' changes. The scale bars SX and SY set each axis span, while the offset bars SXO and SYO set
' XRatio and YRatio, which decide how much of that span lies below zero. Both ratios are shared
' between the handlers, so a scale change keeps the last offset. Every scroll handler clears the
' plots and resets RunPPdataCount, so drawing restarts on the new axes.
Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion58
	Inherits System.Windows.Forms.Form
	
	'-----------------------------------------------------------------------------------'
	'运动控制卡平台-运动控制软件（Motion Creator PRO）
	'2D及单轴Form界面
	'-----------------------------------------------------------------------------------' 
	
    Private Sub T_JogSVel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogSVel.MouseDown
        ' The handler goes on only while DefInstance.IsInitializing is True; otherwise the click
        ' is ignored. The right button shows help text keyed by the control name passed as a
        ' string.
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_JogSVel")
        End If
    End Sub

    Private Sub T_JogMVel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogMVel.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_JogMVel")
        End If
    End Sub

    Private Sub T_JogTacc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T_JogTacc.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_JogTacc")
        End If
    End Sub

    Private Sub T_JogMax_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_JogMax")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the other help handlers: this MouseDown only shows help and does not itself
    ''' clear the plots.
    ''' </summary>
    Private Sub btnClearPlots_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClearPlots.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("btnClearPlots")
        End If
    End Sub

    Private Sub T_CardNo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("T_CardNo")
        End If
    End Sub

    Private Sub O_HX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_HX.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("O_HX")
        End If
    End Sub

    Private Sub O_HY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles O_HY.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("O_HY")
        End If
    End Sub

    Private Sub Home_Forward_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Home_Forward.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("Home_Forward")
        End If
    End Sub

    Private Sub Home_Backward_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Home_Backward.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("Home_Backward")
        End If
    End Sub

    Private Sub Save_Config_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Save_Config.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("Save_Config")
        End If
    End Sub

    Private Sub Close_Renamed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Close_Renamed.MouseDown
        If DefInstance.IsInitializing <> True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            Call frmhelp_txt("Close_Renamed")
        End If
    End Sub

    Private Sub SX_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SX.Scroll
        ' RunSX blocks a second entry while this one runs, and bolInRWData stays True until the
        ' axes and plots are reset, so other code reading it can see a rescale is in progress.
        If RunSX = True Then Exit Sub
        RunSX = True
        bolInRWData = True

        With Me
            ' With Lock1 checked, the Y axis copies both the X scale value and the X offset ratio,
            ' so both axes share the same range.
            If Lock1.Checked Then
                SY.Value = SX.Value
                YRatio = XRatio
                ' The span is always 2 * SY.Value, split by YRatio: with SY.Value = 100 and YRatio
                ' = 0.25, Maximum = 200 * 0.75 = 150 and Minimum = -200 * 0.25 = -50.
                Scope.YAxis.Maximum = (2L * SY.Value) * (1.0# - YRatio)
                Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
            End If

            Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
            Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio

            ' Pauses 50 ms before and after clearing, which blocks the UI thread about 100 ms on
            ' each scroll event.
            Threading.Thread.Sleep(50)
            Scope.ClearPlots()
            Threading.Thread.Sleep(50)
            ' Resetting the point count makes plotting start fresh on the cleared scope.
            RunPPdataCount = 0
        End With

        ' bolcenter is set True after every rescale, and the guard flags are cleared last so the
        ' next scroll event is accepted.
        bolcenter = True
        bolInRWData = False
        RunSX = False
    End Sub

    Private Sub SY_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SY.Scroll
        If RunSY = True Then Exit Sub
        RunSY = True
        bolInRWData = True

        With Me
            ' Mirror of SX_Scroll: the lock copies the Y scale value and ratio onto X before the Y
            ' axis is rebuilt.
            If Lock1.Checked = True Then
                SX.Value = SY.Value
                XRatio = YRatio
                Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
                Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
            End If

            ' YRatio is kept from the last offset change, so only the span changes here.
            Scope.YAxis.Maximum = (2L * SY.Value) * (1.0# - YRatio)
            Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio

            System.Threading.Thread.Sleep(50)
            Scope.ClearPlots()
            System.Threading.Thread.Sleep(50)

            RunPPdataCount = 0
        End With


        bolcenter = True
        bolInRWData = False
        RunSY = False
    End Sub

    Private Sub SXO_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SXO.Scroll
        If RunSXO = True Then Exit Sub
        RunSXO = True
        bolInRWData = True

        With Me
            ' With Lock2 checked, the Y offset follows the X offset bar, and the Y ratio is
            ' recomputed from SYO's own Maximum.
            If Lock2.Checked Then
                SYO.Value = SXO.Value
                YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
                Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
                Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
            End If
            ' The ratio is measured from the bar's top end: with Maximum = 100 and Value = 25,
            ' XRatio = 0.75, giving Maximum = 2 * SX.Value * 0.25 and Minimum = -2 * SX.Value *
            ' 0.75. Value = Maximum puts the axis from 0 to 2 * SX.Value.
            XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
            ' The span still comes from SX.Value, so the offset bar only slides the window without
            ' resizing it.
            Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
            Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio

            System.Threading.Thread.Sleep(50)
            Scope.ClearPlots()
            System.Threading.Thread.Sleep(50)
            RunPPdataCount = 0
        End With


        bolcenter = True
        bolInRWData = False
        RunSXO = False
    End Sub

    Private Sub SYO_Scroll(ByVal SendObject As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SYO.Scroll

        If RunSYO = True Then Exit Sub
        RunSYO = True
        bolInRWData = True

        With Me
            ' Mirror of SXO_Scroll: the lock copies the Y offset onto SXO, and the X ratio and
            ' axis are rebuilt from it.
            If Lock2.Checked Then
                SXO.Value = SYO.Value
                XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
                Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
                Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
            End If
            ' This YRatio is also read later by SY_Scroll, so a later change of scale keeps this
            ' offset.
            YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
            Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
            Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio

            System.Threading.Thread.Sleep(50)
            Scope.ClearPlots()
            System.Threading.Thread.Sleep(50)
            RunPPdataCount = 0
        End With


        bolcenter = True
        bolInRWData = False
        RunSYO = False
    End Sub

    Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
        ' Uses the same DefInstance.IsInitializing gate as the help handlers, so the labels change
        ' only while it is True.
        If DefInstance.IsInitializing <> True Then Exit Sub

        With Me
            ' OpMode picks which labels are rewritten and SelectedIndex picks their wording: index
            ' 0 gives absolute wording and any other index gives relative distance wording. OpMode
            ' 0 changes only the two distance labels. OpMode 1 also renames the center labels. Any
            ' other OpMode leaves every label as it is.
            Select Case OpMode
                Case 0
                    If .cbo_Operation_Mode.SelectedIndex = 0 Then
                        .labDistance1.Text = "Position X:"
                        .labDistance2.Text = "Position Y:"
                    Else
                        .labDistance1.Text = "Distance X:"
                        .labDistance2.Text = "Distance Y:"

                    End If

                Case 1
                    If .cbo_Operation_Mode.SelectedIndex = 0 Then
                        .labDistance1.Text = "ABS EndPos X:"
                        .labDistance2.Text = "ABS EndPos Y:"
                        .labPos_Center_X.Text = "ABS Center X:"
                        .labPos_Center_Y.Text = "ABS Center Y:"
                    Else
                        .labDistance1.Text = "Dis EndPos X:"
                        .labDistance2.Text = "Dis EndPos Y:"
                        .labPos_Center_X.Text = "Dis Center X:"
                        .labPos_Center_Y.Text = "Dis Center Y:"

                    End If

            End Select
        End With
    End Sub

End Class
