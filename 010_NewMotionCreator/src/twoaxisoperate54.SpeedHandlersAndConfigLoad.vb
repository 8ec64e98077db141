' Keeps per-axis motion parameters in step with the two-axis form's text boxes and radio buttons,
' and loads and applies axis configuration for every present card. Each edit handler copies
' numeric text from its box into a shared array slot for the axis picked for that side
' (intChoiceAxisNo1 or intChoiceAxisNo2). If the text is not numeric, the handler puts the stored
' value back into the box. The two maximum-velocity handlers also rescale the chart through
' DChartMaxMin. Load_Config54 fills the same module-level arrays, indexed by axis number, from two
' INI files under WinDir and then programs each axis with B_8154_* calls. Every edit handler
' shares two guards: it acts only while DefInstance.IsInitializing is true and para_flag is not 1.
Partial Friend Class twoaxisoperate54
    Inherits System.Windows.Forms.Form

    '--------Declare for Single Item motion parameter-----------------'

    Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Both boxes are declared WithEvents because the Handles clauses on
    ''' T_Acceleration_2_TextChanged and T_Deceleration_2_TextChanged need WithEvents fields to bind
    ''' to.
    ''' </summary>
    Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Stores the top speed for the axis chosen as side 1, then rescales the chart to the larger of
    ''' the two sides' maximums. Example: box 1 holds 5000 and box 2 holds 8000, so 5000 &gt; 8000
    ''' is false and DChartMaxMin gets side 2's stored maximum of 8000. On a tie, side 2's value is
    ''' used as well.
    ''' </summary>
    Private Sub Maximum_Velocity_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_1.TextChanged
        ' The handler does its work only while DefInstance.IsInitializing is true; at any other
        ' time the edit is ignored and nothing reaches the arrays.
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Any runtime error below jumps to wrong and shows a message instead of propagating, for
        ' example CDbl failing on non-numeric text in Maximum_Velocity_2.
        On Error GoTo wrong

        ' While para_flag is 1 the box text is left as it is and not copied into the arrays, so
        ' code that fills the boxes with that flag set does not write its own values back.
        If para_flag = 1 Then
            Exit Sub
        End If


        ' Numeric text is stored for whichever axis is currently chosen as side 1, so changing
        ' intChoiceAxisNo1 redirects later edits to another axis's slot.
        If IsNumeric(Me.Maximum_Velocity_1.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo1) = Me.Maximum_Velocity_1.Text
        Else
            ' Non-numeric text is replaced by the stored value. Setting Text to a different string
            ' raises TextChanged again, and that second pass finds numeric text and stores it
            ' unchanged.
            Me.Maximum_Velocity_1.Text = Single_axis_move_speed_max(intChoiceAxisNo1)
        End If

        ' add for dynamical update Y axis Max_Min by Max/Min/v

        If CDbl(Me.Maximum_Velocity_1.Text) > CDbl(Me.Maximum_Velocity_2.Text) Then
            ' The chart scale follows the side with the higher maximum. The comparison reads both
            ' boxes, so a non-numeric Maximum_Velocity_2 ends in the error message rather than a
            ' rescale.
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If

        ' A normal exit skips the error label so the message appears only after a runtime error.
        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub


    Private Sub Distance21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If


        Exit Sub

wrong:
        MsgBox("Float Number required ")

    End Sub

    ''' <summary>
    ''' Deceleration time for side 1 follows the same store-or-restore pattern as the velocity
    ''' handlers, without a chart update. Numeric text goes into Single_axis_move_time_dec at
    ''' intChoiceAxisNo1, and anything else is overwritten with the stored value.
    ''' </summary>
    Private Sub T_Deceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If

        ' IsNumeric filters the text first, so the error label is reached only by failures inside
        ' the array assignment itself.
        If IsNumeric(Me.T_Deceleration_1.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo1) = Me.T_Deceleration_1.Text
        Else
            Me.T_Deceleration_1.Text = Single_axis_move_time_dec(intChoiceAxisNo1)
        End If

        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Acceleration time for side 1 uses the store-or-restore pattern, writing into
    ''' Single_axis_move_time_acc at intChoiceAxisNo1.
    ''' </summary>
    Private Sub T_Acceleration_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_1.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If


        If IsNumeric(Me.T_Acceleration_1.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo1) = Me.T_Acceleration_1.Text
        Else
            Me.T_Acceleration_1.Text = Single_axis_move_time_acc(intChoiceAxisNo1)
        End If

        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Start velocity for side 2 is stored into Single_axis_move_speed_min at intChoiceAxisNo2.
    ''' Unlike the maximum boxes, editing it does not rescale the chart.
    ''' </summary>
    Private Sub Start_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If


        If IsNumeric(Me.Start_Velocity_2.Text) Then
            Single_axis_move_speed_min(intChoiceAxisNo2) = Me.Start_Velocity_2.Text
        Else
            Me.Start_Velocity_2.Text = Single_axis_move_speed_min(intChoiceAxisNo2)
        End If

        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Mirrors the side 1 maximum handler for side 2. Both handlers run the same comparison, so the
    ''' chart ends on the same scale whichever box was edited last. Example: 9000 on side 1 against
    ''' 8000 on side 2 passes side 1's stored 9000.
    ''' </summary>
    Private Sub Maximum_Velocity_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Maximum_Velocity_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If


        If IsNumeric(Me.Maximum_Velocity_2.Text) Then
            Single_axis_move_speed_max(intChoiceAxisNo2) = Me.Maximum_Velocity_2.Text
        Else
            Me.Maximum_Velocity_2.Text = Single_axis_move_speed_max(intChoiceAxisNo2)
        End If

        ' add for dynamical update Y axis Max_Min by Max/Min/v

        If CDbl(Me.Maximum_Velocity_1.Text) > CDbl(Me.Maximum_Velocity_2.Text) Then
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo1))
        Else
            Call DChartMaxMin(Single_axis_move_speed_max(intChoiceAxisNo2))
        End If
        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Acceleration time for side 2 is written into Single_axis_move_time_acc at intChoiceAxisNo2,
    ''' or restored from it when the text is not numeric.
    ''' </summary>
    Private Sub T_Acceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Acceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If

        If IsNumeric(Me.T_Acceleration_2.Text) Then
            Single_axis_move_time_acc(intChoiceAxisNo2) = Me.T_Acceleration_2.Text
        Else
            Me.T_Acceleration_2.Text = Single_axis_move_time_acc(intChoiceAxisNo2)
        End If

        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' Deceleration time for side 2 is written into Single_axis_move_time_dec at intChoiceAxisNo2,
    ''' or restored from it when the text is not numeric.
    ''' </summary>
    Private Sub T_Deceleration_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Deceleration_2.TextChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        On Error GoTo wrong

        If para_flag = 1 Then
            Exit Sub
        End If

        If IsNumeric(Me.T_Deceleration_2.Text) Then
            Single_axis_move_time_dec(intChoiceAxisNo2) = Me.T_Deceleration_2.Text
        Else
            Me.T_Deceleration_2.Text = Single_axis_move_time_dec(intChoiceAxisNo2)
        End If

        Exit Sub

wrong:
        MsgBox("Float Number required ")
    End Sub

    ''' <summary>
    ''' The OFF and ON buttons form a pair. Each click raises CheckedChanged on both, but only the
    ''' button becoming checked writes, so one click stores one value. OFF stores 0 into side 2's
    ''' repeat mode.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_OFF_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        ' sender is typed Object, so .Checked is resolved by late binding at run time, which
        ' compiles only with Option Strict Off.
        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 0
        End If
    End Sub

    ''' <summary>
    ''' ON stores 1 into side 2's repeat mode; the unchecked partner's event passes its Checked test
    ''' as false and writes nothing.
    ''' </summary>
    Private Sub Repeat_Mode_ON_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Repeat_Mode_ON_2.CheckedChanged
        If Not DefInstance.IsInitializing Then Exit Sub

        If sender.Checked Then
            Single_axis_move_repeat_mode(intChoiceAxisNo2) = 1
        End If
    End Sub


    ''' <summary>
    ''' Reads two INI files under WinDir and programs every axis of each present card. Pass one
    ''' reads hardware settings from 8154.ini into per-axis arrays. Pass two reads motion settings
    ''' from 8154MC.ini and then sends values from both passes to the card through B_8154_* calls.
    ''' The passes must run in this order, because pass two's calls use arrays that pass one filled.
    ''' </summary>
    Public Sub Load_Config54()
        Dim i, jj As Integer
        Dim temp As String
        Dim result As Long
        Dim al_Section As String
        Dim al_Key As String

        Dim NowCursor As Windows.Forms.Cursor
        ' The current cursor is saved so that Finally can put it back even if a read or a card
        ' call throws.
        NowCursor = Cursor
        Cursor = Cursors.WaitCursor
        Try

        ' DesFile is a shared field naming the file that each GetPrivateProfileString call reads;
        ' it is reassigned before pass two.
        DesFile = WinDir & "\8154.ini"

        ' read General parameter
        temp = New String(Chr(0), 255)
        al_Section = "System"
        al_Key = "MOTIONCREATOR_Ver"
        ' GetPrivateProfileString copies the value of al_Key in section al_Section into temp, or
        ' the default "0" when the section or key is absent, and returns the count of characters
        ' copied. temp is refilled with NUL characters before each call so it serves as the output
        ' buffer.
        result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)
        temp = New String(Chr(0), 255)
        al_Section = "System"
        al_Key = "DRVIER_Ver"
        result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)
        temp = New String(Chr(0), 255)
        al_Section = "System"
        al_Key = "DLL_Ver"
        result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)
        'end read


        For i = 0 To MAX_CARDS_PCI_8154 - 1

            ' Only cards flagged in CARDS_PCI_8154_Status are read; the axis slots of absent cards
            ' keep whatever they already held.
            If CARDS_PCI_8154_Status(i) Then

                al_Section = "Card" & CStr(i)

                ' Each card owns four consecutive axis numbers: card 0 has axes 0 to 3, card 1 has
                ' axes 4 to 7, and card 2 has axes 8 to 11.
                For jj = (4 * i) To (4 * i + 3)
                    ' The section is named per axis, for example [Axis5] for card 1's second axis,
                    ' so the card section name set just above is never used for lookups.
                    al_Section = "Axis" & CStr(jj)
                    temp = New String(Chr(0), 255)
                    al_Key = "ALM_logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' Each value goes into its array exactly as read; a key missing from the file
                    ' leaves the default "0".
                    alm_logic(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "ALM_Mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    alm_mode(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "INP_Enable"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    inp_enable(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "INP_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    inp_logic(jj) = temp
                    temp = New String(Chr(0), 255)

                    al_Key = "LIMIT_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    LIMIT_Logic(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "PCS_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    pcs_logic(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "LTC_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ltc_logic(jj) = temp
                    temp = New String(Chr(0), 255)
                    al_Key = "ERC_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    erc_logic(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "ERC_Pulse_Width"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ERC_Pulse_Width(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "ERC_Mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    erc_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "PLS_Iptmode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    PLS_Iptmode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "PLS_logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    PLS_logic(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "PLS_outmode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    PLS_outmode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Move_Ratio"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    move_ratio(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "LTC_Src"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ltc_src(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Feedback_Src"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Feedback_Src(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Home_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Home_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "ORG_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    org_logic(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "EZ_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ez_logic(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "EZ_Count"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ez_count(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "ERC_Out"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ERC_Out(jj) = temp

                    'end read

                    '-----------read soft limit positive-------
                    temp = New String(Chr(0), 255)
                    al_Key = "PLUS_Limit"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' Positive and negative soft-limit positions are only stored here; they reach
                    ' the card in pass two through B_8154_set_soft_limit, and are switched on only
                    ' if Soft_Limit_enable is 1.
                    PLUS_Limit(jj) = temp

                    '-----------read soft limit negative--------------------------------
                    temp = New String(Chr(0), 255)
                    al_Key = "NEG_Limit"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    NEG_Limit(jj) = temp
                    'end read

                    '-----------read DP FA_Speed positive-------
                    temp = New String(Chr(0), 255)
                    al_Key = "FA_Speed"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    FA_Speed(jj) = temp
                    'end read

                    '------------------read  S_D parameter--------------------------
                    temp = New String(Chr(0), 255)
                    al_Key = "SD_Mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' The SD_Mode, SD_Logic and SD_Latch values read here are passed together to
                    ' B_8154_set_sd in pass two, in the order logic, latch, mode.
                    sd_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "SD_Logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    sd_logic(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "SD_Latch"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    sd_latch(jj) = temp


                    al_Key = "SVON_logic"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    SVON_logic(jj) = temp

                    al_Key = "Limit_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Limit_mode(jj) = temp

                    ' A missing Move_Ratio key yields the default "0". A stored 0 is replaced by 1
                    ' before B_8154_set_move_ratio sends it, so an absent key means a ratio of 1.
                    If move_ratio(jj) = 0 Then move_ratio(jj) = 1

                    ' Speed_range is not read in this pass. A zero slot gets 100000 here, and pass
                    ' two reads the key again and repeats the same check.
                    If Speed_range(jj) = 0 Then
                        Speed_range(jj) = 100000
                    End If

                Next


            End If

        Next

        ' Pass two switches DesFile to 8154MC.ini and walks the same present cards and axis
        ' numbers as pass one.
        DesFile = WinDir & "\8154MC.ini"

        For i = 0 To MAX_CARDS_PCI_8154 - 1

            If CARDS_PCI_8154_Status(i) Then

                al_Section = "Card" & CStr(i)

                ' Axis numbers again run from 4*i to 4*i+3, so each axis read here matches the
                ' slots pass one filled for the same card.
                For jj = (4 * i) To (4 * i + 3)
                    al_Section = "Axis" & CStr(jj)

                    temp = New String(Chr(0), 255)
                    al_Key = "int_factor"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    int_factor(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Soft_Limit_enable"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Soft_Limit_enable(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Soft_Limit_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Soft_Limit_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "sd_enable"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    sd_enable(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Speed_range"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' A missing key stores 0, which the check below turns into 100000.
                    Speed_range(jj) = temp
                    If Speed_range(jj) = 0 Then
                        Speed_range(jj) = 100000
                    End If

                    temp = New String(Chr(0), 255)
                    al_Key = "Fix_speed_flag"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Fix_speed_flag(jj) = temp


                    '--------------Varial for Single item Motion parameter---------------

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_profile"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' These single-axis motion values are the ones the edit handlers above change
                    ' afterwards, for example Single_axis_move_speed_max and
                    ' Single_axis_move_time_acc for the chosen axes.
                    Single_axis_move_profile(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_repeat_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' Repeat mode read here is the 0 or 1 that the OFF and ON radio handlers later
                    ' overwrite for side 2's axis.
                    Single_axis_move_repeat_mode(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_position_abs1"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_position_abs1(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_position_abs2"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_position_abs2(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_position_rel"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_position_rel(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_speed_min"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_speed_min(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_speed_max"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_speed_max(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_time_acc"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_time_acc(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_time_dec"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_time_dec(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_s_vsacc"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_s_vsacc(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_s_vsdec"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_s_vsdec(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Single_axis_move_delay"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    Single_axis_move_delay(jj) = temp

                    temp = New String(Chr(0), 255)
                    al_Key = "Home_mode"
                    result = GetPrivateProfileString(al_Section, al_Key, "0", temp, 256, DesFile)

                    ' Home_mode was already read from 8154.ini. This read replaces it, so
                    ' B_8154_set_home_config receives the 8154MC.ini value, or 0 when that file
                    ' lacks the key.
                    Home_mode(jj) = temp

                    ' From here each axis is programmed with values from both passes, one B_8154_*
                    ' call per setting group, all before the card's interrupt control call below.
                    Call B_8154_set_limit_logic(jj, LIMIT_Logic(jj))
                    Call B_8154_set_pcs_logic(jj, pcs_logic(jj))
                    Call B_8154_set_ltc_logic(jj, ltc_logic(jj))
                    Call B_8154_set_inp(jj, inp_enable(jj), inp_logic(jj))
                    Call B_8154_set_erc(jj, erc_logic(jj), ERC_Pulse_Width(jj), erc_mode(jj))
                    Call B_8154_set_alm(jj, alm_logic(jj), alm_mode(jj))
                    Call B_8154_set_pls_iptmode(jj, PLS_Iptmode(jj), PLS_logic(jj))

                    Call B_8154_set_pls_outmode(jj, PLS_outmode(jj))

                    ' move_ratio is at least 1 here because of the zero check in pass one.
                    Call B_8154_set_move_ratio(jj, move_ratio(jj))
                    Call B_8154_set_latch_source(jj, ltc_src(jj))
                    Call B_8154_set_feedback_src(jj, Feedback_Src(jj))

                    '------------ set Home config-------------------------------------


                    Call B_8154_set_home_config(jj, Home_mode(jj), org_logic(jj), ez_logic(jj), ez_count(jj), ERC_Out(jj))

                    '------------set Soft_Limit---------------
                    Call B_8154_set_soft_limit(jj, PLUS_Limit(jj), NEG_Limit(jj))

                    '------------set   FA_Speed----------------
                    Call B_8154_set_fa_speed(jj, FA_Speed(jj))

                    '------------ set  S_D config -------------
                    Call B_8154_set_sd(jj, sd_logic(jj), sd_latch(jj), sd_mode(jj))


                    '-------------------------------set Limit Mode
                    Call B_8154_set_limit_mode(jj, Limit_mode(jj))

                    '--------------------------- enable soft limit function -----------------------------


                    If Soft_Limit_enable(jj) = 1 Then
                        ' Only a stored value of 1 enables soft limits, using Soft_Limit_mode; any
                        ' other value, including the default 0, disables them.
                        Call B_8154_enable_soft_limit(jj, Soft_Limit_mode(jj))
                    Else
                        Call B_8154_disable_soft_limit(jj)
                    End If


                    ' SD is switched on or off with the raw sd_enable value, after B_8154_set_sd
                    ' has already set its logic, latch and mode.
                    Call B_8154_enable_sd(jj, sd_enable(jj))

                    ' The servo output is set from SVON_logic as read, with no check on its value.
                    Call B_8154_set_servo(jj, SVON_logic(jj))
                    ' The interrupt factor is set last for each axis, before interrupts are
                    ' enabled for the whole card.
                    Call B_8154_set_motion_int_factor(jj, int_factor(jj))
                Next jj
                ' Once all four axes of card i are set, interrupts are enabled for that card.
                ' INT_enable is indexed by 2*i, so card 1 uses slot 2 and card 3 uses slot 6, and
                ' the card number i goes to B_8154_int_control.
                INT_enable(2 * i) = 1
                Call B_8154_int_control(i, INT_enable(2 * i))

            End If

        Next i


        ' The cursor is restored however the load ends.
        Finally
        Cursor = NowCursor 'NewlyCursor reset
        End Try
    End Sub

End Class
