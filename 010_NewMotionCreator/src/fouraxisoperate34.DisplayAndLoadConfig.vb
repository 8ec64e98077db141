' Shows the motion settings of four selected axes on this form, keeps the per-axis parameter
' arrays in step with edits to the text boxes and radio buttons, and loads card configuration from
' a file or from defaults. DisplayData copies the array entries indexed by intChoiceAxisNo1 to
' intChoiceAxisNo4 into the controls. Each assignment to a text box raises that box's TextChanged
' handler, which writes numeric text back to the same array slot or restores the stored value. All
' these handlers share the guards DefInstance.IsInitializing and para_flag, so whether a display
' refresh writes back depends on those flags at that moment. The maximum-velocity handlers also
' pass the largest of the four maximum velocities to DChartMaxMin, while Load_Config34 fills the
' *_340 arrays without touching any control.
Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pushes the stored values of the four chosen axes into the controls, one block per axis with
    ''' the same layout, then relabels frames, buttons and labels with the card and axis numbers. It
    ''' only reads the arrays; any write-back happens in the TextChanged and CheckedChanged handlers
    ''' that these assignments raise.
    ''' </summary>
    Private Sub DisplayData()
        ' Each pair of radio buttons is set from one array value. Any nonzero value checks the ON,
        ' S-curve or _0 button and zero checks the other, so both buttons are assigned and exactly
        ' one ends up checked.
        Repeat_Mode_ON_11.Checked = (Repeat_Mode(intChoiceAxisNo1) <> 0)
        Repeat_Mode_OFF_11.Checked = (Repeat_Mode(intChoiceAxisNo1) = 0)
        Vel_S_Curve_1.Checked = (Curve_Mode(intChoiceAxisNo1) <> 0)
        Vel_T_Curve_1.Checked = (Curve_Mode(intChoiceAxisNo1) = 0)
        grp_SVON_logic_A_0.Checked = (SVON_State(intChoiceAxisNo1) <> 0)
        grp_SVON_logic_A_1.Checked = (SVON_State(intChoiceAxisNo1) = 0)
        ' Str puts a leading space before a non-negative number, so a distance of 500 shows as "
        ' 500". IsNumeric and CDbl in the handlers accept that space.
        Distance1.Text = Str(OM_Distance(intChoiceAxisNo1))
        Position1_1.Text = Str(OM_Position1(intChoiceAxisNo1))
        Position1_2.Text = Str(OM_Position2(intChoiceAxisNo1))
        Start_Velocity_1.Text = Str(MP_Start_vel(intChoiceAxisNo1))
        Maximum_Velocity_1.Text = Str(MP_Max_vel(intChoiceAxisNo1))
        T_Acceleration_1.Text = Str(MP_Acceleration(intChoiceAxisNo1))
        T_Deceleration_1.Text = Str(MP_Deceleration(intChoiceAxisNo1))
        S_Acceleration_1.Text = Str(MP_S_Acceleration(intChoiceAxisNo1))
        S_Deceleration_1.Text = Str(MP_S_Deceleration(intChoiceAxisNo1))
        ' The delay is stored in thousandths and shown divided by 1000, so a stored 2500 shows as
        ' " 2.5".
        Move_Delay_1.Text = Str(MP_Delay(intChoiceAxisNo1) / 1000)
        ' A zero Curve_Mode means the T-curve button is checked, so the S-curve acceleration and
        ' deceleration boxes are disabled. Their text was still filled in above.
        If Curve_Mode(intChoiceAxisNo1) = 0 Then
            S_Acceleration_1.Enabled = False
            S_Deceleration_1.Enabled = False
        Else
            S_Acceleration_1.Enabled = True
            S_Deceleration_1.Enabled = True
        End If

        Repeat_Mode_ON_2.Checked = (Repeat_Mode(intChoiceAxisNo2) <> 0)
        Repeat_Mode_OFF_2.Checked = (Repeat_Mode(intChoiceAxisNo2) = 0)
        Vel_S_Curve_2.Checked = (Curve_Mode(intChoiceAxisNo2) <> 0)
        Vel_T_Curve_2.Checked = (Curve_Mode(intChoiceAxisNo2) = 0)
        grp_SVON_logic_B_0.Checked = (SVON_State(intChoiceAxisNo2) <> 0)
        grp_SVON_logic_B_1.Checked = (SVON_State(intChoiceAxisNo2) = 0)
        Distance2.Text = Str(OM_Distance(intChoiceAxisNo2))
        Position2_1.Text = Str(OM_Position1(intChoiceAxisNo2))
        Position2_2.Text = Str(OM_Position2(intChoiceAxisNo2))
        Start_Velocity_2.Text = Str(MP_Start_vel(intChoiceAxisNo2))
        Maximum_Velocity_2.Text = Str(MP_Max_vel(intChoiceAxisNo2))
        T_Acceleration_2.Text = Str(MP_Acceleration(intChoiceAxisNo2))
        T_Deceleration_2.Text = Str(MP_Deceleration(intChoiceAxisNo2))
        S_Acceleration_2.Text = Str(MP_S_Acceleration(intChoiceAxisNo2))
        S_Deceleration_2.Text = Str(MP_S_Deceleration(intChoiceAxisNo2))
        Move_Delay_2.Text = Str(MP_Delay(intChoiceAxisNo2) / 1000)
        If Curve_Mode(intChoiceAxisNo2) = 0 Then
            S_Acceleration_2.Enabled = False
            S_Deceleration_2.Enabled = False
        Else
            S_Acceleration_2.Enabled = True
            S_Deceleration_2.Enabled = True
        End If

        Repeat_Mode_ON_3.Checked = (Repeat_Mode(intChoiceAxisNo3) <> 0)
        Repeat_Mode_OFF_3.Checked = (Repeat_Mode(intChoiceAxisNo3) = 0)
        Vel_S_Curve_3.Checked = (Curve_Mode(intChoiceAxisNo3) <> 0)
        Vel_T_Curve_3.Checked = (Curve_Mode(intChoiceAxisNo3) = 0)
        grp_SVON_logic_C_0.Checked = (SVON_State(intChoiceAxisNo3) <> 0)
        grp_SVON_logic_C_1.Checked = (SVON_State(intChoiceAxisNo3) = 0)
        Distance3.Text = Str(OM_Distance(intChoiceAxisNo3))
        Position3_1.Text = Str(OM_Position1(intChoiceAxisNo3))
        Position3_2.Text = Str(OM_Position2(intChoiceAxisNo3))
        Start_Velocity_3.Text = Str(MP_Start_vel(intChoiceAxisNo3))
        Maximum_Velocity_3.Text = Str(MP_Max_vel(intChoiceAxisNo3))
        T_Acceleration_3.Text = Str(MP_Acceleration(intChoiceAxisNo3))
        T_Deceleration_3.Text = Str(MP_Deceleration(intChoiceAxisNo3))
        S_Acceleration_3.Text = Str(MP_S_Acceleration(intChoiceAxisNo3))
        S_Deceleration_3.Text = Str(MP_S_Deceleration(intChoiceAxisNo3))
        Move_Delay_3.Text = Str(MP_Delay(intChoiceAxisNo3) / 1000)
        If Curve_Mode(intChoiceAxisNo3) = 0 Then
            S_Acceleration_3.Enabled = False
            S_Deceleration_3.Enabled = False
        Else
            S_Acceleration_3.Enabled = True
            S_Deceleration_3.Enabled = True
        End If

        Repeat_Mode_ON_4.Checked = (Repeat_Mode(intChoiceAxisNo4) <> 0)
        Repeat_Mode_OFF_4.Checked = (Repeat_Mode(intChoiceAxisNo4) = 0)
        Vel_S_Curve_4.Checked = (Curve_Mode(intChoiceAxisNo4) <> 0)
        Vel_T_Curve_4.Checked = (Curve_Mode(intChoiceAxisNo4) = 0)
        grp_SVON_logic_D_0.Checked = (SVON_State(intChoiceAxisNo4) <> 0)
        grp_SVON_logic_D_1.Checked = (SVON_State(intChoiceAxisNo4) = 0)
        Distance4.Text = Str(OM_Distance(intChoiceAxisNo4))
        Position4_1.Text = Str(OM_Position1(intChoiceAxisNo4))
        Position4_2.Text = Str(OM_Position2(intChoiceAxisNo4))
        Start_Velocity_4.Text = Str(MP_Start_vel(intChoiceAxisNo4))
        Maximum_Velocity_4.Text = Str(MP_Max_vel(intChoiceAxisNo4))
        T_Acceleration_4.Text = Str(MP_Acceleration(intChoiceAxisNo4))
        T_Deceleration_4.Text = Str(MP_Deceleration(intChoiceAxisNo4))
        S_Acceleration_4.Text = Str(MP_S_Acceleration(intChoiceAxisNo4))
        S_Deceleration_4.Text = Str(MP_S_Deceleration(intChoiceAxisNo4))
        Move_Delay_4.Text = Str(MP_Delay(intChoiceAxisNo4) / 1000)
        If Curve_Mode(intChoiceAxisNo4) = 0 Then
            S_Acceleration_4.Enabled = False
            S_Deceleration_4.Enabled = False
        Else
            S_Acceleration_4.Enabled = True
            S_Deceleration_4.Enabled = True
        End If

        ' CStr adds no leading space, so card 0 axis 2 gives the caption "Card 0 Axis 2".
        Frame6.Text = "Card " + CStr(intChoiceCardNo1) + " Axis " + CStr(intChoiceAxisNo1)
        Frame8.Text = "Card " + CStr(intChoiceCardNo2) + " Axis " + CStr(intChoiceAxisNo2)
        Frame10.Text = "Card " + CStr(intChoiceCardNo3) + " Axis " + CStr(intChoiceAxisNo3)
        Frame12.Text = "Card " + CStr(intChoiceCardNo4) + " Axis " + CStr(intChoiceAxisNo4)

        Button1.Text = "Axis" + CStr(intChoiceAxisNo1) + " Reset"
        Button2.Text = "Axis" + CStr(intChoiceAxisNo2) + " Reset"
        Button3.Text = "Axis" + CStr(intChoiceAxisNo3) + " Reset"
        Button4.Text = "Axis" + CStr(intChoiceAxisNo4) + " Reset"

        Label20.Text = "Axis " + CStr(intChoiceAxisNo1) + ":"
        Label21.Text = "Axis " + CStr(intChoiceAxisNo2) + ":"
        Label94.Text = "Axis " + CStr(intChoiceAxisNo3) + ":"
        Label95.Text = "Axis " + CStr(intChoiceAxisNo4) + ":"
        Frame9.Text = "Axis " + CStr(intChoiceAxisNo1)
        Frame2.Text = "Axis " + CStr(intChoiceAxisNo2)
        Frame20.Text = "Axis " + CStr(intChoiceAxisNo3)
        Frame22.Text = "Axis " + CStr(intChoiceAxisNo4)

    End Sub

    ''' <summary>
    ''' Copies a typed start velocity into MP_Start_vel for axis 1. The handler goes on only while
    ''' DefInstance.IsInitializing is True and para_flag is not 1. Otherwise the box text changes
    ''' but the array keeps its old value.
    ''' </summary>
    Private Sub Start_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        ' Non-numeric text, including an empty box, is replaced with the stored value. That
        ' assignment raises this handler again, which then finds numeric text and stores the same
        ' value back.
        If IsNumeric(Start_Velocity_1.Text) Then
            MP_Start_vel(intChoiceAxisNo1) = CDbl(Start_Velocity_1.Text)
        Else
            Start_Velocity_1.Text = CStr(MP_Start_vel(intChoiceAxisNo1))
        End If
        Exit Sub
' Any runtime error after On Error GoTo lands here, such as a failed conversion. The user sees a
' message and the array slot keeps whatever value it had when the error occurred.
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Does the same write-back as the start-velocity handler. It then finds the largest of the
    ''' four maximum-velocity boxes and hands that axis's stored maximum velocity to DChartMaxMin.
    ''' </summary>
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Maximum_Velocity_1.Text) Then
            MP_Max_vel(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        Else
            Maximum_Velocity_1.Text = CStr(MP_Max_vel(intChoiceAxisNo1))
        End If
        ' The tests compare box text, not the arrays, and And evaluates every CDbl. An empty or
        ' non-numeric text in any of the four boxes therefore raises an error and jumps to
        ' Err_Disp without calling DChartMaxMin. Ties go to the earlier box: with 100, 300, 300
        ' and 50, the first test fails on 100 < 300 and the second passes, so axis 2's value is
        ' used.
        If (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text)) And (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text)) And (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        ElseIf (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text)) And (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text)) And (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        ElseIf (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text)) And (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text)) And (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo3))
        Else
            ' Reached only when boxes 1 to 3 each lose to some other box, which means box 4 alone
            ' holds the maximum.
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo4))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores a typed T-curve deceleration for axis 1. It uses the same guards and the same
    ''' restore-on-bad-text rule as the velocity handlers.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Deceleration_1.Text) Then
            MP_Deceleration(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
        Else
            T_Deceleration_1.Text = CStr(MP_Deceleration(intChoiceAxisNo1))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Stores a typed T-curve acceleration for axis 1. Invalid text is restored from
    ''' MP_Acceleration, which re-enters this handler once.
    ''' </summary>
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Acceleration_1.Text) Then
            MP_Acceleration(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Else
            T_Acceleration_1.Text = CStr(MP_Acceleration(intChoiceAxisNo1))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The axis-2 handlers repeat the axis-1 logic against intChoiceAxisNo2. Changing
    ''' intChoiceAxisNo2 between edits redirects later writes to a different array slot.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Start_Velocity_2.Text) Then
            MP_Start_vel(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
        Else
            Start_Velocity_2.Text = CStr(MP_Start_vel(intChoiceAxisNo2))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Repeats the comparison in Maximum_Velocity_1_TextChanged, so DChartMaxMin gets the same
    ''' largest value whichever box changed.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(Maximum_Velocity_2.Text) Then
            MP_Max_vel(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
        Else
            Maximum_Velocity_2.Text = CStr(MP_Max_vel(intChoiceAxisNo2))
        End If
        If (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text)) And (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text)) And (CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo1))
        ElseIf (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text)) And (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text)) And (CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo2))
        ElseIf (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text)) And (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text)) And (CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text)) Then
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo3))
        Else
            DChartMaxMin(MP_Max_vel(intChoiceAxisNo4))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' An axis-2 acceleration edit writes only MP_Acceleration(intChoiceAxisNo2). It does not
    ''' update the chart scale.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Acceleration_2.Text) Then
            MP_Acceleration(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Else
            T_Acceleration_2.Text = CStr(MP_Acceleration(intChoiceAxisNo2))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The bad-text path here rewrites T_Deceleration_2 from MP_Deceleration, so the box never
    ''' keeps a non-numeric entry while the guards let the handler run.
    ''' </summary>
    Private Sub T_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        On Error GoTo Err_Disp
        If para_flag = 1 Then
            Exit Sub
        End If
        If IsNumeric(T_Deceleration_2.Text) Then
            MP_Deceleration(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(MP_Deceleration(intChoiceAxisNo2))
        End If
        Exit Sub
Err_Disp:
        MsgBox("Float Number required ")
    End Sub


    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being cleared. Only
    ''' the newly checked button writes Repeat_Mode: 0 for OFF and 1 for ON.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Repeat_Mode(intChoiceAxisNo2) = 0
        End If
    End Sub

    ''' <summary>
    ''' Checking ON sets Repeat_Mode to 1. DisplayData treats any nonzero value as ON, so other
    ''' nonzero values loaded elsewhere display the same way.
    ''' </summary>
    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then
            Repeat_Mode(intChoiceAxisNo2) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fills the seventeen *_340 configuration arrays, either from the file or, when the file does
    ''' not exist, with fixed defaults. Both branches write the same seventeen arrays.
    ''' </summary>
    Public Sub Load_Config34()
        Dim I As Byte
        Dim J As Byte

        ' DesFile is rebuilt from WinDir on every call, so a changed WinDir takes effect on the
        ' next load.
        DesFile = WinDir + "\8134.cfg"
        ' Dir returns an empty string when no file matches, which selects the defaults. The file
        ' is opened as number 1, so no other file may be open under that number when this runs, or
        ' FileOpen raises an error.
        If Dir(DesFile) <> "" Then
            ' open and read file
            FileOpen(1, DesFile, OpenMode.Input, OpenAccess.Read)
            ' The file must list all 48 values of one array before the next array starts, in
            ' exactly the order of these loops. Reordering the loops would put every value into
            ' the wrong array. A short or malformed file makes Input raise an error. This method
            ' does not handle it, so that error reaches the caller, but file 1 is still closed.
            Try
            For I = 0 To 47
                Input(1, PLS_outmode_340(I))
            Next I
            For I = 0 To 47
                Input(1, PLS_iptmode_340(I))
            Next I
            For I = 0 To 47
                Input(1, CNT_src_340(I))
            Next I
            For I = 0 To 47
                Input(1, HOME_mode_340(I))
            Next I
            For I = 0 To 47
                Input(1, ORG_logic_340(I))
            Next I
            For I = 0 To 47
                Input(1, ORG_Latch_340(I))
            Next I
            For I = 0 To 47
                Input(1, EZ_logic_340(I))
            Next I
            For I = 0 To 47
                Input(1, SD_logic_340(I))
            Next I
            For I = 0 To 47
                Input(1, SD_Enable_340(I))
            Next I
            For I = 0 To 47
                Input(1, INP_logic_340(I))
            Next I
            For I = 0 To 47
                Input(1, INP_Enable_340(I))
            Next I
            For I = 0 To 47
                Input(1, ALM_logic_340(I))
            Next I
            For I = 0 To 47
                Input(1, ALM_mode_340(I))
            Next I
            For I = 0 To 47
                Input(1, MANU_iptmode_340(I))
            Next I
            For I = 0 To 47
                Input(1, OP_mode_340(I))
            Next I
            For I = 0 To 47
                Input(1, INT_factor_340(I))
            Next I
            For I = 0 To 47
                Input(1, SCALING_factor_ratio_340(I))
            Next I

            Finally
            FileClose(1)
            End Try

        Else

            ' Without the file, entries are addressed as card * 4 + axis, so card 2 axis 3 is
            ' index 11. Only the first MAX_PCI_CARDS * 4 entries get defaults, and any entries
            ' beyond keep their previous values.
            For I = 0 To MAX_PCI_CARDS - 1
                For J = 0 To 3
                    PLS_outmode_340(I * 4 + J) = 0
                    ' PLS_iptmode is the one mode array whose default is 2 rather than 0.
                    PLS_iptmode_340(I * 4 + J) = 2
                    CNT_src_340(I * 4 + J) = 0
                    HOME_mode_340(I * 4 + J) = 0
                    ORG_logic_340(I * 4 + J) = 0
                    ORG_Latch_340(I * 4 + J) = 0
                    EZ_logic_340(I * 4 + J) = 0
                    SD_logic_340(I * 4 + J) = 0
                    SD_Enable_340(I * 4 + J) = 0
                    INP_logic_340(I * 4 + J) = 0
                    INP_Enable_340(I * 4 + J) = 0
                    ALM_logic_340(I * 4 + J) = 0
                    ALM_mode_340(I * 4 + J) = 0
                    MANU_iptmode_340(I * 4 + J) = 0
                    OP_mode_340(I * 4 + J) = 0
                    INT_factor_340(I * 4 + J) = 0
                    ' The scaling ratio defaults to 1.0, while every other field except
                    ' PLS_iptmode is zero. The # suffix makes the literal a Double.
                    SCALING_factor_ratio_340(I * 4 + J) = 1.0#
                Next J
            Next I

        End If

    End Sub

End Class
