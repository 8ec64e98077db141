' Declares the state of a Windows Forms window: the controls it shows, many arrays that each hold
' 65 values (indices 0 through 64), a worker thread object, and scalar speed and timing values.
' The constructor first decides whether this instance becomes the shared default instance held in
' m_vb6FormDefInstance. Only after that does it build the controls through InitializeComponent, so
' every WithEvents control field is Nothing until the constructor finishes. Dispose releases the
' components container only on explicit disposal, and always hands off to the base Form.
Imports System.ComponentModel
Imports System.Threading
Partial Friend Class Operate74
    Inherits System.Windows.Forms.Form
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these fields receive the control's
    ''' events; assigning a different control to a field moves those handlers to the new control.
    ''' </summary>
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_Speed_Profile As System.Windows.Forms.Button
    Public WithEvents Move_Delay As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
    Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
    Public WithEvents _Label1_12 As System.Windows.Forms.Label
    Public WithEvents _Label1_13 As System.Windows.Forms.Label
    Public WithEvents Decel_Label As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Accel_Label As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DBoolean4 As AxADUILib.AxDBoolean
    Friend WithEvents _Label1_0 As System.Windows.Forms.Label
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
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents _Label2_8 As System.Windows.Forms.Label
    Friend WithEvents _Label2_7 As System.Windows.Forms.Label
    Friend WithEvents _Label2_6 As System.Windows.Forms.Label
    Friend WithEvents _Label2_5 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents DBoolean2 As AxADUILib.AxDBoolean
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents grp_SVON_logic As System.Windows.Forms.GroupBox
    Friend WithEvents Play_Key2 As System.Windows.Forms.Label
    Friend WithEvents Play_Key1 As System.Windows.Forms.Label
    Friend WithEvents _Frame4_0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Friend WithEvents grp_Single_axis_move_profile As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Single_axis_move_repeat_mode As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
#Region "Upgrade Support "
    ''' <summary>
    ''' Shared by all instances of the form, this holds the one instance treated as the default; the
    ''' constructor writes it only while it is still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Operate74
    ''' <summary>
    ''' When True, the next instance constructed while no default exists becomes the default,
    ''' without checking which type is the program's entry point.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region
    ''' <summary>
    ''' A VB array bound is an upper bound, so each of these arrays has 65 elements, indices 0 to
    ''' 64, and index 65 throws IndexOutOfRangeException. A class-level Dim is Private, so only the
    ''' Public arrays can be read or changed from other classes.
    ''' </summary>
    Public move_direction(64) As Integer
    Dim bolInRWData As Boolean = False
    Dim alm_logic(64) As Integer
    Dim alm_mode(64) As Integer
    Dim inp_logic(64) As Integer
    Dim inp_enable(64) As Integer
    Dim SVON_logic(64) As Integer
    Dim LIMIT_Logic(64) As Integer

    Public org_logic(64) As Integer
    Public ez_logic(64) As Integer
    Public ez_count(64) As Integer
    Public Home_mode(64) As Integer
    Public ERC_Out(64) As Integer
    Dim ltc_logic(64) As Integer
    Dim ltc_src(64) As Integer
    Dim pcs_logic(64) As Integer
    Dim erc_logic(64) As Integer
    Dim erc_mode(64) As Integer
    Dim ERC_Pulse_Width(64) As Integer
    Dim sd_logic(64) As Integer
    Dim sd_enable(64) As Integer
    Dim sd_mode(64) As Integer
    Dim sd_latch(64) As Integer
    Dim PLS_outmode(64) As Integer
    Dim Feedback_Src(64) As Integer
    Dim PLS_Iptmode(64) As Integer
    Dim PLS_logic(64) As Integer
    Dim move_ratio(64) As Double
    Dim INT_enable(64) As Integer
    Dim int_factor(64) As Integer
    Dim Soft_Limit_enable(64) As Integer
    Dim Soft_Limit_mode(64) As Integer
    Dim Soft_Limit_value_P(64) As Double
    Dim Soft_Limit_value_N(64) As Double
    Dim gpio_logic(64) As Integer
    Dim Limit_mode(64) As Integer
    Dim PLUS_Limit(64) As Double
    Dim NEG_Limit(64) As Double
    Dim FA_Speed(64) As Double
    Public Speed_range(64) As Double
    Public Fix_speed_flag(64) As Integer
    Public Single_axis_move_profile(64) As Integer
    Dim Single_axis_move_mode(64) As Integer
    Dim Single_axis_move_repeat_mode(64) As Integer
    Dim Single_axis_move_position_abs1(64) As Double
    Dim Single_axis_move_position_abs2(64) As Double
    Dim Single_axis_move_position_rel(64) As Double
    Dim Single_axis_move_speed_min(64) As Double
    Public Single_axis_move_speed_max(64) As Double
    Dim Single_axis_move_time_acc(64) As Double
    Dim Single_axis_move_time_dec(64) As Double
    Dim Single_axis_move_s_vsacc(64) As Double
    Dim Single_axis_move_s_vsdec(64) As Double
    Dim Single_axis_move_delay(64) As Double
    Public Manual_Pulser_move_input_mode(64) As Integer
    Public Manual_Pulser_move_input_inverse(64) As Integer
    Dim para_flag As Integer
    Dim in_move As Integer
    Dim timer1go As Boolean = False
    Dim DBoolean2go As Boolean = False
    Dim intChoiceAxisNoa As Integer
    Dim intSelectedIndexa As Integer
    ''' <summary>
    ''' The Thread object is created during field initialization, before the constructor body runs,
    ''' but creating it does not start it. A Thread can be started only once, so a second Start on
    ''' this same object throws ThreadStateException.
    ''' </summary>
    Dim Thread_0 As New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread0_go As Integer
    Dim Thread0_plus As Integer
    Dim DI_Data As Integer
    Dim Do_Data As Integer
    Dim dblVmax As Double
    Dim dblVmin As Double
    Dim dblVSvacc As Double
    Dim dblVSvdec As Double
    Dim dblTacc As Double
    Dim dblTdec As Double
    Dim dblTx As Double
    Dim m_IsInitializing As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' Only the first instance that qualifies claims the default slot, and later instances
        ' leave it untouched.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the executing assembly has no entry point, which
                ' makes the member access throw. The empty Catch ignores that and any other
                ' failure, so in that case no default instance is set.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        ' For example, if the program starts from this form's own type, the first
                        ' Operate74 constructed is stored here, and a second one is not.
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
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call and False when the finalizer runs, so
        ' managed components are released only in the first case.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's window handle and its child controls are
        ' released even when components was never created.
        MyBase.Dispose(Disposing)
    End Sub
End Class
