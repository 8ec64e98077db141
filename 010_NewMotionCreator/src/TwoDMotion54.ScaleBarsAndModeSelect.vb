' Provides right-click help for the form's controls, rescales the plot axes from four scroll bars,
' and relabels the target fields when the operation mode changes. The MouseDown handlers pass
' their control's name to frmhelp_txt on a right press, but only while DefInstance.IsInitializing
' is true. SX and SY set each axis's total span as twice the bar value, and SXO and SYO split that
' span around zero through XRatio and YRatio. Lock1 ties the two scale bars together and Lock2
' ties the two offset bars. Each scroll handler clears the plots, zeroes RunPPdataCount and sets
' bolcenter.
Option Strict Off
Option Explicit On
Partial Friend Class TwoDMotion54
	Inherits System.Windows.Forms.Form

#Region "Windows 窗體設計工具產生的程式碼 "
#End Region

	''' <summary>
	''' Right-click help handler; the other MouseDown handlers below follow the same pattern with
	''' their own control name. Any other button, or a call made while IsInitializing is false, does
	''' nothing.
	''' </summary>
	Private Sub T_JogSVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogSVel.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_JogSVel")
		End If
	End Sub
	
	Private Sub T_JogMVel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogMVel.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_JogMVel")
		End If
	End Sub
	
	Private Sub T_JogTacc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_JogTacc.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_JogTacc")
		End If
	End Sub
	
	Private Sub T_JogMax_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_JogMax")
		End If
	End Sub
	
	Private Sub btnClearPlots_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles btnClearPlots.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("btnClearPlots")
		End If
	End Sub
	
	Private Sub T_CardNo_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("T_CardNo")
		End If
	End Sub
	
	Private Sub O_HX_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_HX.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("O_HX")
		End If
	End Sub
	
	Private Sub O_HY_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles O_HY.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("O_HY")
		End If
	End Sub
	
	Private Sub Home_Forward_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Home_Forward.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Home_Forward")
		End If
	End Sub
	
	Private Sub Home_Backward_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Home_Backward.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Home_Backward")
		End If
	End Sub
	
	Private Sub Save_Config_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Save_Config.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Save_Config")
		End If
	End Sub
	
	Private Sub Close_Renamed_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Close_Renamed.MouseDown
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			frmhelp_txt("Close_Renamed")
		End If
	End Sub
	
	''' <summary>
	''' Rescales the X axis, and also the Y axis when Lock1 is checked. RunSX makes an overlapping
	''' call return at once. bolInRWData stays True from start to finish.
	''' </summary>
	Private Sub SX_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SX.Scroll
		If RunSX Then Exit Sub
		RunSX = True
		bolInRWData = True
		' With the lock on, Y takes both SX's value and XRatio, so the two axes end up with the
		' same span and the same zero position.
		If Lock1.Checked Then
			SY.Value = SX.Value
			YRatio = XRatio
			Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
			Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
		End If
		' XRatio is the share of the span that lies below zero. For example, SX.Value = 100 and
		' XRatio = 0.25 give a maximum of 200 * 0.75 = 150 and a minimum of -200 * 0.25 = -50. The
		' 2L makes the product a Long before the ratio is applied.
		Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
		Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
		' The two 50 ms sleeps block the UI thread for about 100 ms on every scroll event.
		Threading.Thread.Sleep(50)
		Scope.ClearPlots()
		Threading.Thread.Sleep(50)
		' Zeroing the count and setting bolcenter after the clear makes the next data start a
		' fresh trace on the new axes.
		RunPPdataCount = 0
		bolcenter = True
		bolInRWData = False
		RunSX = False
	End Sub
	
	
	''' <summary>
	''' Mirror of SX_Scroll with the axes swapped; with Lock1 on, X copies SY's value and YRatio.
	''' </summary>
	Private Sub SY_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SY.Scroll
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
		Threading.Thread.Sleep(50)
		Scope.ClearPlots()
		Threading.Thread.Sleep(50)
		RunPPdataCount = 0
		bolcenter = True
		bolInRWData = False
		RunSY = False
	End Sub
	
	
	''' <summary>
	''' Turns the offset bar position into XRatio. For example, with SXO.Maximum = 100 and Value =
	''' 75, the ratio is 25 / 100 = 0.25. A value at the maximum gives 0, so the axis runs from 0
	''' up, and a value of 0 gives 1, so the axis runs from below up to 0.
	''' </summary>
	Private Sub SXO_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SXO.Scroll
		If RunSXO Then Exit Sub
		RunSXO = True
		bolInRWData = True
		' Here YRatio is worked out from SYO's own Maximum rather than copied. If the two bars
		' have different maximums, the linked axes get different ratios.
		If Lock2.Checked Then
			SYO.Value = SXO.Value
			YRatio = (SYO.Maximum - SYO.Value) / SYO.Maximum
			Scope.YAxis.Maximum = (2L * SY.Value) * (1 - YRatio)
			Scope.YAxis.Minimum = (-2L * SY.Value) * YRatio
		End If
		XRatio = (SXO.Maximum - SXO.Value) / SXO.Maximum
		Scope.XAxis.Maximum = (2L * SX.Value) * (1 - XRatio)
		Scope.XAxis.Minimum = (-2L * SX.Value) * XRatio
		Threading.Thread.Sleep(50)
		Scope.ClearPlots()
		Threading.Thread.Sleep(50)
		RunPPdataCount = 0
		bolcenter = True
		bolInRWData = False
		RunSXO = False
	End Sub
	
	''' <summary>
	''' Mirror of SXO_Scroll; with Lock2 on, SXO takes SYO's value and XRatio is worked out from
	''' SXO.Maximum.
	''' </summary>
	Private Sub SYO_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles SYO.Scroll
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
		Threading.Thread.Sleep(50)
		Scope.ClearPlots()
		Threading.Thread.Sleep(50)
		RunPPdataCount = 0
		bolcenter = True
		bolInRWData = False
		RunSYO = False
	End Sub
	
	''' <summary>
	''' Renames the input labels to suit absolute or relative targets. Index 0 is absolute and any
	''' other index is relative.
	''' </summary>
	Private Sub cbo_Operation_Mode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventargs As System.EventArgs) Handles cbo_Operation_Mode.SelectedIndexChanged
		If Not TwoDMotion54.DefInstance.IsInitializing Then Exit Sub
		
		' OpMode 0 renames only the two distance labels, OpMode 1 also renames the center labels,
		' and any other OpMode leaves all labels as they are.
		If OpMode = 0 Then
			If cbo_Operation_Mode.SelectedIndex = 0 Then '絕對式
				labDistance1.Text = "Position X:"
				labDistance2.Text = "Position Y:"
				
			Else 
				labDistance1.Text = "Distance X:"
				labDistance2.Text = "Distance Y:"
				
			End If
		ElseIf OpMode = 1 Then 
			If cbo_Operation_Mode.SelectedIndex = 0 Then '絕對式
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
