Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Friend Class Operate32
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Public Shared Property DefInstance() As Operate32
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Operate32()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Operate32)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal _Value As Boolean)
            m_IsInitializing = _Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Stops the currently selected axis first (0.1 is passed as the stop call's second argument)
    ''' and clears in_move. Only then does it move to the next card. ConfigurateData then pushes the
    ''' new axis's stored configuration to the hardware, and the display is redrawn from the arrays.
    ''' </summary>
    Private Sub Next_Card_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Card.Click
        'stop all motion
        Call Pci_8132.B_8132_v_stop(intChoiceAxisNo, 0.1)
        in_move = 0

        NextChoiceCardNo(CARDS_PCI_8132_Status)
        ConfigurateData()
        DisplayData()
        DisplayCardInfo()
    End Sub

    Private Sub DO_B_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DO_B.ButtonClick
        ' Writes the current value of the DO_B button group to the digital output of the selected
        ' card, not of the selected axis.
        Call Pci_8132.B_8132_DO(intChoiceCardNo, DO_B.Value)
    End Sub

    ''' <summary>
    ''' Load runs the startup sequence in a fixed order: hardware interrupts, worker threads, config
    ''' and parameter files, hardware configuration, and finally the display. IsInitializing is set
    ''' True only as the very last step.
    ''' </summary>
    Private Sub Operate32_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim temp1, temp2 As Byte
        ' Starts on the last card and that card's first axis, because each card owns axes 2 * card
        ' and 2 * card + 1. For example, with 4 cards this selects card 3 and axis 6.
        intChoiceCardNo = MAX_CARDS_PCI_8132 - 1
        intChoiceAxisNo = (MAX_CARDS_PCI_8132 - 1) * 2
        Current_INT_Axis = 0
        ' Interrupt events are enabled on every card before IntThread_0 starts, so that the
        ' thread's first wait already has its handles registered.
        Create_Thread32()
        IntThread_0.Start()
        Thread_0.Start()

        DBoolean1.InternalTest(144020276)
        DBoolean2.InternalTest(144020276)
        DBoolean3.InternalTest(144020276)
        DI_B.InternalTest(144020276)
        DO_B.InternalTest(144020276)
        ' Load_Config32 must run before ConfigurateData further down, because ConfigurateData
        ' reads the per-axis arrays that Load_Config32 fills or defaults.
        Load_Config32()

        DesFile = WinDir + "\8132.par"

        ' 8132.par holds, for each card, 15 pairs of values (axis 0, then axis 1). They appear in
        ' the same order in which Memorize_Parameter_Click writes them, so any change to one of
        ' these two routines must be mirrored in the other.
        If Dir(DesFile) <> "" Then
            FileOpen(2, DesFile, OpenMode.Input, OpenAccess.Read)
            Try
            For temp1 = 0 To MAX_PCI_CARDS - 1
                Input(2, Pos_Err_Range(temp1 * 2 + 0))
                Input(2, Pos_Err_Range(temp1 * 2 + 1))

                Input(2, Move_Mode(temp1 * 2 + 0))
                Input(2, Move_Mode(temp1 * 2 + 1))
                ' The saved Move_Mode values are read so the file position stays aligned, then
                ' overwritten. Every axis therefore starts in move mode 0, whatever was saved.
                Move_Mode(temp1 * 2 + 0) = 0
                Move_Mode(temp1 * 2 + 1) = 0
                Input(2, Repeat_Mode(temp1 * 2 + 0))
                Input(2, Repeat_Mode(temp1 * 2 + 1))
                Input(2, Curve_Mode(temp1 * 2 + 0))
                Input(2, Curve_Mode(temp1 * 2 + 1))
                Input(2, SVON_State(temp1 * 2 + 0))
                Input(2, SVON_State(temp1 * 2 + 1))
                Input(2, OM_Position1(temp1 * 2 + 0))
                Input(2, OM_Position1(temp1 * 2 + 1))
                Input(2, OM_Position2(temp1 * 2 + 0))
                Input(2, OM_Position2(temp1 * 2 + 1))
                Input(2, OM_Distance(temp1 * 2 + 0))
                Input(2, OM_Distance(temp1 * 2 + 1))
                Input(2, MP_Start_vel(temp1 * 2 + 0))
                Input(2, MP_Start_vel(temp1 * 2 + 1))
                Input(2, MP_Max_vel(temp1 * 2 + 0))
                Input(2, MP_Max_vel(temp1 * 2 + 1))
                Input(2, MP_Acceleration(temp1 * 2 + 0))
                Input(2, MP_Acceleration(temp1 * 2 + 1))
                Input(2, MP_Deceleration(temp1 * 2 + 0))
                Input(2, MP_Deceleration(temp1 * 2 + 1))
                Input(2, MP_S_Acceleration(temp1 * 2 + 0))
                Input(2, MP_S_Acceleration(temp1 * 2 + 1))
                Input(2, MP_S_Deceleration(temp1 * 2 + 0))
                Input(2, MP_S_Deceleration(temp1 * 2 + 1))
                Input(2, MP_Delay(temp1 * 2 + 0))
                Input(2, MP_Delay(temp1 * 2 + 1))
            Next temp1
            Finally
            FileClose(2)
            End Try
        Else

            ' With no parameter file, every axis starts with servo-on state 1 and every other
            ' value at 0. Both switches are cleared here as well.
            For temp1 = 0 To MAX_PCI_CARDS - 1
                For temp2 = 0 To 1
                    Pos_Err_Range(temp1 * 2 + temp2) = 0
                    Move_Mode(temp1 * 2 + temp2) = 0
                    Repeat_Mode(temp1 * 2 + temp2) = 0
                    Curve_Mode(temp1 * 2 + temp2) = 0
                    SVON_State(temp1 * 2 + temp2) = 1
                    OM_Position1(temp1 * 2 + temp2) = 0
                    OM_Position2(temp1 * 2 + temp2) = 0
                    OM_Distance(temp1 * 2 + temp2) = 0
                    MP_Start_vel(temp1 * 2 + temp2) = 0
                    MP_Max_vel(temp1 * 2 + temp2) = 0
                    MP_Acceleration(temp1 * 2 + temp2) = 0
                    MP_Deceleration(temp1 * 2 + temp2) = 0
                    MP_S_Acceleration(temp1 * 2 + temp2) = 0
                    MP_S_Deceleration(temp1 * 2 + temp2) = 0
                    MP_Delay(temp1 * 2 + temp2) = 0
                    switch1 = False
                    switch2 = False
                    Motion_Status(temp1 * 2 + temp2) = 0
                    Interrupt_Status(temp1 * 2 + temp2) = 0
                Next temp2
            Next temp1
        End If

        ConfigurateData()
        ' Move_Play is never read from or written to the parameter file, so every axis starts at 0
        ' on each load. At 0, DisplayData marks neither DBoolean2 state.
        For temp1 = 0 To MAX_PCI_CARDS - 1
            For temp2 = 0 To 1
                Move_Play(temp1 * 2 + temp2) = 0
            Next temp2
        Next temp1

        switch1 = False
        switch2 = False
        INT_occur32 = False
        Play = False
        ' Only the selected axis has its position-error range reset to 0 here. All other axes keep
        ' the values loaded from the file.
        Pos_Err_Range(intChoiceAxisNo) = 0
        User_define_pos = 0
        DBoolean1.RadioButton = True
        DBoolean2.RadioButton = True
        DI_B.ButtonNum = 16
        DO_B.ButtonNum = 16
        DBoolean3.Caption = "Stop"
        DisplayData()
        ' The TextChanged and CheckedChanged handlers return while IsInitializing is False.
        ' Setting it True only after DisplayData keeps the control writes made during load from
        ' being stored back into the arrays. The MouseDown help handlers also require it to be
        ' True.
        DefInstance.IsInitializing = True
    End Sub

    ''' <summary>
    ''' Pushes every stored setting of the selected axis into the form's controls. It reads only the
    ''' arrays and the DBoolean widgets and does not talk to the card.
    ''' </summary>
    Private Sub DisplayData()
        Dim i As Integer
        Operate_Card_Label.Text = "Card N0 : Card " + Str(intChoiceCardNo)
        Operate_Axis_Label.Text = "Axis N0 : Axis " + Str(intChoiceAxisNo)
        Pos_Err.Text = VB.Format(Pos_Err_Range(intChoiceAxisNo))
        If Repeat_Mode(intChoiceAxisNo) = 0 Then
            Repeat_Mode_OFF.Checked = True
        Else
            Repeat_Mode_ON.Checked = True
        End If
        ' Curve_Mode 0 means T-curve, which disables all S-curve fields. Any other value means
        ' S-curve. In S-curve with RELATIVE_MODE, only the acceleration side stays editable; in
        ' every other move mode, all four ramp fields are enabled.
        If Curve_Mode(intChoiceAxisNo) = 0 Then
            Vel_T_Curve.Checked = True
            S_Accel_Label.Enabled = False  '---S curve----
            S_Decel_Label.Enabled = False
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        Else
            Vel_S_Curve.Checked = True
            S_Accel_Label.Enabled = True  '---S curve----
            S_Decel_Label.Enabled = True
            Select Case (Move_Mode(intChoiceAxisNo))
                Case RELATIVE_MODE
                    S_Acceleration.Enabled = True  '---S curve----
                    S_Deceleration.Enabled = False
                    Acceleration.Enabled = True
                    Deceleration.Enabled = False
                Case Else
                    S_Acceleration.Enabled = True  '---S curve----
                    S_Deceleration.Enabled = True
                    Acceleration.Enabled = True
                    Deceleration.Enabled = True
            End Select
        End If
        If SVON_State(intChoiceAxisNo) = 0 Then
            SVON_Low.Checked = True
        Else
            SVON_High.Checked = True
        End If
        Position1.Text = OM_Position1(intChoiceAxisNo)
        Position1.Text = VB.Format(OM_Position1(intChoiceAxisNo))
        Position2.Text = VB.Format(OM_Position2(intChoiceAxisNo))
        Distance.Text = VB.Format(OM_Distance(intChoiceAxisNo))
        Start_Velocity.Text = VB.Format(MP_Start_vel(intChoiceAxisNo))
        Maximum_Velocity.Text = VB.Format(MP_Max_vel(intChoiceAxisNo))
        Acceleration.Text = VB.Format(MP_Acceleration(intChoiceAxisNo))
        Deceleration.Text = VB.Format(MP_Deceleration(intChoiceAxisNo))
        S_Acceleration.Text = VB.Format(MP_S_Acceleration(intChoiceAxisNo))
        S_Deceleration.Text = VB.Format(MP_S_Deceleration(intChoiceAxisNo))
        Move_Delay.Text = VB.Format(MP_Delay(intChoiceAxisNo))

        ' ColorTranslator.FromOle reads OLE colours as 0x00BBGGRR, so &HFF is red and &H0 is
        ' black. Any non-zero interrupt status shows as a red "Yes".
        If Interrupt_Status(intChoiceAxisNo) <> 0 Then
            Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            Int_Occur_Lab.Text = "Yes"
        Else
            Int_Occur_Lab.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
            Int_Occur_Lab.Text = "NO"
        End If
        ' The raw interrupt status is also shown in hexadecimal. For example, a status of 18 is
        ' displayed as " 12".
        Int_Status.Text = " " + Hex(Interrupt_Status(intChoiceAxisNo))
        ' A motion status of 0 is shown as a black "Yes" in the in-motion label. Any other value
        ' is shown as a red "No", and the number itself is printed beside it.
        If Motion_Status(intChoiceAxisNo) = 0 Then
            In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
            In_Motion_Label.Text = "Yes"
        Else
            In_Motion_Label.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            In_Motion_Label.Text = "No"
        End If
        Motion_Done_Status.Text = Str(Motion_Status(intChoiceAxisNo))


        ' All five DBoolean1 states are cleared first, so at most one is set afterwards. The
        ' states map in reverse order: ABSOLUTE_MODE lights state 4, and home_move_mode2 lights
        ' state 0. A move mode that matches none of the cases leaves all five cleared.
        For i = 0 To 4
            DBoolean1.SetState(i, 0)
        Next i
        Select Case Move_Mode(intChoiceAxisNo)
            Case ABSOLUTE_MODE
                DBoolean1.SetState(4, -1)
            Case RELATIVE_MODE
                DBoolean1.SetState(3, -1)
            Case CONTINUOUS_MOVE_MODE
                DBoolean1.SetState(2, -1)
            Case MANUAL_MOVE_MODE
                DBoolean1.SetState(1, -1)
            Case home_move_mode2
                DBoolean1.SetState(0, -1)
        End Select

        For i = 0 To 1
            DBoolean2.SetState(i, 0)
        Next i
        ' Move_Play 1 lights DBoolean2 state 1 and Move_Play 2 lights state 0. Any other value,
        ' including the 0 set at load, lights neither.
        Select Case Move_Play(intChoiceAxisNo)
            Case 1
                DBoolean2.SetState(1, -1)
            Case 2
                DBoolean2.SetState(0, -1)
        End Select
    End Sub

    ''' <summary>
    ''' Rewrites 8132.par from the in-memory arrays. Each PrintLine writes one pair for a card's two
    ''' axes, 15 lines per card, for all MAX_PCI_CARDS cards. The load reads the values back pair by
    ''' pair in this same order.
    ''' </summary>
    Private Sub Memorize_Parameter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Memorize_Parameter.Click
        Dim temp1 As Byte
        DesFile = WinDir + "\8132.par"
        Try
            FileOpen(2, DesFile, OpenMode.Output)
            For temp1 = 0 To MAX_PCI_CARDS - 1
                PrintLine(2, Pos_Err_Range(temp1 * 2 + 0), Pos_Err_Range(temp1 * 2 + 1))
                PrintLine(2, Move_Mode(temp1 * 2 + 0), Move_Mode(temp1 * 2 + 1))
                PrintLine(2, Repeat_Mode(temp1 * 2 + 0), Repeat_Mode(temp1 * 2 + 1))
                PrintLine(2, Curve_Mode(temp1 * 2 + 0), Curve_Mode(temp1 * 2 + 1))
                PrintLine(2, SVON_State(temp1 * 2 + 0), SVON_State(temp1 * 2 + 1))
                PrintLine(2, OM_Position1(temp1 * 2 + 0), OM_Position1(temp1 * 2 + 1))
                PrintLine(2, OM_Position2(temp1 * 2 + 0), OM_Position2(temp1 * 2 + 1))
                PrintLine(2, OM_Distance(temp1 * 2 + 0), OM_Distance(temp1 * 2 + 1))
                PrintLine(2, MP_Start_vel(temp1 * 2 + 0), MP_Start_vel(temp1 * 2 + 1))
                PrintLine(2, MP_Max_vel(temp1 * 2 + 0), MP_Max_vel(temp1 * 2 + 1))
                PrintLine(2, MP_Acceleration(temp1 * 2 + 0), MP_Acceleration(temp1 * 2 + 1))
                PrintLine(2, MP_Deceleration(temp1 * 2 + 0), MP_Deceleration(temp1 * 2 + 1))
                PrintLine(2, MP_S_Acceleration(temp1 * 2 + 0), MP_S_Acceleration(temp1 * 2 + 1))
                PrintLine(2, MP_S_Deceleration(temp1 * 2 + 0), MP_S_Deceleration(temp1 * 2 + 1))
                PrintLine(2, MP_Delay(temp1 * 2 + 0), MP_Delay(temp1 * 2 + 1))
            Next
            FileClose(2)
            MsgBox("Save to " + WinDir + "\" + "8132.par")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like Next_Card_Click, this stops the current axis before changing the selection. It then
    ''' reapplies the configuration and also retitles the Velocity32 window with the new card and
    ''' axis numbers.
    ''' </summary>
    Private Sub Next_Axis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Next_Axis.Click


        Call Pci_8132.B_8132_v_stop(intChoiceAxisNo, 0.1)

        NextCoiceAxisNo(CARDS_PCI_8132_Status)
        in_move = 0
        ConfigurateData()
        DisplayData()
        DisplayCardInfo()
        Velocity32.DefInstance.Text = "PCI-8132 Card Number = " + Str(intChoiceCardNo) + "      Axis Number = " + Str(intChoiceAxisNo)


    End Sub

    ''' <summary>
    ''' Clears both flags before closing the form. Me.Close raises the Closed event, which then does
    ''' the hardware and thread shutdown.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        bolOperate32a = False
        DefInstance.IsInitializing = False
        Me.Close()
        in_move = 0
    End Sub

    ''' <summary>
    ''' Shutdown order: stop the selected axis, disable interrupts on every card, then abort both
    ''' threads. The interrupt thread's loop has no exit of its own, so Abort is what ends it. The
    ''' Velocity32 and SpeedProfile32b windows are closed as well.
    ''' </summary>
    Private Sub Operate32_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        Call Pci_8132.B_8132_v_stop(intChoiceAxisNo, 0.1)
        Close_Thread32()
        IntThread_0.Abort()
        Thread_0.Abort()
        Close_Fix_Speed_Range()
        Velocity32.DefInstance.Close()
        SpeedProfile32b.DefInstance.Close()
        CMD_Show_Vel.Text = "Show Curve"
        bolOperate32a = False
        DefInstance.IsInitializing = False

    End Sub

    ''' <summary>
    ''' Sends all 17 configuration settings of the selected axis only to the card. Other axes keep
    ''' whatever was last applied to them, so every change of selection must call this again.
    ''' </summary>
    Private Sub ConfigurateData()

        Call Pci_8132.B_8132_set_cnt_src(intChoiceAxisNo, CNT_src_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_pls_iptmode(intChoiceAxisNo, PLS_iptmode_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_move_ratio(intChoiceAxisNo, SCALING_factor_ratio_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_home_config(intChoiceAxisNo, _
            HOME_mode_320(intChoiceAxisNo), _
            ORG_logic_320(intChoiceAxisNo), _
            ORG_Latch_320(intChoiceAxisNo), _
            EZ_logic_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_sd_logic(intChoiceAxisNo, SD_logic_320(intChoiceAxisNo), 0, SD_Enable_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_pls_outmode(intChoiceAxisNo, PLS_outmode_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_inp_logic(intChoiceAxisNo, INP_logic_320(intChoiceAxisNo), INP_Enable_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_alm_logic(intChoiceAxisNo, ALM_logic_320(intChoiceAxisNo), ALM_mode_320(intChoiceAxisNo))
        Call Pci_8132.B_8132_set_manu_iptmode(intChoiceAxisNo, MANU_iptmode_320(intChoiceAxisNo), 1)
        Call Pci_8132.B_8132_set_int_factor(intChoiceAxisNo, INT_factor_320(intChoiceAxisNo))
        ' Only a stored value of exactly 1 turns servo-on high. Any other value, not just 0, sends
        ' 0.
        If (SVON_State(intChoiceAxisNo) = 1) Then
            Call Pci_8132.B_8132_Set_SVON(intChoiceAxisNo, 1)
        Else
            Call Pci_8132.B_8132_Set_SVON(intChoiceAxisNo, 0)
        End If
        enc_ratio32(intChoiceAxisNo) = enc_ratio32(intChoiceAxisNo) * SCALING_factor_ratio_320(intChoiceAxisNo)
    End Sub


    Private Sub Pos_Err_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos_Err.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text is stored through an implicit conversion, which Option Strict Off allows.
        ' Non-numeric text, including an empty box, is replaced by the last stored value. That
        ' replacement raises this event once more, and the text is then numeric and stored again.
        ' For example, typing "5x" after "5" puts back "5".
        If IsNumeric(Pos_Err.Text) Then
            Pos_Err_Range(intChoiceAxisNo) = Pos_Err.Text
        Else
            Pos_Err.Text = VB.Format(Pos_Err_Range(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Position1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Same pattern as Pos_Err: numeric text updates OM_Position1 for the selected axis, and
        ' anything else restores the stored value.
        If IsNumeric(Position1.Text) Then
            OM_Position1(intChoiceAxisNo) = Position1.Text
        Else
            Position1.Text = VB.Format(OM_Position1(intChoiceAxisNo))
        End If
    End Sub

    Private Sub Position2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Position2.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates OM_Position2 for the selected axis; invalid text is replaced by the
        ' stored value.
        If IsNumeric(Position2.Text) Then
            OM_Position2(intChoiceAxisNo) = Position2.Text
        Else
            Position2.Text = VB.Format(OM_Position2(intChoiceAxisNo))
        End If
    End Sub


    Private Sub Distance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Distance.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates OM_Distance for the selected axis; invalid text is replaced by the
        ' stored value.
        If IsNumeric(Distance.Text) Then
            OM_Distance(intChoiceAxisNo) = Distance.Text
        Else
            Distance.Text = VB.Format(OM_Distance(intChoiceAxisNo))
        End If

    End Sub

    Private Sub Repeat_Mode_OFF_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_OFF.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' CheckedChanged fires on both radio buttons when the choice changes. Acting only on the
        ' newly checked one means each change writes Repeat_Mode exactly once.
        If eventSender.Checked = True Then
            Repeat_Mode(intChoiceAxisNo) = 0
        End If
    End Sub

    Private Sub Repeat_Mode_ON_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repeat_Mode_ON.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Repeat_Mode 1 corresponds to the ON button, which DisplayData checks for any non-zero
        ' value.
        If eventSender.Checked = True Then
            Repeat_Mode(intChoiceAxisNo) = 1
        End If
    End Sub

    Private Sub Vel_S_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_S_Curve.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Applies the same enabling rules DisplayData uses for an S-curve. In RELATIVE_MODE both
        ' deceleration fields are disabled; in any other move mode all four ramp fields are
        ' enabled.
        If eventSender.Checked = True Then
            Curve_Mode(intChoiceAxisNo) = 1
            S_Decel_Label.Enabled = True
            S_Accel_Label.Enabled = True
            Select Case (Move_Mode(intChoiceAxisNo))
                Case RELATIVE_MODE
                    S_Acceleration.Enabled = True  '---S curve----
                    S_Deceleration.Enabled = False
                    Acceleration.Enabled = True
                    Deceleration.Enabled = False
                Case Else
                    S_Acceleration.Enabled = True '---S curve----
                    S_Deceleration.Enabled = True
                    Acceleration.Enabled = True
                    Deceleration.Enabled = True
            End Select
        End If
    End Sub


    Private Sub Vel_T_Curve_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vel_T_Curve.CheckedChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Acceleration and Deceleration are re-enabled explicitly, because the S-curve
        ' relative-mode branch may have disabled Deceleration.
        If eventSender.Checked = True Then
            Curve_Mode(intChoiceAxisNo) = 0
            Acceleration.Enabled = True
            Deceleration.Enabled = True
            S_Decel_Label.Enabled = False
            S_Accel_Label.Enabled = False
            S_Acceleration.Enabled = False
            S_Deceleration.Enabled = False
        End If
    End Sub

    Private Sub Set_Position_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_1.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' User_define_pos is only stored here. It is sent to the card when Set_Position_Bn is
        ' clicked, after a range check.
        If IsNumeric(Set_Position_1.Text) Then
            User_define_pos = Set_Position_1.Text
        Else
            Set_Position_1.Text = VB.Format(User_define_pos)
        End If
    End Sub
    Private Sub Set_Position_Bn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Set_Position_Bn.Click
        ' The accepted range is -134217728 to 134217727, that is -2^27 to 2^27 - 1. For example,
        ' 134217728 is rejected with a message and the card is not touched.
        If User_define_pos > 134217727 Or User_define_pos < -134217728 Then
            MsgBox("Value Not InRange (134217728~134217727)")
            Exit Sub
        End If
        Pci_8132.B_8132_set_position(intChoiceAxisNo, User_define_pos)
    End Sub

    Private Sub Start_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Start_Velocity.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates the selected axis's start velocity. Non-numeric text is replaced by
        ' the stored value, and the event then fires once more with valid text.
        If IsNumeric(Start_Velocity.Text) Then
            MP_Start_vel(intChoiceAxisNo) = Start_Velocity.Text
        Else
            Start_Velocity.Text = VB.Format(MP_Start_vel(intChoiceAxisNo))
        End If
    End Sub

    Private Sub Maximum_Velocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Maximum_Velocity.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates the selected axis's maximum velocity; invalid text restores the
        ' stored value.
        If IsNumeric(Maximum_Velocity.Text) Then
            MP_Max_vel(intChoiceAxisNo) = Maximum_Velocity.Text
        Else
            Maximum_Velocity.Text = VB.Format(MP_Max_vel(intChoiceAxisNo))
        End If
    End Sub

    Private Sub Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Acceleration.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates MP_Acceleration for the selected axis; invalid text restores the
        ' stored value.
        If IsNumeric(Acceleration.Text) Then
            MP_Acceleration(intChoiceAxisNo) = Acceleration.Text
        Else
            Acceleration.Text = VB.Format(MP_Acceleration(intChoiceAxisNo))
        End If
    End Sub

    Private Sub Deceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Deceleration.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates MP_Deceleration for the selected axis; invalid text restores the
        ' stored value.
        If IsNumeric(Deceleration.Text) Then
            MP_Deceleration(intChoiceAxisNo) = Deceleration.Text
        Else
            Deceleration.Text = VB.Format(MP_Deceleration(intChoiceAxisNo))
        End If

    End Sub

    Private Sub S_Acceleration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles S_Acceleration.TextChanged
        If DefInstance.IsInitializing = False Then Exit Sub
        ' Numeric text updates MP_S_Acceleration for the selected axis. The field is editable only
        ' while the axis is in S-curve mode.
        If IsNumeric(S_Acceleration.Text) Then
            MP_S_Acceleration(intChoiceAxisNo) = S_Acceleration.Text
        Else
            S_Acceleration.Text = VB.Format(MP_S_Acceleration(intChoiceAxisNo))
        End If
    End Sub

End Class
