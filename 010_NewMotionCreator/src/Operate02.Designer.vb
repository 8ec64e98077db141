Partial Class Operate02
    Inherits System.Windows.Forms.Form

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

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Show_Vel As System.Windows.Forms.TextBox
    Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Set_Position_Bn As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _Label2_8 As System.Windows.Forms.Label
    Public WithEvents _Label2_7 As System.Windows.Forms.Label
    Public WithEvents _Label2_6 As System.Windows.Forms.Label
    Public WithEvents _Label2_5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents _Label1_6 As System.Windows.Forms.Label
    Friend WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents _Label1_8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_9 As System.Windows.Forms.Label
    Friend WithEvents _Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents _Label1_12 As System.Windows.Forms.Label
    Friend WithEvents _Label1_13 As System.Windows.Forms.Label
    Friend WithEvents Decel_Label As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Accel_Label As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents _Frame4_0 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents _Label1_10 As System.Windows.Forms.Label
    Friend WithEvents Operate_Card_Label As System.Windows.Forms.Label
    Friend WithEvents Operate_Axis_Label As System.Windows.Forms.Label
    Friend WithEvents grp_Single_axis_move_repeat_mode As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Single_axis_move_profile As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents BN_SetCurity_Code As System.Windows.Forms.Button

    Private Shared m_vb6FormDefInstance As Operate02
    Private Shared m_InitializingDefInstance As Boolean
    Public move_direction(32) As Integer
    Private bolInRWData As Boolean = False
    Private alm_logic(32) As Integer
    Private alm_mode(32) As Integer
    Private inp_logic(32) As Integer
    Private inp_enable(32) As Integer
    Private SVON_logic(32) As Integer
    Private LIMIT_Logic(32) As Integer
    Public org_logic(32) As Integer
    Public ez_logic(32) As Integer
    Public ez_count(32) As Integer
    Public Home_mode(32) As Integer
    Public ERC_Out(32) As Integer
    Private ltc_logic(32) As Integer
    Private ltc_src(32) As Integer
    Private pcs_logic(32) As Integer
    Private erc_logic(32) As Integer
    Private ERC_Pulse_Width(32) As Integer
    Private sd_logic(32) As Integer
    Private sd_enable(32) As Integer
    Private sd_mode(32) As Integer
    Private sd_latch(32) As Integer
    Private PLS_outmode(32) As Integer
    Private Feedback_Src(32) As Integer
    Private PLS_Iptmode(32) As Integer
    Private PLS_logic(32) As Integer
    Private move_ratio(32) As Double
    Private INT_enable(32) As Integer
    Private int_factor(32) As Integer
    Private Soft_Limit_enable(32) As Integer
    Private Soft_Limit_mode(32) As Integer
    Private Soft_Limit_value_P(32) As Double
    Private Soft_Limit_value_N(32) As Double
    Private Limit_mode(32) As Integer
    Private PLUS_Limit(32) As Double
    Private NEG_Limit(32) As Double
    Private FA_Speed(32) As Double
    Public Speed_range(32) As Double
    Public Fix_speed_flag(32) As Integer
    Public Single_axis_move_profile(32) As Integer
    Private Single_axis_move_mode(32) As Integer
    Private Single_axis_move_repeat_mode(32) As Integer
    Private Single_axis_move_position_abs1(32) As Double
    Private Single_axis_move_position_abs2(32) As Double
    Private Single_axis_move_position_rel(32) As Double
    Private Single_axis_move_speed_min(32) As Double
    Public Single_axis_move_speed_max(32) As Double
    Private Single_axis_move_time_acc(32) As Double
    Private Single_axis_move_time_dec(32) As Double
    Private Single_axis_move_s_vsacc(32) As Double
    Private Single_axis_move_s_vsdec(32) As Double
    Private Single_axis_move_delay(32) As Double
    Public Manual_Pulser_move_input_mode(32) As Integer
    Public Manual_Pulser_move_input_inverse(32) As Integer
    Private para_flag As Integer
    Private in_move As Integer
    Private timer1go As Boolean = False
    Private DBoolean2go As Boolean = False
    Private intChoiceAxisNoa As Integer
    Private intSelectedIndexa As Integer
    Private Thread_0 As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Private Thread0_go As Integer
    Private Thread0_plus As Integer
    Private DI_Data As Integer
    Private Do_Data As Integer
    Private bolwait_Error_interrupt As Boolean = False
    Private bolwait_Normal_interrupt As Boolean = False
    Private bolwait_gpio_interrupt As Boolean = False
    Private retwait_Error_interrupt As Integer = 1000
    Private retwait_Normal_interrupt As Integer = 1000
    Private retwait_gpio_interrupt As Integer = 1000
    Private Thread_normal_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_normal_interrupt)
    Private Thread_error_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_error_interrupt)
    Private Thread_gpio_int As System.Threading.Thread = New System.Threading.Thread(AddressOf Thread_wait_gpio_interrupt)
    Private intTimeOut_ms As Integer = 10000
    Private dblVmax As Double
    Private dblVmin As Double
    Private dblVSvacc As Double
    Private dblVSvdec As Double
    Private dblTacc As Double
    Private dblTdec As Double
    Private dblTx As Double
    Private m_IsInitializing As Boolean = False
End Class
