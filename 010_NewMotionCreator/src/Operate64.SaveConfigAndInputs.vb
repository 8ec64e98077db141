' Saves per-axis motion settings to two binary files, and moves the selected axis's settings
' between shared arrays and the form's controls. Save_Config64 writes a first group of per-channel
' arrays to 8164.ini and the motion parameters to 8164MC.ini, both under WinDir. Each file is a
' fixed sequence of arrays, and their order and element types define its layout. DisplayData
' copies the array entries at intChoiceAxisNo into buttons, radio pairs and text boxes, and the
' TextChanged and CheckedChanged handlers write edits back into those same arrays. The two sides
' share intChoiceAxisNo, para_flag and the module-level arrays, so a save after editing captures
' whatever those arrays hold at that moment.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class Operate64
    Inherits System.Windows.Forms.Form
#Region "Save Data"
    ''' <summary>
    ''' Writes every array in a fixed order with FilePut, so any code that reads these files must
    ''' read the same arrays, with the same element types and counts, in the same order. Inserting,
    ''' removing or retyping an array here shifts every later value in that file. The first file
    ''' holds Max_Channel_8164 entries per array. The second holds Max_Channel_8164 entries for each
    ''' single-axis array and 12 entries for each two-axis array.
    ''' </summary>
    Public Sub Save_Config64()
        '   open config ini file
        DesFile = WinDir & "\8164.ini"
        ' Binary mode creates the file if it is absent and writes over it in place without
        ' truncating it. Seeking to position 1 makes the first write land at the start of the
        ' file. File number 3 must not already be open, or FileOpen raises an error.
        FileOpen(3, DesFile, OpenMode.Binary)
        Seek(3, 1)
        Dim i As Integer
        ' The index runs from 0 to Max_Channel_8164 - 1, so every per-channel array must have at
        ' least Max_Channel_8164 elements, or indexing raises an error.
        For i = 0 To Max_Channel_8164 - 1
            ' FilePut writes each element in its binary form with no separator or count, so the
            ' size of each block depends only on the element type and the loop bound.
            FilePut(3, hEvent64(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Int_count(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Event_int_factor(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Error_int_factor(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, alm_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, alm_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, inp_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, inp_enable(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, SVON_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, el_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, org_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, ez_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, ez_count(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, home_move_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, ERC_output(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, ltc_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, erc_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, ERC_time(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, sd_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, sd_enable(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, sd_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, sd_latch(i))
        Next

        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Pulse_output_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Pulse_input_source(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Pulse_input_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, Pulse_input_logic(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, move_ratio(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, INT_enable(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(3, int_factor(i))
        Next

        ' Closing releases file number 3 before the second file is opened under file number 1.
        FileClose(3)

        '   open config ini file
        DesFile = WinDir & "\8164MC.ini"
        ' The second file also starts at byte 1. It holds the single-axis values that DisplayData
        ' shows, followed by the two-axis linear and circular tables.
        FileOpen(1, DesFile, OpenMode.Binary)
        Seek(1, 1)
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Speed_range(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Fix_speed_flag(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_profile(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_repeat_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_position_abs1(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_position_abs2(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_position_rel(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_speed_min(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_speed_max(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_time_acc(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_time_dec(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_s_vsacc(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_s_vsdec(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Single_axis_move_delay(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Manual_Pulser_move_input_mode(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            FilePut(1, Manual_Pulser_move_input_inverse(i))
        Next
        For i = 0 To Max_Channel_8164 - 1
            ' home_move_mode is written here as well as into 8164.ini, so at the time of a save
            ' both files carry the same values for it.
            FilePut(1, home_move_mode(i))
        Next
        ' The two-axis arrays use a fixed bound of 11 rather than Max_Channel_8164, giving 12
        ' entries each. Each of these arrays must hold at least 12 elements.
        For i = 0 To 11
            FilePut(1, Two_axis_linear_axis_select(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_profile(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_mode(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_position1(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_position2(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_speed_min(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_speed_max(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_time_acc(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_time_dec(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_s_vsacc(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_linear_move_s_vsdec(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_axis_select(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_profile(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_mode(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_direction(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_end_pos1(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_end_pos2(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_center_pos1(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_center_pos2(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_speed_min(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_speed_max(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_time_acc(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_time_dec(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_s_vsacc(i))
        Next
        For i = 0 To 11
            FilePut(1, Two_axis_circular_move_s_vsdec(i))
        Next
        FileClose(1)
    End Sub
#End Region
    ''' <summary>
    ''' Loads the settings of the axis at intChoiceAxisNo into the form. It sets the move-mode
    ''' button group, derives the stored mode and the play-button captions from that group, and then
    ''' fills the radio pairs and text boxes. Filling the text boxes raises their TextChanged
    ''' handlers, which check DefInstance.IsInitializing and para_flag before writing anything back.
    ''' </summary>
    Private Sub DisplayData()
        Dim stateIndex As Integer

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DBoolean4.InternalTest(144020276)

        ' The stored mode maps onto a button index in reverse: mode 4 selects state 0 and mode 0
        ' selects state 4. For example, mode 1 gives stateIndex = 3, which selects state 3. A mode
        ' outside 0–4 matches no case and leaves the current button state as it is.
        stateIndex = 4 - Single_axis_move_mode(intChoiceAxisNo)

        ' Every case makes the same change to DBoolean2 and differs only in the state index set on
        ' DBoolean1.
        Select Case stateIndex
            Case 0
                DBoolean1.SetState(0, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 1
                DBoolean1.SetState(1, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 2
                DBoolean1.SetState(2, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 3
                DBoolean1.SetState(3, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
            Case 4
                DBoolean1.SetState(4, -1)
                DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
                DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
                DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        End Select
        Dim absoluteOn, homeOn, relativeOn, velocityOn, pulserOn As Boolean
        ' The mode is read back from the buttons and stored again. For example, state 3 gives
        ' relativeOn and writes mode 1 again. If not exactly one state is set, no branch matches and
        ' the stored mode keeps its value.
        homeOn = DBoolean1.GetState(0)
        pulserOn = DBoolean1.GetState(1)
        velocityOn = DBoolean1.GetState(2)
        relativeOn = DBoolean1.GetState(3)
        absoluteOn = DBoolean1.GetState(4)
        ' Only the relative and absolute branches enable CMD_Speed_Profile. The pulser branch
        ' leaves the Play_Key1 and Play_Key2 captions as they already were.
        If homeOn = True And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = False Then
            Play_Key2.Text = "Home Move"
            Play_Key1.Text = "Home Move"
            ' Home mode gives both play buttons the same caption, because it has no forward or
            ' backward direction to choose.
            Single_axis_move_mode(intChoiceAxisNo) = 4
            CMD_Speed_Profile.Enabled = False
        ElseIf homeOn = False And pulserOn = True And velocityOn = False And relativeOn = False And absoluteOn = False Then
            Single_axis_move_mode(intChoiceAxisNo) = 3
            CMD_Speed_Profile.Enabled = False
        ElseIf homeOn = False And pulserOn = False And velocityOn = True And relativeOn = False And absoluteOn = False Then
            Single_axis_move_mode(intChoiceAxisNo) = 2
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            CMD_Speed_Profile.Enabled = False

        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = True And absoluteOn = False Then
            Play_Key2.Text = "Backward Move"
            Play_Key1.Text = "Forward Move"
            Single_axis_move_mode(intChoiceAxisNo) = 1
            CMD_Speed_Profile.Enabled = True

        ElseIf homeOn = False And pulserOn = False And velocityOn = False And relativeOn = False And absoluteOn = True Then
            Play_Key2.Text = "Move to Position2"
            Play_Key1.Text = "Move to Position1"
            Single_axis_move_mode(intChoiceAxisNo) = 0
            CMD_Speed_Profile.Enabled = True

        End If

        ' Both button groups get the same control mode and colours whichever mode was chosen,
        ' including when no case and no branch matched.
        DBoolean2.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.ControlMode = BelbeLia.enumCtrlMode.dbControl
        DBoolean1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean1.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        DBoolean2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
        DBoolean2.TopColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)
        ' Each radio pair is set from one stored value: any nonzero value checks option 1 and zero
        ' checks option 0. For example, repeat mode 1 checks grp_Single_axis_move_repeat_mode_1
        ' and unchecks grp_Single_axis_move_repeat_mode_0.
        grp_Single_axis_move_repeat_mode_1.Checked = CBool(Single_axis_move_repeat_mode(intChoiceAxisNo))
        grp_Single_axis_move_repeat_mode_0.Checked = Not CBool(Single_axis_move_repeat_mode(intChoiceAxisNo))

        grp_Single_axis_move_profile_1.Checked = CBool(Single_axis_move_profile(intChoiceAxisNo))
        grp_Single_axis_move_profile_0.Checked = Not CBool(Single_axis_move_profile(intChoiceAxisNo))

        grp_SVON_logic_1.Checked = CBool(SVON_logic(intChoiceAxisNo))
        grp_SVON_logic_0.Checked = Not CBool(SVON_logic(intChoiceAxisNo))
        ' Str puts a leading space before non-negative numbers and a minus sign before negative
        ' ones, so 100 becomes " 100". The TextChanged handlers convert that text back to a
        ' number.
        Position1.Text = Str(Single_axis_move_position_abs1(intChoiceAxisNo))
        Position2.Text = Str(Single_axis_move_position_abs2(intChoiceAxisNo))
        Distance.Text = Str(Single_axis_move_position_rel(intChoiceAxisNo))
        Start_Velocity.Text = Str(Single_axis_move_speed_min(intChoiceAxisNo))
        Maximum_Velocity.Text = Str(Single_axis_move_speed_max(intChoiceAxisNo))
        T_Acceleration.Text = Str(Single_axis_move_time_acc(intChoiceAxisNo))
        T_Deceleration.Text = Str(Single_axis_move_time_dec(intChoiceAxisNo))
        S_Acceleration.Text = Str(Single_axis_move_s_vsacc(intChoiceAxisNo))
        S_Deceleration.Text = Str(Single_axis_move_s_vsdec(intChoiceAxisNo))
        ' The delay is stored at 1000 times the displayed value: a stored 1500 shows as " 1.5",
        ' and Move_Delay_TextChanged multiplies by 1000 to store it back.
        Move_Delay.Text = Str(Single_axis_move_delay(intChoiceAxisNo) / 1000)
        Text4.Text = Str(Speed_range(intChoiceAxisNo))

        ' With Option Strict Off, a stored profile of 0 compares equal to False. So the S-curve
        ' boxes are disabled only for profile 0 and enabled for any other value, the same rule the
        ' profile radio handlers apply.
        If Single_axis_move_profile(intChoiceAxisNo) = False Then
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        Else
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If

        grp_Fix_speed_flag_1.Checked = CBool(Fix_speed_flag(intChoiceAxisNo))
        grp_Fix_speed_flag_0.Checked = Not CBool(Fix_speed_flag(intChoiceAxisNo))
        ' Both states of DBoolean2 are cleared on every refresh, so the group starts with neither
        ' state set.
        DBoolean2.SetState(0, 0)
        DBoolean2.SetState(1, 0)

        ' Str adds its own leading space, so card 0 gives "Card N0 : Card  0", with two spaces
        ' before the number.
        Operate_Card_Label.Text = "Card N0 : Card " & Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis N0 : Axis " & Str(intChoiceAxisNo)

    End Sub
    ''' <summary>
    ''' Copies the edited text into the first absolute position of the selected axis through
    ''' implicit conversion, which Option Strict Off allows. Text that cannot be converted to the
    ''' array's element type raises an error that jumps to L0, shows a message and leaves the stored
    ''' value unchanged. When para_flag is 1, nothing is copied.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_position_abs1(intChoiceAxisNo) = Position1.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern as Position1_TextChanged, storing the second absolute position of the selected
    ''' axis.
    ''' </summary>
    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_position_abs2(intChoiceAxisNo) = Position2.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the relative move distance of the selected axis.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_position_rel(intChoiceAxisNo) = Distance.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the start velocity, which the display fills from
    ''' Single_axis_move_speed_min.
    ''' </summary>
    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_speed_min(intChoiceAxisNo) = Start_Velocity.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the maximum velocity, which the display fills from
    ''' Single_axis_move_speed_max.
    ''' </summary>
    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_speed_max(intChoiceAxisNo) = Maximum_Velocity.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the acceleration time of the selected axis.
    ''' </summary>
    Private Sub T_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_time_acc(intChoiceAxisNo) = T_Acceleration.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the deceleration time of the selected axis.
    ''' </summary>
    Private Sub T_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_time_dec(intChoiceAxisNo) = T_Deceleration.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the S-curve acceleration value. The box is disabled while the profile
    ''' is 0, so it can only be typed into for other profiles.
    ''' </summary>
    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsacc(intChoiceAxisNo) = S_Acceleration.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same pattern, storing the S-curve deceleration value, with the same enabling rule as
    ''' S_Acceleration.
    ''' </summary>
    Private Sub S_Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Deceleration.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_s_vsdec(intChoiceAxisNo) = S_Deceleration.Text

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Converts the displayed value back to the stored scale before saving it. The text is
    ''' converted to a number before the multiplication, so typing 0.25 stores 250, while
    ''' non-numeric text raises an error and shows the message.
    ''' </summary>
    Private Sub Move_Delay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Move_Delay.TextChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        On Error GoTo L0
        If para_flag = 1 Then Exit Sub
        Single_axis_move_delay(intChoiceAxisNo) = Move_Delay.Text * 1000

        Exit Sub
L0:
        MsgBox("Float Number required ")
        Exit Sub
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both buttons of a pair when the selection moves. Only the button
    ''' that became checked writes, and the one being unchecked does nothing, so each click stores
    ''' the value exactly once.
    ''' </summary>
    Private Sub grp_Single_axis_move_repeat_mode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_0.CheckedChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 0
        End If
    End Sub
    Private Sub grp_Single_axis_move_repeat_mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_repeat_mode_1.CheckedChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo) = 1
        End If
    End Sub
    ''' <summary>
    ''' Sets profile 0 and applies the same enabling test as DisplayData, which disables the S-curve
    ''' acceleration and deceleration boxes.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_0.CheckedChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo) = 0
            If Single_axis_move_profile(intChoiceAxisNo) = False Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sets profile 1, which compares unequal to False, so the test enables the S-curve
    ''' acceleration and deceleration boxes.
    ''' </summary>
    Private Sub grp_Single_axis_move_profile_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grp_Single_axis_move_profile_1.CheckedChanged
        If Not DefInstance.IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            Single_axis_move_profile(intChoiceAxisNo) = 1
            If Single_axis_move_profile(intChoiceAxisNo) = False Then
                S_Acceleration.Enabled = False
                S_Deceleration.Enabled = False
            Else
                S_Acceleration.Enabled = True
                S_Deceleration.Enabled = True
            End If

        End If
    End Sub
End Class
