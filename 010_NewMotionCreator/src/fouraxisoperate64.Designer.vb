Partial Class fouraxisoperate64
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        move_direction = New Integer(48) {}
        bolInRWData = False
        hEvent = New Integer(48) {}
        Int_count = New Integer(48) {}
        Event_int_factor = New Integer(48) {}
        Error_int_factor = New Integer(48) {}
        alm_logic = New Short(48) {}
        alm_mode = New Short(48) {}
        inp_logic = New Short(48) {}
        inp_enable = New Short(48) {}
        SVON_logic = New Short(48) {}
        el_mode = New Short(48) {}
        org_logic = New Short(48) {}
        ez_logic = New Short(48) {}
        ez_count = New Short(48) {}
        home_move_mode = New Short(48) {}
        ERC_output = New Short(48) {}
        ltc_logic = New Short(48) {}
        erc_logic = New Short(48) {}
        ERC_time = New Short(48) {}
        sd_logic = New Short(48) {}
        sd_enable = New Short(48) {}
        sd_mode = New Short(48) {}
        sd_latch = New Short(48) {}
        Pulse_output_mode = New Short(48) {}
        Pulse_input_source = New Short(48) {}
        Pulse_input_mode = New Short(48) {}
        Pulse_input_logic = New Short(48) {}
        move_ratio = New Double(48) {}
        INT_enable = New Short(48) {}
        int_factor = New Integer(48) {}
        Soft_Limit_enable = New Integer(48) {}
        Soft_Limit_mode = New Integer(48) {}
        Soft_Limit_value_P = New Double(48) {}
        Soft_Limit_value_N = New Double(48) {}
        Speed_range = New Double(48) {}
        Fix_speed_flag = New Integer(48) {}
        Single_axis_move_profile = New Integer(48) {}
        Single_axis_move_mode = New Integer(48) {}
        Single_axis_move_repeat_mode = New Integer(48) {}
        Single_axis_move_position_abs1 = New Double(48) {}
        Single_axis_move_position_abs2 = New Double(48) {}
        Single_axis_move_position_rel = New Double(48) {}
        Single_axis_move_speed_min = New Double(48) {}
        Single_axis_move_speed_max = New Double(48) {}
        Single_axis_move_time_acc = New Double(48) {}
        Single_axis_move_time_dec = New Double(48) {}
        Single_axis_move_s_vsacc = New Double(48) {}
        Single_axis_move_s_vsdec = New Double(48) {}
        Single_axis_move_delay = New Double(48) {}
        Manual_Pulser_move_input_mode = New Integer(48) {}
        Manual_Pulser_move_input_inverse = New Integer(48) {}
        Two_axis_linear_axis_select = New Integer(12) {}
        Two_axis_linear_move_profile = New Integer(12) {}
        Two_axis_linear_move_mode = New Integer(12) {}
        Two_axis_linear_move_position1 = New Double(12) {}
        Two_axis_linear_move_position2 = New Double(12) {}
        Two_axis_linear_move_speed_min = New Double(12) {}
        Two_axis_linear_move_speed_max = New Double(12) {}
        Two_axis_linear_move_time_acc = New Double(12) {}
        Two_axis_linear_move_time_dec = New Double(12) {}
        Two_axis_linear_move_s_vsacc = New Double(12) {}
        Two_axis_linear_move_s_vsdec = New Double(12) {}
        Two_axis_circular_axis_select = New Integer(12) {}
        Two_axis_circular_move_profile = New Integer(12) {}
        Two_axis_circular_move_mode = New Integer(12) {}
        Two_axis_circular_move_direction = New Integer(12) {}
        Two_axis_circular_move_end_pos1 = New Double(12) {}
        Two_axis_circular_move_end_pos2 = New Double(12) {}
        Two_axis_circular_move_center_pos1 = New Double(12) {}
        Two_axis_circular_move_center_pos2 = New Double(12) {}
        Two_axis_circular_move_speed_min = New Double(12) {}
        Two_axis_circular_move_speed_max = New Double(12) {}
        Two_axis_circular_move_time_acc = New Double(12) {}
        Two_axis_circular_move_time_dec = New Double(12) {}
        Two_axis_circular_move_s_vsacc = New Double(12) {}
        Two_axis_circular_move_s_vsdec = New Double(12) {}
        intChoiceCardNo1 = 0
        intChoiceAxisNo1 = 0
        intChoiceCardNo2 = 0
        intChoiceAxisNo2 = 0
        intChoiceCardNo3 = 0
        intChoiceAxisNo3 = 0
        intChoiceCardNo4 = 0
        intChoiceAxisNo4 = 0
        timer1go = False
        velcityarray = New Double(3) {}
        Thread_0 = New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
        Thread_1 = New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
        Thread_2 = New System.Threading.Thread(AddressOf Thread_repeat_mode_2)
        Thread_3 = New System.Threading.Thread(AddressOf Thread_repeat_mode_3)
        in_move = New Integer(3) {}
        intChoiceAxisNoa = New Integer(3) {}
        intSelectedIndexa = New Integer(3) {}
        m_IsInitializing = False
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_GO_UP_2 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_2 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_DOWN_2 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents btnClearPlots As System.Windows.Forms.Button
    Public WithEvents cbo_Operation_Mode As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Next_Card_1 As System.Windows.Forms.Button
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
End Class
