Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate58
    Inherits System.Windows.Forms.Form

#Region "Data Declration"
    ''' <summary>
    ''' Boxes ending in "_1" read and write the entries of axis intChoiceAxisNo1, and those ending
    ''' in "_2" the entries of intChoiceAxisNo2.
    ''' </summary>
    Public WithEvents Start_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox

    'Axis Configuration
    'Single Move

#End Region

#Region "Parameter Change Related Subroutines"
    '-----------------------------------------------------------------------------------------------------------------------
    Private Sub Maximum_Velocity_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        ' Each handler here checks DefInstance.IsInitializing first and goes on only when it is
        ' True. When it is False, the handler returns before the error handler is set, so no text
        ' is read, nothing is stored and the chart stays as it is.
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        ' Any conversion or chart error below ends at the message instead of leaving the handler.
        On Error GoTo Err_Handler
        ' While para_flag is 1 the new text is ignored, so neither the stored value nor the chart
        ' changes.
        If para_flag = 1 Then Exit Sub

        ' IsNumeric is tested before CDbl, so the conversion on the next line cannot fail for this
        ' box. Text such as 2500.5 is stored as typed, with no range check, so zero or a negative
        ' speed reaches the array too.
        If IsNumeric(Maximum_Velocity_1.Text) Then
            ' The slot written depends on intChoiceAxisNo1 at the moment of the edit. If the
            ' chosen axis changes and the user then types, the new axis's entry is updated and the
            ' previous axis keeps its old value.
            Single_axis_move_speed_max(intChoiceAxisNo1) = CDbl(Maximum_Velocity_1.Text)
        Else
            ' Writing the stored value back changes the text, which raises TextChanged again. That
            ' second pass finds numeric text and stores the same value.
            Maximum_Velocity_1.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo1))
        End If

        ' The chart is scaled to the larger of the two maximum speeds. For example, 5000 on axis 1
        ' and 8000 on axis 2 gives a scale of 8000, and a tie uses axis 2's value. If either box
        ' does not hold a number, CDbl fails and control goes to the message.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            ' DChartMaxMin receives the stored array value, not the box text. After a numeric edit
            ' both hold the same number. After a reverted edit, the array value is the one just
            ' written back into the box.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If


        ' Exit Sub keeps the normal path from falling through into the message below.
        Exit Sub
Err_Handler:
        ' The message is the only report of a failure. Anything stored before the error stays
        ' stored. If box 2 holds non-numeric text, the new axis-1 speed is already in the array
        ' when the comparison fails, but the chart is not rescaled.
        MsgBox("Float Number required ")
    End Sub

    Private Sub Distance21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub
        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Deceleration edits update only the time array. They do not touch the chart, unlike the
    ''' maximum-speed handlers.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub
        ' Non-numeric text is replaced by the stored time, so the array only ever receives values
        ' that IsNumeric accepted.
        If IsNumeric(T_Deceleration_1.Text) Then
            ' The typed time is stored without any range check, so 0 or a negative deceleration
            ' time is accepted into the slot for intChoiceAxisNo1.
            Single_axis_move_time_dec(intChoiceAxisNo1) = CDbl(T_Deceleration_1.Text)
        Else
            ' Writing the stored time back raises TextChanged again. That pass sees numeric text
            ' and stores the same time, so the slot ends unchanged and the box shows the previous
            ' value.
            T_Deceleration_1.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo1))
        End If

        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Acceleration_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_1.Text) Then
            ' This is the same slot that Load_Config58 fills from the Single_axis_move_time_acc
            ' key of 8158MC.ini. An edit here replaces the loaded value until the next load.
            Single_axis_move_time_acc(intChoiceAxisNo1) = CDbl(T_Acceleration_1.Text)
        Else
            ' Non-numeric text is replaced by the stored acceleration time. The nested TextChanged
            ' that this raises stores that same value again.
            T_Acceleration_1.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo1))
        End If

        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Start_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_2.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub

        ' The start speed is kept for axis intChoiceAxisNo2. Unlike the maximum speed, it does not
        ' rescale the chart.
        If IsNumeric(Start_Velocity_2.Text) Then
            ' Single_axis_move_speed_min is also filled by Load_Config58, so the start speed typed
            ' here holds only until the configuration is loaded again.
            Single_axis_move_speed_min(intChoiceAxisNo2) = CDbl(Start_Velocity_2.Text)
        Else
            ' Reverting the box raises TextChanged once more. The second pass finds numeric text
            ' and rewrites the same start speed.
            Start_Velocity_2.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo2))
        End If

        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Maximum_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub

        If IsNumeric(Maximum_Velocity_2.Text) Then
            ' If intChoiceAxisNo1 and intChoiceAxisNo2 hold the same number, both maximum boxes
            ' write one slot, and the last edited box decides the stored speed.
            Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
        Else
            Maximum_Velocity_2.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If


        ' Same rule as for axis 1: the chart takes the larger maximum speed, so it shows both axes
        ' whichever box was edited.
        If CDbl(Maximum_Velocity_1.Text) > CDbl(Maximum_Velocity_2.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If


        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_2.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_2.Text) Then
            ' Axis-2 acceleration time goes into the intChoiceAxisNo2 slot. It has the same rules
            ' as axis 1: no range check, and non-numeric text is reverted.
            Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Else
            T_Acceleration_2.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo2))
        End If

        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_2.TextChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        On Error GoTo Err_Handler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration_2.Text) Then
            ' The deceleration time for intChoiceAxisNo2 is stored as typed. It is not used for
            ' the chart or sent to the card by this handler.
            Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo2))
        End If

        Exit Sub
Err_Handler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' eventSender is typed as Object, and its Checked property is read late-bound, which Option
    ''' Strict Off allows.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        ' CheckedChanged also fires when the button is cleared, so only a checked button writes.
        ' The stored mode is 0 for OFF.
        If eventSender.Checked Then
            ' The OFF and ON buttons write the same slot, so the last button checked decides the
            ' repeat mode stored for intChoiceAxisNo2.
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
        End If
    End Sub

    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged

        If (Not DefInstance.IsInitializing) Then
            Return
        End If
        ' Only the checked state writes, storing 1 for ON. Clearing this button leaves the value
        ' to the OFF handler.
        If eventSender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
        End If
    End Sub

#End Region
#Region "Configuration Load and Save Related Subroutines"
    '-----------------------------------------------------------------------------------------------------------------------
    Sub Load_Config58()
        ' In VB.NET this one Dim makes both crd and axis Integer.
        Dim crd, axis As Integer
        Dim AxisStr As String
        Dim RetVal As Long
        Dim strData As String
        Dim SaveCursor As System.Windows.Forms.Cursor

        ' The previous cursor is kept so it can be put back once every present card has been
        ' configured.
        SaveCursor = Me.Cursor
        ' The wait cursor stays up while both ini files are read and every axis of each present
        ' card is configured.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The Try has only a Finally. A conversion error below still leaves this routine and
        ' reaches the caller, but the cursor is restored first.
        Try
        ' DesFile is not declared in this routine, so it is state shared beyond it. It is left
        ' holding the 8158MC.ini path when the routine ends.
        DesFile = WinDir & "\8158.ini"

        strData = New String(Chr(0), 255)

        RetVal = GetPrivateProfileString("System", "MOTIONCREATOR_Ver", "0", strData, 256, DesFile)
        strData = New String(Chr(0), 255)
        RetVal = GetPrivateProfileString("System", "DRVIER_Ver", "0", strData, 256, DesFile)
        strData = New String(Chr(0), 255)
        RetVal = GetPrivateProfileString("System", "DLL_Ver", "0", strData, 256, DesFile)

        ' CARDS_PCI_8158_Status must already be filled before this call. Both passes use it to
        ' choose which cards are read and configured.
        For crd = 0 To MAX_CARDS_PCI_8158 - 1
            ' Cards whose status is False are skipped, and their axis entries keep whatever the
            ' arrays held before.
            If CARDS_PCI_8158_Status(crd) = True Then
                ' Card crd owns eight consecutive axis numbers, so card 1 covers Axis8 to Axis15,
                ' and every per-axis array must hold at least 8 * MAX_CARDS_PCI_8158 entries.
                For axis = (8 * crd) To (8 * crd + 7)
                    ' CStr adds no padding, so axis 10 reads section Axis10. The ini sections must
                    ' use global axis numbers, not numbers counted within each card.
                    AxisStr = "Axis" & (CStr(axis))

                    ' Each read starts from a fresh buffer of Chr(0) characters, so text left from
                    ' the previous key is not mixed into this one.
                    strData = New String(Chr(0), 255)
                    ' When the key is absent the default "0" is returned, so a missing setting
                    ' becomes 0.
                    RetVal = GetPrivateProfileString(AxisStr, "ALM_logic", "0", strData, 256, DesFile)
                    ' If the text cannot be converted, CInt raises an error. With no Catch, the
                    ' routine stops at this axis, and the remaining axes and the whole second pass
                    ' are not configured.
                    alm_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ALM_Mode", "0", strData, 256, DesFile)
                    alm_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "INP_Enable", "0", strData, 256, DesFile)
                    inp_enable(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "INP_Logic", "0", strData, 256, DesFile)
                    inp_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "LIMIT_Logic", "0", strData, 256, DesFile)
                    LIMIT_Logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "PCS_Logic", "0", strData, 256, DesFile)
                    pcs_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "LTC_Logic", "0", strData, 256, DesFile)
                    ltc_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ERC_Logic", "0", strData, 256, DesFile)
                    erc_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ERC_Pulse_Width", "0", strData, 256, DesFile)
                    ERC_Pulse_Width(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ERC_Mode", "0", strData, 256, DesFile)
                    erc_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "PLS_Iptmode", "0", strData, 256, DesFile)
                    PLS_Iptmode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "PLS_logic", "0", strData, 256, DesFile)
                    PLS_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "PLS_outmode", "0", strData, 256, DesFile)
                    PLS_outmode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Move_Ratio", "0", strData, 256, DesFile)
                    ' Move_Ratio is read with CDbl, so fractional ratios such as 0.5 are kept
                    ' rather than rounded the way the CInt reads around it would round them.
                    move_ratio(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "LTC_Src", "0", strData, 256, DesFile)
                    ltc_src(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Feedback_Src", "0", strData, 256, DesFile)
                    Feedback_Src(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Home_mode", "0", strData, 256, DesFile)
                    Home_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ORG_Logic", "0", strData, 256, DesFile)
                    org_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "EZ_Logic", "0", strData, 256, DesFile)
                    ez_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "EZ_Count", "0", strData, 256, DesFile)
                    ez_count(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "ERC_Out", "0", strData, 256, DesFile)
                    ERC_Out(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "PLUS_Limit", "0", strData, 256, DesFile)
                    ' PLUS_Limit and NEG_Limit are kept as Double here. They are narrowed to
                    ' Integer only when passed to set_soft_limit.
                    PLUS_Limit(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "NEG_Limit", "0", strData, 256, DesFile)
                    NEG_Limit(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "FA_Speed", "0", strData, 256, DesFile)
                    ' FA_Speed is read as Double and later passed to set_fa_speed unchanged, with
                    ' no rounding.
                    FA_Speed(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "SD_Mode", "0", strData, 256, DesFile)
                    sd_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "SD_Logic", "0", strData, 256, DesFile)
                    sd_logic(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "SD_Latch", "0", strData, 256, DesFile)
                    sd_latch(axis) = CInt(strData)

                    RetVal = GetPrivateProfileString(AxisStr, "SVON_logic", "0", strData, 256, DesFile)
                    SVON_logic(axis) = CInt(strData)
                    RetVal = GetPrivateProfileString(AxisStr, "Limit_mode", "0", strData, 256, DesFile)
                    Limit_mode(axis) = CInt(strData)

                    ' A missing or zero Move_Ratio is forced to 1.0, so an absent key never sends
                    ' a zero ratio to set_move_ratio.
                    If move_ratio(axis) = 0.0# Then move_ratio(axis) = 1.0#

                    If Speed_range(axis) = 0.0# Then Speed_range(axis) = 100000.0#
                Next
            End If
        Next 'crd

        ' The first pass above only fills the arrays. Nothing reaches the card until this second
        ' pass over 8158MC.ini.
        DesFile = WinDir & "\8158MC.ini"

        ' This pass uses the same card and axis ranges as the first, so every axis configured here
        ' has already had its 8158.ini values read.
        For crd = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(crd) = True Then
                For axis = (8 * crd) To (8 * crd + 7)
                    AxisStr = "Axis" & (CStr(axis))
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "int_factor", "0", strData, 256, DesFile)
                    ' int_factor is read here and sent last for the axis, through
                    ' set_motion_int_factor.
                    int_factor(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Soft_Limit_enable", "0", strData, 256, DesFile)
                    Soft_Limit_enable(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Soft_Limit_mode", "0", strData, 256, DesFile)
                    Soft_Limit_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "sd_enable", "0", strData, 256, DesFile)
                    sd_enable(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Speed_range", "0", strData, 256, DesFile)
                    Speed_range(axis) = CDbl(strData)
                    ' A missing or zero Speed_range becomes 100000. For example, a section without
                    ' the key gives 100000 for that axis.
                    If Speed_range(axis) = 0.0# Then Speed_range(axis) = 100000.0#
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Fix_speed_flag", "0", strData, 256, DesFile)
                    Fix_speed_flag(axis) = CInt(strData)

                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_profile", "0", strData, 256, DesFile)
                    ' The Single_axis_move_* values are only stored by this routine and never sent
                    ' to the card here. The speed and time handlers above edit these same slots
                    ' afterwards.
                    Single_axis_move_profile(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_mode", "0", strData, 256, DesFile)
                    Single_axis_move_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_repeat_mode", "0", strData, 256, DesFile)
                    Single_axis_move_repeat_mode(axis) = CInt(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_position_abs1", "0", strData, 256, DesFile)
                    Single_axis_move_position_abs1(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_position_abs2", "0", strData, 256, DesFile)
                    Single_axis_move_position_abs2(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_position_rel", "0", strData, 256, DesFile)
                    Single_axis_move_position_rel(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_speed_min", "0", strData, 256, DesFile)
                    Single_axis_move_speed_min(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_speed_max", "0", strData, 256, DesFile)
                    ' This is the value that Maximum_Velocity_1 and Maximum_Velocity_2 write back
                    ' when they are given non-numeric text.
                    Single_axis_move_speed_max(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_time_acc", "0", strData, 256, DesFile)
                    Single_axis_move_time_acc(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_time_dec", "0", strData, 256, DesFile)
                    Single_axis_move_time_dec(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_s_vsacc", "0", strData, 256, DesFile)
                    Single_axis_move_s_vsacc(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_s_vsdec", "0", strData, 256, DesFile)
                    Single_axis_move_s_vsdec(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    RetVal = GetPrivateProfileString(AxisStr, "Single_axis_move_delay", "0", strData, 256, DesFile)
                    Single_axis_move_delay(axis) = CDbl(strData)
                    strData = New String(Chr(0), 255)
                    ' Home_mode is read a second time, so the value from 8158MC.ini, or 0 when the
                    ' key is absent, replaces the one taken from 8158.ini before set_home_config
                    ' uses it.
                    RetVal = GetPrivateProfileString(AxisStr, "Home_mode", "0", strData, 256, DesFile)
                    Home_mode(axis) = CInt(strData)

                    '------------------------------------------------setting-----------------------------------------
                    PCI_8158.B_8158_set_limit_logic(axis, LIMIT_Logic(axis))
                    PCI_8158.B_8158_set_pcs_logic(axis, pcs_logic(axis))
                    PCI_8158.B_8158_set_ltc_logic(axis, ltc_logic(axis))
                    ' set_inp takes the enable flag and the logic together, and both come from
                    ' 8158.ini.
                    PCI_8158.B_8158_set_inp(axis, inp_enable(axis), inp_logic(axis))
                    PCI_8158.B_8158_set_erc(axis, erc_logic(axis), ERC_Pulse_Width(axis), erc_mode(axis))
                    PCI_8158.B_8158_set_alm(axis, alm_logic(axis), alm_mode(axis))

                    PCI_8158.B_8158_set_pls_iptmode(axis, PLS_Iptmode(axis), PLS_logic(axis))
                    PCI_8158.B_8158_set_pls_outmode(axis, PLS_outmode(axis))

                    ' move_ratio is at least never zero here, because the first pass forces 0 to
                    ' 1.0.
                    PCI_8158.B_8158_set_move_ratio(axis, move_ratio(axis))

                    PCI_8158.B_8158_set_latch_source(axis, ltc_src(axis))
                    PCI_8158.B_8158_set_feedback_src(axis, Feedback_Src(axis))

                    ' Home_mode here is the 8158MC.ini value. org_logic, ez_logic, ez_count and
                    ' ERC_Out still come from 8158.ini.
                    PCI_8158.B_8158_set_home_config(axis, Home_mode(axis), org_logic(axis), ez_logic(axis), ez_count(axis), ERC_Out(axis))

                    ' CInt rounds the limits to whole numbers with banker's rounding, so 12.5
                    ' becomes 12 and 13.5 becomes 14. A value outside the Integer range raises an
                    ' error, and this routine has no handler for it.
                    PCI_8158.B_8158_set_soft_limit(axis, CInt(PLUS_Limit(axis)), CInt(NEG_Limit(axis)))
                    PCI_8158.B_8158_set_fa_speed(axis, FA_Speed(axis))

                    PCI_8158.B_8158_set_sd(axis, sd_logic(axis), sd_latch(axis), sd_mode(axis))

                    PCI_8158.B_8158_set_limit_mode(axis, Limit_mode(axis))

                    ' Only a flag of exactly 1 enables soft limits. Any other value disables
                    ' them.
                    If Soft_Limit_enable(axis) = 1 Then
                        ' Soft_Limit_mode is sent only when enabling. On the disable path it stays
                        ' in the array unused.
                        PCI_8158.B_8158_enable_soft_limit(axis, Soft_Limit_mode(axis))
                    Else
                        PCI_8158.B_8158_disable_soft_limit(axis)
                    End If

                    ' This call is made for every axis whatever the stored value is.
                    PCI_8158.B_8158_enable_sd(axis, sd_enable(axis))

                    ' The servo call receives SVON_logic exactly as CInt converted it from
                    ' 8158.ini.
                    PCI_8158.B_8158_set_servo(axis, SVON_logic(axis))
                    PCI_8158.B_8158_set_motion_int_factor(axis, int_factor(axis))

                Next

                'Card Configuration
                INT_enable(2 * crd) = 1
                ' Interrupt control is sent once per card, after all eight of its axes are set.
                ' The value stored just before it is always 1, so this call is never made with 0.
                PCI_8158.B_8158_int_control(crd, INT_enable(2 * crd))

            End If
        Next

        Finally
        ' This runs on normal completion and after an exception alike, so a failed load does not
        ' leave the wait cursor showing.
        Me.Cursor = SaveCursor
        End Try
    End Sub
#End Region
End Class
