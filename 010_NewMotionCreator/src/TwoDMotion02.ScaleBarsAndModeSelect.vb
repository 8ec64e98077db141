' Handles input for a two-axis scope: right-click handlers that pass each control's own name to
' frmhelp_txt, four scroll bars that set the scope's axis ranges, and a mode list that relabels
' the distance and center fields. SX and SY set the span of the X and Y axes, while SXO and SYO
' set where zero sits inside that span, stored in the shared XRatio and YRatio. Each scroll
' handler recomputes the axis limits, clears the plots, resets RunPPdataCount to zero and sets
' bolcenter, with bolInRWData held True during the update. Lock1 ties the two span bars together
' and Lock2 ties the two offset bars.
Partial Friend Class TwoDMotion02
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Re-entry flags, one per scroll bar; each is True only while its own Scroll handler runs, so
	''' a Scroll event arriving for that bar during that time is dropped.
	''' </summary>
	Dim RunSX As Boolean
	Dim RunSY As Boolean
	Dim RunSXO As Boolean
	Dim RunSYO As Boolean
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on O_HX_MouseDown and O_HY_MouseDown can attach
    ''' to these radio buttons.
    ''' </summary>
    Public WithEvents O_HY As System.Windows.Forms.RadioButton
    Public WithEvents O_HX As System.Windows.Forms.RadioButton
	
	Private Sub T_JogSVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogSVel.MouseDown
		' The control's name string is the key handed to frmhelp_txt; the handlers below follow
		' the same pattern, each with its own name.
		If Not DefInstance.IsInitializing Then
		ElseIf eventArgs.Button = MouseButtons.Right Then 
			frmhelp_txt("T_JogSVel")
		End If
	End Sub


	Private Sub T_JogMVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogMVel.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("T_JogMVel")
        End If
    End Sub


	Private Sub T_JogTacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogTacc.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("T_JogTacc")
        End If
    End Sub


	Private Sub T_JogMax_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("T_JogMax")
        End If
    End Sub


	Private Sub btnClearPlots_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles btnClearPlots.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("btnClearPlots")
        End If
    End Sub


	Private Sub T_CardNo_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("T_CardNo")
        End If
    End Sub


	Private Sub O_HX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_HX.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("O_HX")
        End If
    End Sub


	Private Sub O_HY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_HY.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("O_HY")
        End If
    End Sub


	Private Sub Home_Forward_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Home_Forward.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("Home_Forward")
        End If
    End Sub


	Private Sub Home_Backward_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Home_Backward.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("Home_Backward")
        End If
    End Sub


	Private Sub Save_Config_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Save_Config.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("Save_Config")
        End If
    End Sub


	Private Sub Close_Renamed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Close_Renamed.MouseDown
        If Not DefInstance.IsInitializing Then
        ElseIf eventArgs.Button = MouseButtons.Right Then
            frmhelp_txt("Close_Renamed")
        End If
    End Sub


	''' <summary>
	''' Sets the X span from SX: the axis covers 2 * SX.Value units, split by XRatio so Maximum =
	''' 2*SX*(1-XRatio) and Minimum = -2*SX*XRatio. For example SX = 100 and XRatio = 0.25 give an
	''' axis from -50 to 150.
	''' </summary>
	Private Sub SX_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SX.Scroll
        If RunSX = True Then
            Exit Sub
        End If

        RunSX = True

        bolInRWData = True

        ' With Lock1 checked, the Y bar is forced to the same value and YRatio copies XRatio, so
        ' both axes get the same span and zero position; the SYO bar itself is not moved.
        If Lock1.Checked = True Then
            SY.Value = SX.Value
            YRatio = XRatio
            Scope.YAxis.Maximum = 2L * SY.Value * (1 - YRatio)
            Scope.YAxis.Minimum = -2L * SY.Value * (YRatio)
        End If

        Scope.XAxis.Maximum = 2L * SX.Value * (1 - XRatio)
        Scope.XAxis.Minimum = -2L * SX.Value * (XRatio)

        ' Pauses 50 ms on each side of ClearPlots on the UI thread, so every accepted scroll event
        ' blocks the form for about 100 ms.
        Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        Threading.Thread.Sleep(50)
        ' The point count restarts at zero and bolcenter is set only after ClearPlots; all four
        ' scroll handlers keep this same order.
        RunPPdataCount = 0
        bolcenter = True

        bolInRWData = False

        RunSX = False
    End Sub


	''' <summary>
	''' Mirror of SX_Scroll for the Y axis; with Lock1 checked, SX takes SY's value and XRatio takes
	''' YRatio.
	''' </summary>
	Private Sub SY_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SY.Scroll
        If RunSY = True Then
            Exit Sub
        End If

        RunSY = True

        bolInRWData = True

        If Lock1.Checked = True Then
            SX.Value = SY.Value
            XRatio = YRatio

            Scope.XAxis.Maximum = 2L * SX.Value * (1 - XRatio)
            Scope.XAxis.Minimum = -2L * SX.Value * (XRatio)
        End If

        Scope.YAxis.Maximum = 2L * SY.Value * (1 - YRatio)
        Scope.YAxis.Minimum = -2L * SY.Value * (YRatio)

        Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        Threading.Thread.Sleep(50)
        RunPPdataCount = 0
        bolcenter = True

        bolInRWData = False

        RunSY = False
    End Sub


	''' <summary>
	''' Turns the offset bar into a ratio: XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum. The bar
	''' at its maximum gives 0, putting the axis at 0 to 2*SX; the bar at zero gives 1, putting it
	''' at -2*SX to 0. For example, Maximum 100 and Value 75 give 0.25.
	''' </summary>
	Private Sub SXO_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SXO.Scroll
        If RunSXO = True Then Exit Sub

        RunSXO = True
        bolInRWData = True

        ' With Lock2 checked, SYO follows SXO and YRatio is recomputed from it the same way,
        ' keeping zero at the same relative position on both axes while each keeps its own span.
        If Lock2.Checked = True Then
            SYO.Value = SXO.Value
            YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum

            Scope.YAxis.Maximum = 2L * SY.Value * (1 - YRatio)
            Scope.YAxis.Minimum = -2L * SY.Value * (YRatio)
        End If

        ' XRatio is recomputed here whether or not Lock2 is checked, before the X limits use it.
        XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum

        Scope.XAxis.Maximum = 2L * SX.Value * (1 - XRatio)
        Scope.XAxis.Minimum = -2L * SX.Value * (XRatio)

        Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        Threading.Thread.Sleep(50)

        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSXO = False
    End Sub


	''' <summary>
	''' Mirror of SXO_Scroll for the Y offset; with Lock2 checked, SXO and XRatio follow.
	''' </summary>
	Private Sub SYO_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SYO.Scroll
        If RunSYO = True Then Exit Sub

        RunSYO = True
        bolInRWData = True

        If Lock2.Checked = True Then
            SXO.Value = SYO.Value
            XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum

            Scope.XAxis.Maximum = 2L * SX.Value * (1 - XRatio)
            Scope.XAxis.Minimum = -2L * SX.Value * (XRatio)
        End If

        YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum

        Scope.YAxis.Maximum = 2L * SY.Value * (1 - YRatio)
        Scope.YAxis.Minimum = -2L * SY.Value * (YRatio)

        Threading.Thread.Sleep(50)
        Scope.ClearPlots()
        Threading.Thread.Sleep(50)

        RunPPdataCount = 0
        bolcenter = True
        bolInRWData = False
        RunSYO = False
    End Sub


	''' <summary>
	''' Label text is picked first by OpMode (0 or 1) and then by whether list entry 0 is selected;
	''' entry 0 uses absolute wording and any other index uses distance wording. Any other OpMode
	''' value leaves the labels unchanged.
	''' </summary>
	Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
        If Not DefInstance.IsInitializing Then
        ElseIf OpMode = 0 Then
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
