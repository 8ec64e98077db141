' Event handlers and file routines for a two-panel, two-axis motion form, with one selected axis
' per panel. Each text box writes its parsed number into a shared per-axis array at that panel's
' selected axis (intChoiceAxisNo1 or intChoiceAxisNo2). Radio buttons store Repeat_Mode and
' Curve_Mode the same way. Every handler acts only while DefInstance.IsInitializing is True, and
' value handlers also return while para_flag is 1, which the card and axis navigation sets while
' it refreshes the display. Load_Config32 fills seventeen hardware-setting arrays from 8132.cfg or
' from defaults, Save_Config32 writes the motion parameters to 8132.par, and right-clicks open
' help text named after the control.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate32
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the panel-2 deceleration. Non-numeric text, e.g. "abc", is replaced by the stored
    ''' value, say 5000; that assignment raises TextChanged again, and since "5000" is numeric the
    ''' same value is written back.
    ''' </summary>
    Private Sub T_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_2.TextChanged
        ' Handlers act only while IsInitializing is True; Close_Renamed_Click clears it, so events
        ' raised after closing are ignored.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Catches conversion failures that IsNumeric lets through, such as a number too large for
        ' Double, and shows the message instead of raising.
        On Error GoTo err_T_Deceleration_2_TextChanged
        ' para_flag is 1 while the navigation handlers reload the boxes, so text set there is not
        ' written back into the arrays.
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration_2.Text) Then
            MP_Deceleration(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(MP_Deceleration(intChoiceAxisNo2))
        End If
        Exit Sub
err_T_Deceleration_2_TextChanged:
        MsgBox("Float Number required ")
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for both buttons in the group, once on the button being unchecked and
    ''' once on the button being checked.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the button becoming checked writes, so the event from the button being unchecked
        ' cannot overwrite the new mode; Checked is resolved late-bound because Option Strict is
        ' Off.
        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo2) = 0
        End If
    End Sub
    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo2) = 1
        End If
    End Sub
    ''' <summary>
    ''' Loads the per-axis hardware settings from 8132.cfg in WinDir, or fills defaults when that
    ''' file is absent.
    ''' </summary>
    Sub Load_Config32()
        DesFile = WinDir & "\8132.cfg"
        Dim iCardNo, iAxisNo As Byte
        ' Dir returns the file name only when the file exists, which selects the file branch.
        If Dir(DesFile) <> "" Then
            ' Uses the fixed file number 1, so any other code holding number 1 open at the same
            ' moment makes FileOpen raise.
            FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
            ' The file is read array by array: all 24 entries of each of the 17 arrays (408
            ' values) in the order below, so the file must list them in exactly that order and
            ' count.
            Try
            ' Indices 0 to 23 are read regardless of MAX_PCI_CARDS, while the default branch sizes
            ' its loop by MAX_PCI_CARDS.
            For iCardNo = 0 To 23
                Input(1, PLS_outmode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, PLS_iptmode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, CNT_src_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, HOME_mode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, ORG_logic_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, ORG_Latch_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, EZ_logic_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, SD_logic_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, SD_Enable_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, INP_logic_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, INP_Enable_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, ALM_logic_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, ALM_mode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, MANU_iptmode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, OP_mode_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, INT_factor_320(iCardNo))
            Next
            For iCardNo = 0 To 23
                Input(1, SCALING_factor_ratio_320(iCardNo))
            Next
            Finally
            FileClose(1)
            End Try
        Else
            ' Each card owns two consecutive slots, index card*2+axis; card 3, axis 1 gives 3*2+1
            ' = 7.
            For iCardNo = 0 To MAX_PCI_CARDS - 1
                For iAxisNo = 0 To 1
                    PLS_outmode_320(iCardNo * 2 + iAxisNo) = 0
                    ' The defaults are 0 for every setting except PLS_iptmode (2) and
                    ' SCALING_factor_ratio (1).
                    PLS_iptmode_320(iCardNo * 2 + iAxisNo) = 2
                    CNT_src_320(iCardNo * 2 + iAxisNo) = 0
                    HOME_mode_320(iCardNo * 2 + iAxisNo) = 0
                    ORG_logic_320(iCardNo * 2 + iAxisNo) = 0
                    ORG_Latch_320(iCardNo * 2 + iAxisNo) = 0
                    EZ_logic_320(iCardNo * 2 + iAxisNo) = 0
                    SD_logic_320(iCardNo * 2 + iAxisNo) = 0
                    SD_Enable_320(iCardNo * 2 + iAxisNo) = 0
                    INP_logic_320(iCardNo * 2 + iAxisNo) = 0
                    INP_Enable_320(iCardNo * 2 + iAxisNo) = 0
                    ALM_logic_320(iCardNo * 2 + iAxisNo) = 0
                    ALM_mode_320(iCardNo * 2 + iAxisNo) = 0
                    MANU_iptmode_320(iCardNo * 2 + iAxisNo) = 0
                    OP_mode_320(iCardNo * 2 + iAxisNo) = 0
                    INT_factor_320(iCardNo * 2 + iAxisNo) = 0
                    SCALING_factor_ratio_320(iCardNo * 2 + iAxisNo) = 1
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes the motion parameters to 8132.par, a different file from the 8132.cfg that
    ''' Load_Config32 reads, so the two routines do not round-trip the same data.
    ''' </summary>
    Sub Save_Config32()
        Dim iCardNo As Integer
        DesFile = WinDir & "\8132.par"
        ' OpenMode.Output replaces any existing 8132.par. The routine has no error handling of its
        ' own, so Save_Config_Click catches its errors.
        FileOpen(2, DesFile, OpenMode.Output)
        ' Each card writes 15 lines. Each line holds that parameter for axis 0 and axis 1, so card
        ' 1 writes indices 2 and 3 on every line.
        For iCardNo = 0 To MAX_PCI_CARDS - 1
            PrintLine(2, Pos_Err_Range(iCardNo * 2 + 0), Pos_Err_Range(iCardNo * 2 + 1))
            PrintLine(2, Move_Mode(iCardNo * 2 + 0), Move_Mode(iCardNo * 2 + 1))
            PrintLine(2, Repeat_Mode(iCardNo * 2 + 0), Repeat_Mode(iCardNo * 2 + 1))
            PrintLine(2, Curve_Mode(iCardNo * 2 + 0), Curve_Mode(iCardNo * 2 + 1))
            PrintLine(2, SVON_State(iCardNo * 2 + 0), SVON_State(iCardNo * 2 + 1))
            PrintLine(2, OM_Position1(iCardNo * 2 + 0), OM_Position1(iCardNo * 2 + 1))
            PrintLine(2, OM_Position2(iCardNo * 2 + 0), OM_Position2(iCardNo * 2 + 1))
            PrintLine(2, OM_Distance(iCardNo * 2 + 0), OM_Distance(iCardNo * 2 + 1))
            PrintLine(2, MP_Start_vel(iCardNo * 2 + 0), MP_Start_vel(iCardNo * 2 + 1))
            PrintLine(2, MP_Max_vel(iCardNo * 2 + 0), MP_Max_vel(iCardNo * 2 + 1))
            PrintLine(2, MP_Acceleration(iCardNo * 2 + 0), MP_Acceleration(iCardNo * 2 + 1))
            PrintLine(2, MP_Deceleration(iCardNo * 2 + 0), MP_Deceleration(iCardNo * 2 + 1))
            PrintLine(2, MP_S_Acceleration(iCardNo * 2 + 0), MP_S_Acceleration(iCardNo * 2 + 1))
            PrintLine(2, MP_S_Deceleration(iCardNo * 2 + 0), MP_S_Deceleration(iCardNo * 2 + 1))
            ' MP_Delay is written as stored, which is 1000 times the number typed in the delay
            ' boxes.
            PrintLine(2, MP_Delay(iCardNo * 2 + 0), MP_Delay(iCardNo * 2 + 1))
        Next
        FileClose(2)
        MsgBox("Save to " & WinDir & "\8132.par")
    End Sub

    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        ' bolInRWData is True for the whole save, and Finally resets it even when the save raises.
        bolInRWData = True
        Try
            Save_Config32()
        Catch ex As Exception
            ' Any file error is shown to the user instead of propagating out of the click handler.
            MsgBox(ex.Message)
        Finally
            bolInRWData = False
        End Try
    End Sub

    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        ' Both flags are cleared before Close, so the guarded handlers ignore any events raised
        ' while the form is closing.
        boltwoaxisoperate32a = False
        DefInstance.IsInitializing = False
        Me.Close()
        ' The move flags for slots 0 and 1 are reset after the form has closed.
        in_move(0) = 0
        in_move(1) = 0
    End Sub

    ''' <summary>
    ''' Stores the panel-1 move distance. Invalid text is replaced by the stored distance, whose
    ''' re-raised event writes the same value back.
    ''' </summary>
    Private Sub Distance1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_Distance1_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance1.Text) Then
            OM_Distance(intChoiceAxisNo1) = CDbl(Distance1.Text)
        Else
            Distance1.Text = CStr(OM_Distance(intChoiceAxisNo1))
        End If
        Exit Sub
err_Distance1_TextChanged:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same validation as Distance1_TextChanged, applied to the axis chosen in panel 2.
    ''' </summary>
    Private Sub Distance2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_Distance2_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Distance2.Text) Then
            OM_Distance(intChoiceAxisNo2) = CDbl(Distance2.Text)
        Else
            Distance2.Text = CStr(OM_Distance(intChoiceAxisNo2))
        End If
        Exit Sub
err_Distance2_TextChanged:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Clears the chart and sets a Y range symmetric about zero from the magnitude; an argument of
    ''' -2000 gives -2000 to 2000.
    ''' </summary>
    Private Sub DChartMaxMin(ByVal DChartMax As Double)
        DChart1.ClearPlots()
        DChart1.YAxis.Maximum = Math.Abs(DChartMax)
        DChart1.YAxis.Minimum = -1 * Math.Abs(DChartMax)
    End Sub

    ''' <summary>
    ''' Returns a shallow Array.Clone of src, or Nothing when src is Nothing, so callers can pass an
    ''' unset array without a check.
    ''' </summary>
    Public Shared Function CopyArray(ByVal src As System.Array) As System.Array
        If src Is Nothing Then
            CopyArray = Nothing
        Else
            CopyArray = CType(src.Clone, System.Array)
        End If
    End Function

    ''' <summary>
    ''' Removes the plotted data only; the Y-axis range set by DChartMaxMin stays as it was.
    ''' </summary>
    Private Sub btnClearPlots_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearPlots.Click
        DChart1.ClearPlots()
    End Sub

    ''' <summary>
    ''' Stores the panel-1 S-curve acceleration; non-numeric text is replaced by the stored value.
    ''' </summary>
    Private Sub S_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_S_Acceleration_1_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_1.Text) Then
            MP_S_Acceleration(intChoiceAxisNo1) = CDbl(S_Acceleration_1.Text)
        Else
            S_Acceleration_1.Text = CStr(MP_S_Acceleration(intChoiceAxisNo1))
        End If
        Exit Sub
err_S_Acceleration_1_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores the panel-1 S-curve deceleration, with the same restore-on-invalid behaviour.
    ''' </summary>
    Private Sub S_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_S_Deceleration_1_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_1.Text) Then
            MP_S_Deceleration(intChoiceAxisNo1) = CDbl(S_Deceleration_1.Text)
        Else
            S_Deceleration_1.Text = CStr(MP_S_Deceleration(intChoiceAxisNo1))
        End If
        Exit Sub
err_S_Deceleration_1_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores the panel-2 S-curve acceleration at intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_S_Acceleration_2_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Acceleration_2.Text) Then
            MP_S_Acceleration(intChoiceAxisNo2) = CDbl(S_Acceleration_2.Text)
        Else
            S_Acceleration_2.Text = CStr(MP_S_Acceleration(intChoiceAxisNo2))
        End If
        Exit Sub
err_S_Acceleration_2_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores the panel-2 S-curve deceleration at intChoiceAxisNo2.
    ''' </summary>
    Private Sub S_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_S_Deceleration_2_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(S_Deceleration_2.Text) Then
            MP_S_Deceleration(intChoiceAxisNo2) = CDbl(S_Deceleration_2.Text)
        Else
            S_Deceleration_2.Text = CStr(MP_S_Deceleration(intChoiceAxisNo2))
        End If
        Exit Sub
err_S_Deceleration_2_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The typed delay is scaled by 1000 before storing, so typing 0.5 stores 500.
    ''' </summary>
    Private Sub Move_Delay_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_Move_Delay_1_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_1.Text) Then
            MP_Delay(intChoiceAxisNo1) = CDbl(Move_Delay_1.Text) * 1000
        Else
            ' Invalid text is replaced by the stored value divided by 1000; 500 shows as 0.5,
            ' keeping the box in the typed unit.
            Move_Delay_1.Text = CStr(MP_Delay(intChoiceAxisNo1) / 1000)
        End If
        Exit Sub
err_Move_Delay_1_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Panel-2 counterpart of Move_Delay_1_TextChanged, with the same factor of 1000 in both
    ''' directions.
    ''' </summary>
    Private Sub Move_Delay_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo err_Move_Delay_2_TextChanged
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Move_Delay_2.Text) Then
            MP_Delay(intChoiceAxisNo2) = CDbl(Move_Delay_2.Text) * 1000
        Else
            Move_Delay_2.Text = CStr(MP_Delay(intChoiceAxisNo2) / 1000)
        End If
        Exit Sub
err_Move_Delay_2_TextChanged:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Checking T-curve sets Curve_Mode 0 for the panel-1 axis and disables both S-curve boxes, so
    ''' those values cannot be edited in this mode.
    ''' </summary>
    Private Sub Vel_T_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo1) = 0
            If Curve_Mode(intChoiceAxisNo1) = 0 Then
                S_Deceleration_1.Enabled = False
                S_Acceleration_1.Enabled = False
            Else
                S_Deceleration_1.Enabled = True
                S_Acceleration_1.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Panel-2 T-curve: sets Curve_Mode 0 and disables the panel-2 S-curve boxes.
    ''' </summary>
    Private Sub Vel_T_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo2) = 0
            If Curve_Mode(intChoiceAxisNo2) = 0 Then
                S_Acceleration_2.Enabled = False
                S_Deceleration_2.Enabled = False
            Else
                S_Acceleration_2.Enabled = True
                S_Deceleration_2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking S-curve sets Curve_Mode 1 and enables the panel-1 S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo1) = 1
            If Curve_Mode(intChoiceAxisNo1) = 0 Then
                S_Deceleration_1.Enabled = False
                S_Acceleration_1.Enabled = False
            Else
                S_Deceleration_1.Enabled = True
                S_Acceleration_1.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Panel-2 S-curve: sets Curve_Mode 1 and enables the panel-2 S-curve boxes.
    ''' </summary>
    Private Sub Vel_S_Curve_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventSender.Checked Then
            Curve_Mode(intChoiceAxisNo2) = 1
            If Curve_Mode(intChoiceAxisNo2) = 0 Then
                S_Acceleration_2.Enabled = False
                S_Deceleration_2.Enabled = False
            Else
                S_Acceleration_2.Enabled = True
                S_Deceleration_2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances panel 1 to the next card, skipping the selection held by panel 2.
    ''' </summary>
    Private Sub Next_Card_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card_1.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Set before any box is refilled, so the TextChanged handlers return early instead of
        ' writing the redisplayed values back into the arrays.
        para_flag = 1
        ' NextChoiceCardNo works on the shared intChoiceCardNo and intChoiceAxisNo, so panel 1's
        ' choice is copied in first and copied back afterwards.
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextChoiceCardNo(CARDS_PCI_8132_Status)
        ' If the next choice equals panel 2's card and axis, it advances once more, so the two
        ' panels do not end on the same axis through this step.
        If (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then
            Call NextChoiceCardNo(CARDS_PCI_8132_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        ' ConfigurateData1 and DisplayData run with the new panel-1 selection, and only afterwards
        ' is para_flag cleared to re-enable edits.
        ConfigurateData1()
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Same sequence as Next_Card_1_Click, but steps the axis with NextCoiceAxisNo, again skipping
    ''' panel 2's selection.
    ''' </summary>
    Private Sub Next_Axis_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis_1.Click
        If Not DefInstance.IsInitializing Then Exit Sub
        para_flag = 1
        intChoiceCardNo = intChoiceCardNo1
        intChoiceAxisNo = intChoiceAxisNo1
        Call NextCoiceAxisNo(CARDS_PCI_8132_Status)
        If (intChoiceCardNo2 = intChoiceCardNo And intChoiceAxisNo2 = intChoiceAxisNo) Then
            Call NextCoiceAxisNo(CARDS_PCI_8132_Status)
        End If
        intChoiceCardNo1 = intChoiceCardNo
        intChoiceAxisNo1 = intChoiceAxisNo

        ConfigurateData1()
        DisplayData()
        para_flag = 0
    End Sub

    ''' <summary>
    ''' A right-click passes the control's name to frmhelp_txt, so each string must match the help
    ''' entry for that control.
    ''' </summary>
    Private Sub Start_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Start_Velocity_1")
    End Sub
    Private Sub Maximum_Velocity_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Maximum_Velocity_1")
    End Sub
    Private Sub Move_Delay_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Move_Delay_1")
    End Sub
    Private Sub T_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Acceleration_1")
    End Sub
    Private Sub T_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Deceleration_1")
    End Sub
    Private Sub S_Acceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Acceleration_1")
    End Sub
    Private Sub S_Deceleration_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Deceleration_1")
    End Sub
    Private Sub Distance1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Distance1")
    End Sub
    ''' <summary>
    ''' Right-click help for the card-step button; a left click still reaches Next_Card_1_Click.
    ''' </summary>
    Private Sub Next_Card_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Card_1")
    End Sub
    Private Sub Next_Axis_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Axis_1")
    End Sub
    Private Sub Vel_T_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_T_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_T_Curve_1")
    End Sub
    Private Sub Vel_S_Curve_1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Vel_S_Curve_1.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Vel_S_Curve_1")
    End Sub
    ''' <summary>
    ''' The panel-2 help handlers below follow the same pattern and pass names ending in _2.
    ''' </summary>
    Private Sub Start_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Start_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Start_Velocity_2")
    End Sub
    Private Sub Maximum_Velocity_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Maximum_Velocity_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Maximum_Velocity_2")
    End Sub
    Private Sub Move_Delay_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Move_Delay_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Move_Delay_2")
    End Sub
    Private Sub T_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Acceleration_2")
    End Sub
    Private Sub T_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles T_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("T_Deceleration_2")
    End Sub
    Private Sub S_Acceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Acceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Acceleration_2")
    End Sub
    Private Sub S_Deceleration_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles S_Deceleration_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("S_Deceleration_2")
    End Sub
    Private Sub Distance2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Distance2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Distance2")
    End Sub
    Private Sub Next_Card_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Card_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Card_2")
    End Sub
    Private Sub Next_Axis_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Next_Axis_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Next_Axis_2")
    End Sub
    ''' <summary>
    ''' The last help handler; like every handler here, it does nothing once IsInitializing has been
    ''' cleared.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Repeat_Mode_OFF_2.MouseDown
        If Not DefInstance.IsInitializing Then Exit Sub
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then frmhelp_txt("Repeat_Mode_OFF_2")
    End Sub
End Class
