Partial Friend Class fouraxisoperate54
    Inherits System.Windows.Forms.Form

    Dim move_direction(128) As Integer
    Dim bolInRWData As Boolean = False
    Dim alm_logic(128) As Integer
    Dim alm_mode(128) As Integer
    Dim inp_logic(128) As Integer
    Dim inp_enable(128) As Integer
    Dim SVON_logic(128) As Integer
    Dim LIMIT_Logic(128) As Integer
    Dim org_logic(128) As Integer
    Dim ez_logic(128) As Integer
    Dim ez_count(128) As Integer
    Dim Home_mode(128) As Integer
    Dim ERC_Out(128) As Integer
    Dim ltc_logic(128) As Integer
    Dim ltc_src(128) As Integer
    Dim pcs_logic(128) As Integer
    Dim erc_logic(128) As Integer
    Dim ERC_Pulse_Width(128) As Integer
    Dim erc_mode(128) As Integer
    Dim sd_logic(128) As Integer
    Dim sd_enable(128) As Integer
    Dim sd_mode(128) As Integer
    Dim sd_latch(128) As Integer
    Dim PLS_outmode(128) As Integer
    Dim Feedback_Src(128) As Integer
    Dim PLS_Iptmode(128) As Integer
    Dim PLS_logic(128) As Integer
    Dim move_ratio(128) As Double
    Dim INT_enable(128) As Integer
    Dim int_factor(128) As Integer
    Dim Soft_Limit_enable(128) As Integer
    Dim Soft_Limit_mode(128) As Integer
    Dim Soft_Limit_value_P(128) As Double
    Dim Soft_Limit_value_N(128) As Double
    Dim Limit_mode(128) As Integer
    Dim PLUS_Limit(128) As Double
    Dim NEG_Limit(128) As Double
    Dim FA_Speed(128) As Double
    Dim Speed_range(128) As Double
    Dim Fix_speed_flag(128) As Integer
    Dim Single_axis_move_profile(128) As Integer
    Dim Single_axis_move_mode(128) As Integer
    Dim Single_axis_move_repeat_mode(128) As Integer
    Dim Single_axis_move_position_abs1(128) As Double
    Dim Single_axis_move_position_abs2(128) As Double
    Dim Single_axis_move_position_rel(128) As Double
    Dim Single_axis_move_speed_min(128) As Double
    Dim Single_axis_move_speed_max(128) As Double
    Dim Single_axis_move_time_acc(128) As Double
    Dim Single_axis_move_time_dec(128) As Double
    Dim Single_axis_move_s_vsacc(128) As Double
    Dim Single_axis_move_s_vsdec(128) As Double
    Dim Single_axis_move_delay(128) As Double
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim intChoiceCardNo3 As Integer = 0
    Dim intChoiceAxisNo3 As Integer = 0
    Dim intChoiceCardNo4 As Integer = 0
    Dim intChoiceAxisNo4 As Integer = 0
    Dim timer1go As Boolean = False
    Dim in_move(3) As Integer
    Dim velcityarray(3) As Double
    Dim intChoiceAxisNoa(3) As Integer
    Dim intSelectedIndexa(3) As Integer
    Dim Thread_0 As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
    Dim Thread_2 As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_repeat_mode_2)
    Dim Thread_3 As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_repeat_mode_3)
    Dim m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing AndAlso components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Public WithEvents Repeat_Mode_ON_1 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
    Public WithEvents Next_Card_1 As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
    Public WithEvents Label111 As System.Windows.Forms.Label
    Public WithEvents Label112 As System.Windows.Forms.Label
    Public WithEvents Label109 As System.Windows.Forms.Label
End Class
