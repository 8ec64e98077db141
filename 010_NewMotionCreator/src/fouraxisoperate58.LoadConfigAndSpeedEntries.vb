' Keeps the per-axis motion settings in the shared Single_axis_move_* arrays in step with the
' form's four slots of entry boxes, and loads per-axis settings from two ini files in the Windows
' directory, then passes them to the B_8158_* calls. Slot N edits the axis whose index is held in
' intChoiceAxisNoN. A TextChanged handler stores a typed number at that index, or writes the
' stored value back into the box when the text is not numeric. Edits are acted on only while
' DefInstance.IsInitializing is True and para_flag is not 1, and a new maximum speed re-picks the
' chart range through DchartMaxMin. Load_Config58 reads 8158.ini before 8158MC.ini, so a key read
' from both files, such as Home_mode, ends up with the second file's value. Option Strict Off lets
' the handlers read eventSender.Checked late-bound and pass eventSender where a TextBox is
' expected.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form


    Private Sub Maximum_Velocity_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        ' The handler goes on only while DefInstance.IsInitializing is True. At any other time a
        ' change to the box is ignored and nothing is stored.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Any run-time error below jumps to ErrHandler, which shows a message. This includes CDbl
        ' failing on an unreadable box in any of the four slots.
        On Error GoTo ErrHandler
        ' While para_flag is 1, the text is neither checked nor stored, and the chart is left
        ' alone.
        If para_flag = 1 Then Exit Sub
        ' An empty box fails IsNumeric, just as letters do. Clearing the box therefore makes it
        ' show slot 2's stored maximum again at once.
        If IsNumeric(Maximum_Velocity_2.Text) Then       'check ip data   021130
            ' The stored value is written into the shared array at slot 2's axis. Other code that
            ' reads Single_axis_move_speed_max sees the new value straight away.
            Single_axis_move_speed_max(intChoiceAxisNo2) = CDbl(Maximum_Velocity_2.Text)
        Else
            ' Setting Text raises TextChanged again. The re-entered call finds numeric text and
            ' stores the same value back, so the array does not change.
            Maximum_Velocity_2.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        ' Example with boxes 500, 800, 800, 300: slot 1 fails (500 < 800), while slot 2 passes all
        ' three tests, so slot 2's stored maximum is passed to DChartMaxMin. Ties go to the lower
        ' slot. The tests read the boxes' text, but the value passed on is the stored array value.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            ' Reached only when slot 4's box is strictly larger than the other three. For example,
            ' with 900, 400, 500, 900, slot 1 wins the tie instead.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Acceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(T_Acceleration_2.Text) Then       'check ip data   021130
            ' Acceleration and deceleration edits are stored for slot 2's axis only. Unlike
            ' maximum-speed edits, they do not rescale the chart.
            Single_axis_move_time_acc(intChoiceAxisNo2) = CDbl(T_Acceleration_2.Text)
        Else
            ' Restoring the text re-raises TextChanged, which stores the same value again.
            T_Acceleration_2.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Deceleration_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub


        If IsNumeric(T_Deceleration_2.Text) Then       'check ip data   021130
            ' Stored at the same axis index as slot 2's other boxes. Changing intChoiceAxisNo2
            ' makes later edits land on a different axis.
            Single_axis_move_time_dec(intChoiceAxisNo2) = CDbl(T_Deceleration_2.Text)
        Else
            T_Deceleration_2.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo2))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        ' Ignored unless DefInstance.IsInitializing is True, as in the TextChanged handlers. The
        ' para_flag check does not apply to the repeat-mode buttons.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Both buttons of a pair raise CheckedChanged when the choice switches. Only the one that
        ' becomes checked writes: 0 here, or 1 from Repeat_Mode_ON_2.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
    End Sub

    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Checked is read late-bound from eventSender, which is the button that raised the event.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
    End Sub

    Private Sub Start_Velocity_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Start_Velocity_4.Text) Then
            ' Slot 4's boxes each have their own handler. Slot 3's matching boxes go through
            ' Typed_TextChanged and StoreTyped and reach the same result.
            Single_axis_move_speed_min(intChoiceAxisNo4) = CDbl(Start_Velocity_4.Text)
        Else
            ' Writing the stored value back re-raises TextChanged, and the re-entered call stores
            ' that same value.
            Start_Velocity_4.Text = CStr(Single_axis_move_speed_min(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Maximum_Velocity_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(Maximum_Velocity_4.Text) Then
            ' Stored at slot 4's axis before the chart is rescaled, so ScaleChart can pass the new
            ' value.
            Single_axis_move_speed_max(intChoiceAxisNo4) = CDbl(Maximum_Velocity_4.Text)
        Else
            Maximum_Velocity_4.Text = CStr(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
        ' Runs after a store and after a restore alike. An unreadable maximum-speed box in any
        ' slot raises inside ScaleChart and ends in this handler's message.
        ScaleChart()
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Same chart scaling as Maximum_Velocity_2_TextChanged. A box CDbl cannot read raises to the
    ''' caller's error handler.
    ''' </summary>
    Private Sub ScaleChart()
        ' VB's And does not short-circuit, so every CDbl in a condition runs. All four boxes must
        ' hold numbers for any branch to be chosen.
        If CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_1.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        ElseIf CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_3.Text) And CDbl(Maximum_Velocity_2.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        ElseIf CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_1.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_2.Text) And CDbl(Maximum_Velocity_3.Text) >= CDbl(Maximum_Velocity_4.Text) Then
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo3))
        Else
            ' Reached only when slot 4's box is strictly the largest. For example, with 300, 400,
            ' 500, 900 the value stored for slot 4's axis goes to DChartMaxMin.
            DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo4))
        End If
    End Sub

    Private Sub T_Acceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Acceleration_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Acceleration_4.Text) Then
            ' Same pattern as slot 2, keyed by intChoiceAxisNo4.
            Single_axis_move_time_acc(intChoiceAxisNo4) = CDbl(T_Acceleration_4.Text)
        Else
            ' Restored text re-raises TextChanged and stores the unchanged value.
            T_Acceleration_4.Text = CStr(Single_axis_move_time_acc(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub T_Deceleration_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles T_Deceleration_4.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(T_Deceleration_4.Text) Then
            ' Deceleration time for slot 4's axis. It does not affect the chart.
            Single_axis_move_time_dec(intChoiceAxisNo4) = CDbl(T_Deceleration_4.Text)
        Else
            ' An empty or non-numeric box is set back to the stored deceleration time.
            T_Deceleration_4.Text = CStr(Single_axis_move_time_dec(intChoiceAxisNo4))
        End If
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    Private Sub Repeat_Mode_OFF_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Only the newly checked OFF button writes 0. The unchecking event leaves the array alone.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo4) = 0
    End Sub

    Private Sub Repeat_Mode_ON_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_4.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Writes 1 for slot 4's axis when ON becomes checked.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo4) = 1
    End Sub

    ''' <summary>
    ''' Slot 3's boxes, and the S-curve boxes of slots 1 and 2, store what is typed for their slot's
    ''' axis as slot 4's boxes do.
    ''' </summary>
    Private Sub Typed_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity_3.TextChanged, Maximum_Velocity_3.TextChanged, T_Acceleration_3.TextChanged, T_Deceleration_3.TextChanged, S_Acceleration_3.TextChanged, S_Deceleration_3.TextChanged, Distance3.TextChanged, Position3_1.TextChanged, Position3_2.TextChanged, Move_Delay_3.TextChanged, S_Acceleration_1.TextChanged, S_Deceleration_1.TextChanged, S_Acceleration_2.TextChanged, S_Deceleration_2.TextChanged
        ' Select Case True runs the first Case whose test is True. Each test compares the sender
        ' by reference and each box appears once, so exactly the box that changed is handled.
        Select Case True
            ' eventSender is an Object passed to a TextBox parameter, which the run time converts
            ' under Option Strict Off.
            Case eventSender Is Start_Velocity_3 : StoreTyped(eventSender, Single_axis_move_speed_min, intChoiceAxisNo3)
            ' Routed to Single_axis_move_speed_max, which is the array StoreTyped checks before
            ' calling ScaleChart.
            Case eventSender Is Maximum_Velocity_3 : StoreTyped(eventSender, Single_axis_move_speed_max, intChoiceAxisNo3)
            Case eventSender Is T_Acceleration_3 : StoreTyped(eventSender, Single_axis_move_time_acc, intChoiceAxisNo3)
            Case eventSender Is T_Deceleration_3 : StoreTyped(eventSender, Single_axis_move_time_dec, intChoiceAxisNo3)
            Case eventSender Is S_Acceleration_3 : StoreTyped(eventSender, Single_axis_move_s_vsacc, intChoiceAxisNo3)
            Case eventSender Is S_Deceleration_3 : StoreTyped(eventSender, Single_axis_move_s_vsdec, intChoiceAxisNo3)
            Case eventSender Is Distance3 : StoreTyped(eventSender, Single_axis_move_position_rel, intChoiceAxisNo3)
            Case eventSender Is Position3_1 : StoreTyped(eventSender, Single_axis_move_position_abs1, intChoiceAxisNo3)
            Case eventSender Is Position3_2 : StoreTyped(eventSender, Single_axis_move_position_abs2, intChoiceAxisNo3)
            ' Scale 1000: typing 2.5 stores 2500 in Single_axis_move_delay, and a stored 2500 is
            ' shown back as 2.5.
            Case eventSender Is Move_Delay_3 : StoreTyped(eventSender, Single_axis_move_delay, intChoiceAxisNo3, 1000)
            ' The S-curve boxes of slots 1 and 2 are handled here, keyed by those slots' axis
            ' indexes.
            Case eventSender Is S_Acceleration_1 : StoreTyped(eventSender, Single_axis_move_s_vsacc, intChoiceAxisNo1)
            Case eventSender Is S_Deceleration_1 : StoreTyped(eventSender, Single_axis_move_s_vsdec, intChoiceAxisNo1)
            Case eventSender Is S_Acceleration_2 : StoreTyped(eventSender, Single_axis_move_s_vsacc, intChoiceAxisNo2)
            Case eventSender Is S_Deceleration_2 : StoreTyped(eventSender, Single_axis_move_s_vsdec, intChoiceAxisNo2)
        End Select
    End Sub

    ''' <summary>
    ''' What slot 4's TextChanged handlers do, for the box given: the typed number times scale is
    ''' stored at the axis in values (the box shows the delay in 1/1000 of what is stored); text that
    ''' is not a number is replaced by the stored value. A new maximum speed rescales the chart.
    ''' </summary>
    Private Sub StoreTyped(ByVal box As System.Windows.Forms.TextBox, ByVal values() As Double, ByVal axis As Integer, Optional ByVal scale As Double = 1)
        ' The same guards as the per-box handlers, so a box routed through here behaves exactly
        ' like slot 4's boxes.
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Errors raised in ScaleChart come back to this handler as well, so an unreadable
        ' maximum-speed box in any slot shows the message.
        On Error GoTo ErrHandler
        If para_flag = 1 Then Exit Sub
        If IsNumeric(box.Text) Then
            ' values refers to the shared array itself, because arrays are reference types even
            ' when passed ByVal. This assignment therefore updates the setting used across the
            ' form.
            values(axis) = CDbl(box.Text) * scale
        Else
            ' Dividing by scale reverses the store. With scale 1000 and 2500 stored, the box is
            ' set to "2.5", which raises TextChanged and stores 2500 again.
            box.Text = CStr(values(axis) / scale)
        End If
        ' Is compares array identity, so only boxes routed with Single_axis_move_speed_max rescale
        ' the chart. The rescale runs after a restore too.
        If values Is Single_axis_move_speed_max Then ScaleChart()
        Exit Sub
ErrHandler:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The repeat mode of slot 1 and of slot 3, as Repeat_Mode_ON_2 and _OFF_2 set slot 2's: only
    ''' the button that becomes checked writes, 1 for ON and 0 for OFF.
    ''' </summary>
    Private Sub Repeat_Mode_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_1.CheckedChanged, Repeat_Mode_OFF_1.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' If gives 1 when the checked sender is Repeat_Mode_ON_1 and 0 for Repeat_Mode_OFF_1. The
        ' button being unchecked writes nothing.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo1) = If(eventSender Is Repeat_Mode_ON_1, 1, 0)
    End Sub

    Private Sub Repeat_Mode_3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON_3.CheckedChanged, Repeat_Mode_OFF_3.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Same rule for slot 3's axis, using intChoiceAxisNo3.
        If eventSender.Checked Then Single_axis_move_repeat_mode(intChoiceAxisNo3) = If(eventSender Is Repeat_Mode_ON_3, 1, 0)
    End Sub


    ''' <summary>
    ''' Reads hardware settings from 8158.ini and motion settings from 8158MC.ini for each axis of
    ''' each card marked present, then configures those axes through the B_8158_* calls.
    ''' CARDS_PCI_8158_Status and WinDir must already be set, and this fills the Single_axis_move_*
    ''' arrays that the entry boxes edit.
    ''' </summary>
    Sub Load_Config58()
        Dim i As Integer
        Dim j As Integer

        Dim SavedCursor As System.Windows.Forms.Cursor
        Dim Section As String
        Dim Rtnstr As String
        Dim lResult As Long
        Dim KeyName As String
        Dim KeyDefault As String

        ' The current cursor is saved before the wait cursor is shown, so Finally can put back
        ' whatever cursor was there.
        SavedCursor = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' There is no Catch. An exception from a conversion or a driver call ends the load and
        ' reaches the caller after Finally restores the cursor, and axes already handled keep what
        ' was set.
        Try


        ' DesFile is shared state: it names 8158.ini for the first pass and is pointed at
        ' 8158MC.ini for the second.
        DesFile = WinDir + "\8158.ini"

        ' Each read starts from a fresh buffer of NUL characters for GetPrivateProfileString to
        ' fill. A missing key or file returns KeyDefault "0".
        Rtnstr = New String(Chr(0), 255)
        Section = "System"
        KeyName = "MOTIONCREATOR_Ver"
        KeyDefault = "0"
        lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
        Rtnstr = New String(Chr(0), 255)
        Section = "System"
        KeyName = "DRVIER_Ver"
        KeyDefault = "0"
        lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
        Rtnstr = New String(Chr(0), 255)
        Section = "System"
        KeyName = "DLL_Ver"
        KeyDefault = "0"
        lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)

        ' Cards are numbered 0 to MAX_CARDS_PCI_8158 - 1. A card whose status is not True is
        ' skipped, and its axes keep whatever the arrays already held.
        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) = True Then
                ' Each card owns eight consecutive axis numbers. For example, card 1 covers axes 8
                ' to 15, read from sections Axis8 to Axis15.
                For j = 8 * i To 8 * i + 7
                    Section = "Axis" & CStr(j)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ALM_logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' CInt converts the text that was read. Text it cannot convert raises an
                    ' exception that ends the whole load.
                    alm_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ALM_Mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    alm_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "INP_Enable"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    inp_enable(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "INP_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    inp_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "LIMIT_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    LIMIT_Logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "PCS_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    pcs_logic(j) = CInt(Rtnstr)

                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "LTC_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ltc_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ERC_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    erc_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ERC_Pulse_Width"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ERC_Pulse_Width(j) = CInt(Rtnstr)

                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ERC_Mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    erc_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "PLS_Iptmode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    PLS_Iptmode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "PLS_logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    PLS_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "PLS_outmode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    PLS_outmode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Move_Ratio"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' move_ratio is converted with CDbl, so fractional ratios are kept. The logic
                    ' and mode keys go through CInt instead.
                    move_ratio(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "LTC_Src"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ltc_src(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Feedback_Src"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Feedback_Src(j) = CInt(Rtnstr)


                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Home_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Home_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ORG_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    org_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "EZ_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ez_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "EZ_Count"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ez_count(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "ERC_Out"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ERC_Out(j) = CInt(Rtnstr)

                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "PLUS_Limit"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' The limits are kept as Double here and only become integers when they are
                    ' handed to B_8158_set_soft_limit.
                    PLUS_Limit(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "NEG_Limit"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    NEG_Limit(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "FA_Speed"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    FA_Speed(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "SD_Mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    sd_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "SD_Logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    sd_logic(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "SD_Latch"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    sd_latch(j) = CInt(Rtnstr)

                    KeyName = "SVON_logic"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    SVON_logic(j) = CInt(Rtnstr)

                    KeyName = "Limit_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Limit_mode(j) = CInt(Rtnstr)

                    ' A ratio of 0, as from a missing key, becomes 1 before B_8158_set_move_ratio
                    ' receives it.
                    If move_ratio(j) = 0 Then move_ratio(j) = 1
                    ' Speed_range is not a key of 8158.ini. This line only defaults an axis still
                    ' at 0, and the second pass reads the value again and applies the same
                    ' default.
                    If Speed_range(j) = 0 Then Speed_range(j) = 100000
                Next j
            End If
        Next i

        ' The second pass visits the same cards and axes, reads the motion-creator keys, and then
        ' configures each axis from both files.
        DesFile = WinDir + "\8158MC.ini"

        For i = 0 To MAX_CARDS_PCI_8158 - 1
            If CARDS_PCI_8158_Status(i) = True Then
                For j = 8 * i To 8 * i + 7
                    Section = "Axis" & CStr(j)

                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "int_factor"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' int_factor is passed to B_8158_set_motion_int_factor at the end of this
                    ' axis's setup.
                    int_factor(j) = CInt(Rtnstr)

                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Soft_Limit_enable"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Soft_Limit_enable(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Soft_Limit_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Soft_Limit_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "sd_enable"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    sd_enable(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Speed_range"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' A Speed_range of 0, which is what a missing key gives, becomes 100000.
                    Speed_range(j) = CDbl(Rtnstr)
                    If Speed_range(j) = 0 Then Speed_range(j) = 100000
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Fix_speed_flag"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Fix_speed_flag(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    ' These keys fill the Single_axis_move_* arrays that the entry boxes and
                    ' repeat-mode buttons edit later.
                    KeyName = "Single_axis_move_profile"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_profile(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_repeat_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_repeat_mode(j) = CInt(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_position_abs1"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_position_abs1(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_position_abs2"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_position_abs2(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_position_rel"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_position_rel(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_speed_min"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_speed_min(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_speed_max"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_speed_max(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_time_acc"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_time_acc(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_time_dec"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_time_dec(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_s_vsacc"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_s_vsacc(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_s_vsdec"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    Single_axis_move_s_vsdec(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Single_axis_move_delay"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' Stored as read. The Move_Delay_3 box shows this value divided by 1000.
                    Single_axis_move_delay(j) = CDbl(Rtnstr)
                    Rtnstr = New String(Chr(0), 255)
                    KeyName = "Home_mode"
                    KeyDefault = "0"
                    lResult = GetPrivateProfileString(Section, KeyName, KeyDefault, Rtnstr, 256, DesFile)
                    ' Home_mode was also read from 8158.ini. This read replaces it, so the
                    ' 8158MC.ini value is the one passed to B_8158_set_home_config.
                    Home_mode(j) = CInt(Rtnstr)

                    ' Driver setup for an axis starts only after all of that axis's keys from both
                    ' files have been read.
                    Call B_8158_set_limit_logic(j, LIMIT_Logic(j))
                    Call B_8158_set_pcs_logic(j, pcs_logic(j))
                    Call B_8158_set_ltc_logic(j, ltc_logic(j))
                    Call B_8158_set_inp(j, inp_enable(j), inp_logic(j))
                    Call B_8158_set_erc(j, erc_logic(j), ERC_Pulse_Width(j), erc_mode(j))
                    Call B_8158_set_alm(j, alm_logic(j), alm_mode(j))
                    Call B_8158_set_pls_iptmode(j, PLS_Iptmode(j), PLS_logic(j))
                    Call B_8158_set_pls_outmode(j, PLS_outmode(j))
                    Call B_8158_set_move_ratio(j, move_ratio(j))
                    Call B_8158_set_latch_source(j, ltc_src(j))
                    Call B_8158_set_feedback_src(j, Feedback_Src(j))

                    Call B_8158_set_home_config(j, Home_mode(j), org_logic(j), ez_logic(j), ez_count(j), ERC_Out(j))

                    ' CInt rounds to the nearest integer with halves going to even, so 1000.5
                    ' becomes 1000 and 1001.5 becomes 1002. A value outside the Integer range
                    ' throws OverflowException.
                    Call B_8158_set_soft_limit(j, CInt(PLUS_Limit(j)), CInt(NEG_Limit(j)))

                    Call B_8158_set_fa_speed(j, FA_Speed(j))
                    Call B_8158_set_sd(j, sd_logic(j), sd_latch(j), sd_mode(j))
                    Call B_8158_set_limit_mode(j, Limit_mode(j))
                    ' Only the value 1 enables the soft limit, using Soft_Limit_mode. A value of
                    ' 0, or any other value, disables it.
                    If Soft_Limit_enable(j) = 1 Then
                        Call B_8158_enable_soft_limit(j, Soft_Limit_mode(j))
                    Else
                        Call B_8158_disable_soft_limit(j)
                    End If
                    ' sd_enable is passed to B_8158_enable_sd as read, without a check like the
                    ' soft-limit one.
                    Call B_8158_enable_sd(j, sd_enable(j))
                    Call B_8158_set_servo(j, SVON_logic(j))
                    Call B_8158_set_motion_int_factor(j, int_factor(j))
                Next j
                ' Runs once per present card, after its eight axes. Card 0 sets INT_enable(0) and
                ' card 1 sets INT_enable(2), and that element is passed to B_8158_int_control for
                ' card i.
                INT_enable(2 * i) = 1
                Call B_8158_int_control(i, INT_enable(2 * i))

            End If
        Next i
        Finally
        ' Runs whether the load finishes or throws, so the wait cursor is never left showing.
        Me.Cursor = SavedCursor
        End Try
    End Sub

End Class
