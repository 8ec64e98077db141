' Holds the state of a Windows Forms window that works with a pair of chosen axes. Its fields
' include designer control fields, per-axis parameter tables with indices 0 to 48, and linear and
' circular two-axis move tables with indices 0 to 12. The constructor registers the first suitable
' instance as the shared default instance before building the controls. Dispose releases the
' component container before the base form. Option Strict Off allows late binding and implicit
' narrowing when other code fills these public tables.
Option Strict Off
Option Explicit On
Imports System.Threading
Partial Friend Class twoaxisoperate64
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
    Friend WithEvents Frame12 As System.Windows.Forms.GroupBox
    Friend WithEvents Line2 As System.Windows.Forms.Label
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents _Label25_0 As System.Windows.Forms.Label
    Friend WithEvents Accel_Label As System.Windows.Forms.Label
    Friend WithEvents Decel_Label As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Frame11 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Shared by every instance of the form. The constructor only assigns it while it is still
    ''' Nothing, so the first qualifying instance stays the default.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As twoaxisoperate64
    ''' <summary>
    ''' When True, the next instance built becomes the default without the entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' A bound of 48 gives 49 slots, indices 0 through 48, so an axis number up to 48 indexes
    ''' directly. Index 49 throws IndexOutOfRangeException. Every per-axis table below uses this
    ''' same range.
    ''' </summary>
    Public move_direction(48) As Integer ' 仅在此窗体有效 VB6.0改写
    Public bolInRWData As Boolean = False '是否读取运动参数标志
    '中断参数定义
    Dim intChoiceCardNo1 As Integer = 0 '轴1对应的卡号
    ''' <summary>
    ''' A class-level Dim is Private. Since all four start at 0, axis 1 and axis 2 point at card 0,
    ''' axis 0 until a choice is made.
    ''' </summary>
    Dim intChoiceAxisNo1 As Integer = 0 '轴1对应的卡内轴号
    Dim intChoiceCardNo2 As Integer = 0 '轴2对应的卡号
    Dim intChoiceAxisNo2 As Integer = 0 '轴2对应的卡内轴号

    '中断数组定义
    Public hEvent(48) As Integer
    ''' <summary>
    ''' These share the 0 to 48 index range with the parameter tables, so one axis number selects
    ''' the same axis in each of them.
    ''' </summary>
    Public Int_count(48) As Integer
    Public Event_int_factor(48) As Integer
    Public Error_int_factor(48) As Integer

    ''' <summary>
    ''' These are 16-bit values. Under Option Strict Off, an Integer assigned here is narrowed
    ''' implicitly, and a value outside -32768 to 32767 throws OverflowException.
    ''' </summary>
    Public alm_logic(48) As Short
    Public alm_mode(48) As Short
    Public inp_logic(48) As Short
    Public inp_enable(48) As Short
    Public SVON_logic(48) As Short
    Public el_mode(48) As Short
    Public org_logic(48) As Short
    Public ez_logic(48) As Short
    Public ez_count(48) As Short
    Public home_move_mode(48) As Short
    Public ERC_output(48) As Short
    Public ltc_logic(48) As Short
    Public erc_logic(48) As Short
    Public ERC_time(48) As Short
    Public sd_logic(48) As Short
    Public sd_enable(48) As Short
    Public sd_mode(48) As Short
    Public sd_latch(48) As Short
    Public Pulse_output_mode(48) As Short
    Public Pulse_input_source(48) As Short
    Public Pulse_input_mode(48) As Short
    Public Pulse_input_logic(48) As Short
    Public move_ratio(48) As Double
    Public INT_enable(48) As Short
    Public int_factor(48) As Integer

    ''' <summary>
    ''' Enable and mode are Integer while the positive and negative limit values are Double, so
    ''' fractional limits are kept.
    ''' </summary>
    Public Soft_Limit_enable(48) As Integer
    Public Soft_Limit_mode(48) As Integer
    Public Soft_Limit_value_P(48) As Double
    Public Soft_Limit_value_N(48) As Double

    Public Speed_range(48) As Double
    Public Fix_speed_flag(48) As Integer

    '第三页第一列表格定义
    Public Single_axis_move_profile(48) As Integer
    Public Single_axis_move_mode(48) As Integer
    Public Single_axis_move_repeat_mode(48) As Integer
    Public Single_axis_move_position_abs1(48) As Double
    Public Single_axis_move_position_abs2(48) As Double
    Public Single_axis_move_position_rel(48) As Double
    Public Single_axis_move_speed_min(48) As Double
    Public Single_axis_move_speed_max(48) As Double
    Public Single_axis_move_time_acc(48) As Double
    Public Single_axis_move_time_dec(48) As Double
    Public Single_axis_move_s_vsacc(48) As Double
    Public Single_axis_move_s_vsdec(48) As Double
    Public Single_axis_move_delay(48) As Double
    '第二列表格定义
    Public Manual_Pulser_move_input_mode(48) As Integer
    Public Manual_Pulser_move_input_inverse(48) As Integer

    '第三页第三列表格定义
    Public Two_axis_linear_axis_select(12) As Integer
    Public Two_axis_linear_move_profile(12) As Integer
    Public Two_axis_linear_move_mode(12) As Integer
    Public Two_axis_linear_move_position1(12) As Double
    Public Two_axis_linear_move_position2(12) As Double
    Public Two_axis_linear_move_speed_min(12) As Double
    Public Two_axis_linear_move_speed_max(12) As Double
    Public Two_axis_linear_move_time_acc(12) As Double
    Public Two_axis_linear_move_time_dec(12) As Double
    Public Two_axis_linear_move_s_vsacc(12) As Double
    Public Two_axis_linear_move_s_vsdec(12) As Double

    '第三页第四列表格定义
    Public Two_axis_circular_axis_select(12) As Integer
    Public Two_axis_circular_move_profile(12) As Integer

    Public Two_axis_circular_move_mode(12) As Integer
    Public Two_axis_circular_move_direction(12) As Integer
    Public Two_axis_circular_move_end_pos1(12) As Double
    Public Two_axis_circular_move_end_pos2(12) As Double
    Public Two_axis_circular_move_center_pos1(12) As Double
    Public Two_axis_circular_move_center_pos2(12) As Double
    Public Two_axis_circular_move_speed_min(12) As Double
    Public Two_axis_circular_move_speed_max(12) As Double
    Public Two_axis_circular_move_time_acc(12) As Double
    Public Two_axis_circular_move_time_dec(12) As Double
    Public Two_axis_circular_move_s_vsacc(12) As Double
    Public Two_axis_circular_move_s_vsdec(12) As Double

    Private para_flag As Integer
    Private timer1go As Boolean = False
    ''' <summary>
    ''' Two elements, indices 0 and 1, one for each axis of the chosen pair. The same holds for
    ''' in_move, intChoiceAxisNoa and intSelectedIndexa.
    ''' </summary>
    Dim velcityarray(1) As Double
    ''' <summary>
    ''' Field initializers run before the constructor body, so both Thread objects exist as soon as
    ''' the form is created. Constructing a Thread does not start it, and a Thread can be started
    ''' only once, so a second Start on the same object throws ThreadStateException.
    ''' </summary>
    Private Thread_0 As New Thread(AddressOf Thread_repeat_mode_0)
    Private Thread_1 As New Thread(AddressOf Thread_repeat_mode_1)
    ''' <summary>
    ''' Integer fields default to 0 until something sets them.
    ''' </summary>
    Private Thread0_go As Integer
    Private Thread1_go As Integer
    Private Thread0_plus As Integer
    Private Thread1_plus As Integer
    Dim in_move(1) As Integer
    Dim intChoiceAxisNoa(1) As Integer


    Private intSelectedIndexa(1) As Integer

    Dim m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        ' The later checks run only while no default instance is registered, which keeps an
        ' existing default from being replaced.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' EntryPoint is Nothing when the assembly has no entry method, so this
                    ' dereference can throw. The empty Catch turns that case into not registering
                    ' a default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where managed objects must not be touched. The
        ' components container may also be Nothing, so both checks guard the call.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This always runs, so the base form releases its own resources whichever path called
        ' Dispose.
        MyBase.Dispose(Disposing)
    End Sub

End Class
