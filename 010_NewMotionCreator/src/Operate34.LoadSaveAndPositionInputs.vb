' Runs a motion-control settings form that lets the user choose a card and axis, edit that axis's
' motion parameters, and keep them in a text file named 8134.par under WinDir. All settings live
' in shared arrays indexed as card * 4 + axis-on-card. Load reads the file, or fills defaults when
' it is missing, and then calls ConfigurateData to push the selected axis's settings to the
' hardware and DisplayData to fill the controls. The edit handlers write user input back into
' those arrays only after Load has set IsInitializing to True. Changing card or axis stops the
' current axis before it reconfigures and redraws, and Memorize_Parameter writes the arrays back
' in the same order that Load reads them.
Partial Friend Class Operate34
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives one lazily created shared form, and builds a new one when none exists or the old one
    ''' was disposed. m_InitializingDefInstance is True only while the constructor runs. Assigning
    ''' the property replaces the cached form, so the next read returns that instance.
    ''' </summary>
    Public Shared Property DefInstance() As Operate34
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Operate34()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Operate34)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Gates every edit handler below: they store input only while this is True. Load sets it True
    ''' as its last step, and closing sets it False, so the control updates made during Load do not
    ''' write back into the arrays.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    ''' <summary>
    ''' Stops the current axis (v_stop with 0.1) before changing the selection so that no move keeps
    ''' running on an axis the form no longer shows. ConfigurateData runs before DisplayData so the
    ''' hardware holds the new axis's settings by the time its values appear.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        Call v_stop(intChoiceAxisNo, 0.1)
        in_move = 0
        Call NextChoiceCardNo(CARDS_PCI_8134_Status)
        Call ConfigurateData()
        Call DisplayData()
        Call DisplayCardInfo()
    End Sub

    Private Sub Operate34_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' X and k are Byte loop counters, so MAX_PCI_CARDS must stay within Byte range.
        Dim X, k As Byte
        System.Threading.Thread.Sleep(100)
        ' Starts on the first axis of the last card. For example, if MAX_CARDS_PCI_8134 is 2, the
        ' card is 1 and the axis is (2 - 1) * 4 = 4.
        intChoiceCardNo = MAX_CARDS_PCI_8134 - 1
        intChoiceAxisNo = (MAX_CARDS_PCI_8134 - 1) * 4
        Current_INT_Axis = 0

        ' The threads have to exist before they are started, so Create_Thread34 must come before
        ' both Start calls.
        Call Create_Thread34()
        thread_0.Start()
        IntThread_0.Start()

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)

        ' Load_Config34 runs before the parameter file is read. ConfigurateData later depends on
        ' the *_340 arrays that it presumably fills.
        Call Load_Config34()

        DesFile = WinDir & "\8134.par"
        ' An empty result from Dir$ means the file is missing, and the Else branch then supplies
        ' defaults instead.
        If Dir$(DesFile, FileAttribute.Normal) <> "" Then 'file exist?
            FileOpen(2, DesFile, OpenMode.Input, OpenAccess.Read)
            ' Finally releases file number 2 even when Input fails partway, for example on a short
            ' file. The exception still leaves Load.
            Try
            ' For each card the file holds 15 groups of four values, 60 values per card, in a
            ' fixed order that must match Memorize_Parameter_Click. Card 1, axis 2 maps to index 1
            ' * 4 + 2 = 6.
            For X = 0 To MAX_PCI_CARDS - 1
                Input(2, Pos_Err_Range(X * 4 + 0))
                Input(2, Pos_Err_Range(X * 4 + 1))
                Input(2, Pos_Err_Range(X * 4 + 2))
                Input(2, Pos_Err_Range(X * 4 + 3))
                Input(2, Move_Mode(X * 4 + 0))
                Input(2, Move_Mode(X * 4 + 1))
                Input(2, Move_Mode(X * 4 + 2))
                Input(2, Move_Mode(X * 4 + 3))
                ' Move_Mode values are read to keep the file position aligned, then cleared, so
                ' every axis starts in mode 0 whatever was saved.
                Move_Mode(X * 4 + 0) = 0
                Move_Mode(X * 4 + 1) = 0
                Move_Mode(X * 4 + 2) = 0
                Move_Mode(X * 4 + 3) = 0
                Input(2, Repeat_Mode(X * 4 + 0))
                Input(2, Repeat_Mode(X * 4 + 1))
                Input(2, Repeat_Mode(X * 4 + 2))
                Input(2, Repeat_Mode(X * 4 + 3))
                Input(2, Curve_Mode(X * 4 + 0))
                Input(2, Curve_Mode(X * 4 + 1))
                Input(2, Curve_Mode(X * 4 + 2))
                Input(2, Curve_Mode(X * 4 + 3))
                Input(2, SVON_State(X * 4 + 0))
                Input(2, SVON_State(X * 4 + 1))
                Input(2, SVON_State(X * 4 + 2))
                Input(2, SVON_State(X * 4 + 3))
                Input(2, OM_Position1(X * 4 + 0))
                Input(2, OM_Position1(X * 4 + 1))
                Input(2, OM_Position1(X * 4 + 2))
                Input(2, OM_Position1(X * 4 + 3))
                Input(2, OM_Position2(X * 4 + 0))
                Input(2, OM_Position2(X * 4 + 1))
                Input(2, OM_Position2(X * 4 + 2))
                Input(2, OM_Position2(X * 4 + 3))
                Input(2, OM_Distance(X * 4 + 0))
                Input(2, OM_Distance(X * 4 + 1))
                Input(2, OM_Distance(X * 4 + 2))
                Input(2, OM_Distance(X * 4 + 3))
                Input(2, MP_Start_vel(X * 4 + 0))
                Input(2, MP_Start_vel(X * 4 + 1))
                Input(2, MP_Start_vel(X * 4 + 2))
                Input(2, MP_Start_vel(X * 4 + 3))
                Input(2, MP_Max_vel(X * 4 + 0))
                Input(2, MP_Max_vel(X * 4 + 1))
                Input(2, MP_Max_vel(X * 4 + 2))
                Input(2, MP_Max_vel(X * 4 + 3))
                Input(2, MP_Acceleration(X * 4 + 0))
                Input(2, MP_Acceleration(X * 4 + 1))
                Input(2, MP_Acceleration(X * 4 + 2))
                Input(2, MP_Acceleration(X * 4 + 3))
                Input(2, MP_Deceleration(X * 4 + 0))
                Input(2, MP_Deceleration(X * 4 + 1))
                Input(2, MP_Deceleration(X * 4 + 2))
                Input(2, MP_Deceleration(X * 4 + 3))
                Input(2, MP_S_Acceleration(X * 4 + 0))
                Input(2, MP_S_Acceleration(X * 4 + 1))
                Input(2, MP_S_Acceleration(X * 4 + 2))
                Input(2, MP_S_Acceleration(X * 4 + 3))
                Input(2, MP_S_Deceleration(X * 4 + 0))
                Input(2, MP_S_Deceleration(X * 4 + 1))
                Input(2, MP_S_Deceleration(X * 4 + 2))
                Input(2, MP_S_Deceleration(X * 4 + 3))
                Input(2, MP_Delay(X * 4 + 0))
                Input(2, MP_Delay(X * 4 + 1))
                Input(2, MP_Delay(X * 4 + 2))
                Input(2, MP_Delay(X * 4 + 3))
            Next
            Finally
            FileClose(2)
            End Try
        Else
            ' Defaults when no file exists: every value is 0 except SVON_State, which is 1. Only
            ' this branch also clears Motion_Status and Interrupt_Status.
            For X = 0 To MAX_PCI_CARDS - 1
                For k = 0 To 3
                    Pos_Err_Range(X * 4 + k) = 0
                    Move_Mode(X * 4 + k) = 0
                    Repeat_Mode(X * 4 + k) = 0
                    Curve_Mode(X * 4 + k) = 0
                    SVON_State(X * 4 + k) = 1
                    OM_Position1(X * 4 + k) = 0
                    OM_Position2(X * 4 + k) = 0
                    OM_Distance(X * 4 + k) = 0
                    MP_Start_vel(X * 4 + k) = 0
                    MP_Max_vel(X * 4 + k) = 0
                    MP_Acceleration(X * 4 + k) = 0
                    MP_Deceleration(X * 4 + k) = 0
                    MP_S_Acceleration(X * 4 + k) = 0
                    MP_S_Deceleration(X * 4 + k) = 0
                    MP_Delay(X * 4 + k) = 0
                    switch1 = False
                    switch2 = False
                    Motion_Status(X * 4 + k) = 0
                    Interrupt_Status(X * 4 + k) = 0
                Next
            Next
        End If

        ' Pushes the selected axis's settings, including the loaded SVON state, to the hardware
        ' before the form shows them.
        Call ConfigurateData()
        For X = 0 To MAX_PCI_CARDS - 1
            For k = 0 To 3
                Move_Play(X * 4 + k) = 0
            Next
        Next
        switch1 = False
        switch2 = False
        INT_occur34 = False
        Play = False
        ' The error range of the selected axis is reset to 0 even when the file supplied another
        ' value.
        Pos_Err_Range(intChoiceAxisNo) = 0
        User_define_pos = 0
        DBoolean1.RadioButton = True
        DBoolean2.RadioButton = True
        DBoolean3.Caption = "Stop"
        Call DisplayData()

        ' Turning this on last enables the edit handlers only after the arrays and controls are
        ' consistent.
        Operate34.DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' Copies every stored value for the selected axis into the controls. Called after any change
    ''' of card or axis, and also from Load.
    ''' </summary>
    Private Sub DisplayData()
        Dim I As Integer

        Operate_Card_Label.Text = "Card N0" & " : Card " & Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis N0" & " : Axis " & Str(intChoiceAxisNo)

        Pos_Err.Text = Format(Pos_Err_Range(intChoiceAxisNo), "")

        If Repeat_Mode(intChoiceAxisNo) = 0 Then Repeat_Mode_OFF.Checked = True Else Repeat_Mode_ON.Checked = True

        ' Curve_Mode 0 selects the T-curve, and the S-curve rate fields are disabled because they
        ' only apply to the S-curve. Any nonzero value selects the S-curve.
        If Curve_Mode(intChoiceAxisNo) = 0 Then
            Vel_T_Curve.Checked = True
            S_Accel_Label.Enabled = False
            S_Decel_Label.Enabled = False
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        Else
            Vel_S_Curve.Checked = True
            S_Accel_Label.Enabled = True
            S_Decel_Label.Enabled = True
            S_Acceleration.Enabled = True
            S_Deceleration.Enabled = True
        End If

        If SVON_State(intChoiceAxisNo) = 0 Then SVON_Low.Checked = True Else SVON_High.Checked = True

        Position1.Text = OM_Position1(intChoiceAxisNo)
        Position1.Text = Format(OM_Position1(intChoiceAxisNo), "")
        Position2.Text = Format(OM_Position2(intChoiceAxisNo), "")
        Distance.Text = Format(OM_Distance(intChoiceAxisNo), "")
        Start_Velocity.Text = Format(MP_Start_vel(intChoiceAxisNo), "")
        Maximum_Velocity.Text = Format(MP_Max_vel(intChoiceAxisNo), "")
        Acceleration.Text = Format(MP_Acceleration(intChoiceAxisNo), "")
        Deceleration.Text = Format(MP_Deceleration(intChoiceAxisNo), "")
        S_Acceleration.Text = Format(MP_S_Acceleration(intChoiceAxisNo), "")
        S_Deceleration.Text = Format(MP_S_Deceleration(intChoiceAxisNo), "")
        Move_Delay.Text = Format(MP_Delay(intChoiceAxisNo), "")

        ' Any nonzero interrupt status shows "Yes" in red (OLE &HFF); zero shows "NO" in black.
        ' The raw value is also shown in hex, so 10 appears as " A".
        If Interrupt_Status(intChoiceAxisNo) Then
            Int_Occur_Lab.ForeColor = ColorTranslator.FromOle(&HFF)
            Int_Occur_Lab.Text = "Yes"
        Else
            Int_Occur_Lab.ForeColor = ColorTranslator.FromOle(&H0)
            Int_Occur_Lab.Text = "NO"
        End If
        Int_Status.Text = " " + Hex(Interrupt_Status(intChoiceAxisNo))

        ' A Motion_Status of 0 shows "Yes" in black, and any other value shows "No" in red. The
        ' numeric value is printed next to it.
        If Motion_Status(intChoiceAxisNo) = 0 Then
            In_Motion_Label.ForeColor = ColorTranslator.FromOle(&H0)
            In_Motion_Label.Text = "Yes"
        Else
            In_Motion_Label.ForeColor = ColorTranslator.FromOle(&HFF)
            In_Motion_Label.Text = "No"
        End If
        Motion_Done_Status.Text = Str(Motion_Status(intChoiceAxisNo))

        ' All five mode indicators are cleared first, so exactly one is lit for a matching mode
        ' and none for a Move_Mode outside the five cases.
        For I = 0 To 4 Step 1
            DBoolean1.SetState(I, False)
        Next
        Select Case Move_Mode(intChoiceAxisNo)
            Case ABSOLUTE_MODE
                DBoolean1.SetState(4, True)
            Case RELATIVE_MODE
                DBoolean1.SetState(3, True)
            Case CONTINUOUS_MOVE_MODE
                DBoolean1.SetState(2, True)
            Case MANUAL_MOVE_MODE
                DBoolean1.SetState(1, True)
            Case home_move_mode2
                DBoolean1.SetState(0, True)
        End Select
        For I = 0 To 1 Step 1
            DBoolean2.SetState(I, False)
        Next
        ' Move_Play 1 lights indicator 1 and 2 lights indicator 0. Any other value, including the
        ' 0 set in Load, leaves both off.
        Select Case Move_Play(intChoiceAxisNo)
            Case 1
                DBoolean2.SetState(1, True)
            Case 2
                DBoolean2.SetState(0, True)
        End Select

    End Sub

    ''' <summary>
    ''' Overwrites the parameter file with every card's settings, one line per parameter group, four
    ''' axes per line, in the exact order Load reads them back. Any error is shown in a message box
    ''' instead of propagating.
    ''' </summary>
    Private Sub Memorize_Parameter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Memorize_Parameter.Click
        Dim X As Integer
        DesFile = WinDir & "\8134.par"

        Try
            FileOpen(2, DesFile, OpenMode.Output)

            For X = 0 To MAX_PCI_CARDS - 1
                PrintLine(2, Pos_Err_Range(X * 4 + 0), Pos_Err_Range(X * 4 + 1), Pos_Err_Range(X * 4 + 2), Pos_Err_Range(X * 4 + 3)) 'Range of position error check
                PrintLine(2, Move_Mode(X * 4 + 0), Move_Mode(X * 4 + 1), Move_Mode(X * 4 + 2), Move_Mode(X * 4 + 3))
                PrintLine(2, Repeat_Mode(X * 4 + 0), Repeat_Mode(X * 4 + 1), Repeat_Mode(X * 4 + 2), Repeat_Mode(X * 4 + 3)) ' Repeat Mode
                PrintLine(2, Curve_Mode(X * 4 + 0), Curve_Mode(X * 4 + 1), Curve_Mode(X * 4 + 2), Curve_Mode(X * 4 + 3)) 'S - Curve
                PrintLine(2, SVON_State(X * 4 + 0), SVON_State(X * 4 + 1), SVON_State(X * 4 + 2), SVON_State(X * 4 + 3)) 'SVON
                PrintLine(2, OM_Position1(X * 4 + 0), OM_Position1(X * 4 + 1), OM_Position1(X * 4 + 2), OM_Position1(X * 4 + 3)) 'Start Position
                PrintLine(2, OM_Position2(X * 4 + 0), OM_Position2(X * 4 + 1), OM_Position2(X * 4 + 2), OM_Position2(X * 4 + 3)) 'End Position
                PrintLine(2, OM_Distance(X * 4 + 0), OM_Distance(X * 4 + 1), OM_Distance(X * 4 + 2), OM_Distance(X * 4 + 3)) 'Distance
                PrintLine(2, MP_Start_vel(X * 4 + 0), MP_Start_vel(X * 4 + 1), MP_Start_vel(X * 4 + 2), MP_Start_vel(X * 4 + 3)) 'Start velocity
                PrintLine(2, MP_Max_vel(X * 4 + 0), MP_Max_vel(X * 4 + 1), MP_Max_vel(X * 4 + 2), MP_Max_vel(X * 4 + 3)) 'Maximum velocity
                PrintLine(2, MP_Acceleration(X * 4 + 0), MP_Acceleration(X * 4 + 1), MP_Acceleration(X * 4 + 2), MP_Acceleration(X * 4 + 3)) 'Acceleration Rate
                PrintLine(2, MP_Deceleration(X * 4 + 0), MP_Deceleration(X * 4 + 1), MP_Deceleration(X * 4 + 2), MP_Deceleration(X * 4 + 3)) 'Deceleration Rate
                PrintLine(2, MP_S_Acceleration(X * 4 + 0), MP_S_Acceleration(X * 4 + 1), MP_S_Acceleration(X * 4 + 2), MP_S_Acceleration(X * 4 + 3))
                PrintLine(2, MP_S_Deceleration(X * 4 + 0), MP_S_Deceleration(X * 4 + 1), MP_S_Deceleration(X * 4 + 2), MP_S_Deceleration(X * 4 + 3))
                PrintLine(2, MP_Delay(X * 4 + 0), MP_Delay(X * 4 + 1), MP_Delay(X * 4 + 2), MP_Delay(X * 4 + 3))
            Next

            FileClose(2)

            MsgBox("Save to " & WinDir & "\8134.par")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same stop, select, configure and display sequence as Next_Card_Click, then
    ''' retitles the velocity window with the new card and axis numbers.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click
        Call v_stop(intChoiceAxisNo, 0.1)
        in_move = 0
        Call NextCoiceAxisNo(CARDS_PCI_8134_Status)
        Call ConfigurateData()
        Call DisplayData()
        Call DisplayCardInfo()
        Velocity34.DefInstance.Text = "PCI-8134 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)
    End Sub

    ''' <summary>
    ''' Clears the form flags before closing. Close then raises the Closed handler, which performs
    ''' the hardware and thread shutdown.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        bolOperate34a = False
        Operate34.DefInstance.IsInitializing = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops the selected axis first, then shuts down and aborts the worker threads, closes the
    ''' velocity window and resets the caption of the curve button.
    ''' </summary>
    Private Sub Operate34_Closed(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Closed
        Call v_stop(intChoiceAxisNo, 0.1)
        Call Close_Thread34()

        IntThread_0.Abort()
        thread_0.Abort()
        Velocity34.DefInstance.Close()

        CMD_Show_Vel.Text = "Show Curve"

        Call Close_Fix_Speed_Range()

        bolOperate34a = False
        Operate34.DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Applies the stored *_340 settings to the selected axis only, so the other axes are
    ''' configured only when they are selected. It must run after intChoiceAxisNo changes and before
    ''' any move on the new axis.
    ''' </summary>
    Private Sub ConfigurateData()
        Call set_cnt_src(intChoiceAxisNo, CNT_src_340(intChoiceAxisNo))
        Call set_pls_iptmode(intChoiceAxisNo, PLS_iptmode_340(intChoiceAxisNo))

        Call set_move_ratio(intChoiceAxisNo, SCALING_factor_ratio_340(intChoiceAxisNo))

        Call set_home_config(intChoiceAxisNo, HOME_mode_340(intChoiceAxisNo), ORG_logic_340(intChoiceAxisNo), ORG_Latch_340(intChoiceAxisNo), EZ_logic_340(intChoiceAxisNo))

        Call set_sd_logic(intChoiceAxisNo, SD_logic_340(intChoiceAxisNo), 0, SD_Enable_340(intChoiceAxisNo))
        Call set_pls_outmode(intChoiceAxisNo, PLS_outmode_340(intChoiceAxisNo))

        Call set_inp_logic(intChoiceAxisNo, INP_logic_340(intChoiceAxisNo), INP_Enable_340(intChoiceAxisNo))
        Call set_alm_logic(intChoiceAxisNo, ALM_logic_340(intChoiceAxisNo), ALM_mode_340(intChoiceAxisNo))

        Call set_manu_iptmode(intChoiceAxisNo, MANU_iptmode_340(intChoiceAxisNo), 1)

        Call set_int_factor(intChoiceAxisNo, INT_factor_340(intChoiceAxisNo))

        ' Only an SVON_State of exactly 1 drives the signal to 1. A value of 0, or any other value
        ' such as 2, drives it to 0.
        If SVON_State(intChoiceAxisNo) = 1 Then
            Call W_8134_Set_SVON(intChoiceAxisNo, 1)
        Else
            Call W_8134_Set_SVON(intChoiceAxisNo, 0)
        End If

        enc_ratio34(intChoiceAxisNo) = enc_ratio34(intChoiceAxisNo) * SCALING_factor_ratio_340(intChoiceAxisNo)
    End Sub

    ''' <summary>
    ''' Stores the edited value while the text is numeric. Otherwise it puts back the last stored
    ''' value, which fires TextChanged again with numeric text and stores the same number. Typing
    ''' "5x" after 5 therefore returns the field to "5".
    ''' </summary>
    Private Sub Pos_Err_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Err.TextChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If IsNumeric(Pos_Err.Text) Then
            Pos_Err_Range(intChoiceAxisNo) = CDbl(Pos_Err.Text)
        Else
            Pos_Err.Text = Format(Pos_Err_Range(intChoiceAxisNo), "")
        End If
    End Sub

    ''' <summary>
    ''' Only a NUL character is suppressed; every other key reaches the text box, and the
    ''' TextChanged handler does the numeric checking.
    ''' </summary>
    Private Sub Pos_Err_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Pos_Err.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Pos_Err: numeric text updates the start position of the selected axis, and
    ''' anything else is replaced by the stored value.
    ''' </summary>
    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If IsNumeric(Position1.Text) Then
            OM_Position1(intChoiceAxisNo) = CDbl(Position1.Text)
        Else
            Position1.Text = Format(OM_Position1(intChoiceAxisNo), "")
        End If
    End Sub

    Private Sub Position1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Position1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, storing the end position of the selected axis.
    ''' </summary>
    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If IsNumeric(Position2.Text) Then
            OM_Position2(intChoiceAxisNo) = CDbl(Position2.Text)
        Else
            Position2.Text = Format(OM_Position2(intChoiceAxisNo), "")
        End If
    End Sub

    Private Sub Position2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Position2.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, storing the move distance of the selected axis.
    ''' </summary>
    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If IsNumeric(Distance.Text) Then
            OM_Distance(intChoiceAxisNo) = CDbl(Distance.Text)
        Else
            Distance.Text = Format(OM_Distance(intChoiceAxisNo), "")
        End If
    End Sub

    Private Sub Distance_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Distance.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button that loses the check and the one that gains it, so
    ''' only the newly checked button writes its value: OFF stores 0 and ON stores 1.
    ''' </summary>
    Private Sub Repeat_Mode_OFF_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF.CheckedChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo) = 0
        End If
    End Sub

    Private Sub Repeat_Mode_ON_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON.CheckedChanged
        If Not Operate34.DefInstance.IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Repeat_Mode(intChoiceAxisNo) = 1
        End If
    End Sub
End Class
