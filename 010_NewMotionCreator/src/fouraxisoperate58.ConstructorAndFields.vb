' Constructor and fields of a Windows Forms form that configures and jogs motion axes, with
' controls grouped into two panels marked _1 and _2. The constructor may register this instance as
' the form's default instance and then builds the controls. Per-axis settings live in parallel
' arrays that share one index per axis. Four thread objects are created when fields initialize,
' each bound to its own repeat-mode routine. Option Strict Off permits late binding and implicit
' narrowing conversions throughout the class.
Option Strict Off
Option Explicit On
Imports System.Threading

Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        m_IsInitializing = False
        ' A default instance is recorded only if none exists yet: this object is taken when a
        ' default-instance initialization is in progress, or otherwise when the assembly's entry
        ' point is declared by this form's type.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing when there is no managed entry point, so reading
                ' DeclaringType would throw; the empty Catch swallows that and leaves the default
                ' instance unset.
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, so the designer's component
        ' container is released only then; the check guards against a form whose designer created
        ' no container.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call must run in both paths so the form's own window and handles are released.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets event handlers bound with Handles clauses attach automatically to whatever
    ''' control object is assigned to these fields.
    ''' </summary>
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
    Public WithEvents Next_Axis_2 As System.Windows.Forms.Button
    Public WithEvents Next_Card_2 As System.Windows.Forms.Button
    Public WithEvents Distance2 As System.Windows.Forms.TextBox
    Public WithEvents cbo_Operation_Mode_2 As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Repeat_Mode_ON_2 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Public WithEvents Start_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents _Label25_0 As System.Windows.Forms.Label
    Public WithEvents Accel_Label As System.Windows.Forms.Label
    Public WithEvents Decel_Label As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean2 As System.Windows.Forms.PictureBox
    Public WithEvents DBoolean3 As System.Windows.Forms.PictureBox
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents btnClearPlots As System.Windows.Forms.Button

    ''' <summary>
    ''' In Visual Basic, Dim a(128) allocates 129 elements, indices 0 through 128, so every per-axis
    ''' array below accepts axis indices 0 to 128 and throws IndexOutOfRangeException at 129.
    ''' </summary>
    Dim move_direction(128) As Integer

    Dim bolInRWData As Boolean = False


    ''' <summary>
    ''' These arrays are parallel: the same index addresses one axis in each of them, so adding an
    ''' axis setting means adding another array with the same bound.
    ''' </summary>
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
    ''' <summary>
    ''' move_ratio, the limit values and the speeds are Double while the logic and mode flags are
    ''' Integer; under Option Strict Off, assigning a Double to an Integer slot rounds silently
    ''' instead of failing to compile.
    ''' </summary>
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

    ''' <summary>
    ''' The Single_axis_move arrays hold a motion profile per axis, using the same 0 to 128 index as
    ''' the settings above.
    ''' </summary>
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
    ''' <summary>
    ''' All four card/axis selections start at 0, so until changed each one points at card 0, axis
    ''' 0.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim intChoiceCardNo3 As Integer = 0
    Dim intChoiceAxisNo3 As Integer = 0
    Dim intChoiceCardNo4 As Integer = 0
    Dim intChoiceAxisNo4 As Integer = 0
    Dim timer1go As Boolean = False
    ''' <summary>
    ''' in_move, velcityarray, intChoiceAxisNoa and intSelectedIndexa each have four entries,
    ''' indices 0 to 3, matching the four numbered selections and the four threads below.
    ''' </summary>
    Dim in_move(3) As Integer

    Dim velcityarray(3) As Double
    Dim intChoiceAxisNoa(3) As Integer
    Dim intSelectedIndexa(3) As Integer

    ''' <summary>
    ''' These threads are created during field initialization, before the constructor body runs, but
    ''' are not started here; a Thread object can be started only once, so starting the same one
    ''' again throws ThreadStateException.
    ''' </summary>
    Private Thread_0 As New Threading.Thread(AddressOf Thread_repeat_mode_0)
    Private Thread_1 As New Threading.Thread(AddressOf Thread_repeat_mode_1)
    Private Thread_2 As New Threading.Thread(AddressOf Thread_repeat_mode_2)
    Private Thread_3 As New Threading.Thread(AddressOf Thread_repeat_mode_3)
End Class
