' Defines the fields, constructor and disposal logic of a Windows Forms window that shows two
' matching sets of motion controls, one set with names ending in _1 and one ending in _2, plus a
' chart and a timer. Per-axis settings are kept in parallel arrays that share an index, and there
' are small two-element arrays and two worker Thread objects that are created but not started
' here. The constructor first decides whether this instance becomes the shared default instance
' and then builds the controls. Dispose releases the designer container before the base form
' cleans up.
Imports System.Threading

Partial Friend Class twoaxisoperate02
	Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses on the form's methods can attach to its Tick
    ''' event.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Command_Position_1 and Command_Position_2 follow the _1/_2 naming used by every paired
    ''' control here, so a change to one set usually needs the same change to the other.
    ''' </summary>
    Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Command_Position_2 As System.Windows.Forms.TextBox
    Public WithEvents btnClearPlots As System.Windows.Forms.Button
    ''' <summary>
    ''' The Ax prefix marks a Windows Forms wrapper around an ActiveX chart control, which needs its
    ''' COM component registered on the machine before the form can load.
    ''' </summary>
    Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
    Public WithEvents S_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents S_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve_2 As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve_2 As System.Windows.Forms.RadioButton
    Public WithEvents S_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents S_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
    Public WithEvents Next_Card_1 As System.Windows.Forms.Button
    Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Move_Delay_2 As System.Windows.Forms.TextBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents Show_Vel_2 As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Position1_1 As System.Windows.Forms.TextBox
    Public WithEvents Position1_2 As System.Windows.Forms.TextBox
    Public WithEvents Position2_1 As System.Windows.Forms.TextBox
    Public WithEvents Position2_2 As System.Windows.Forms.TextBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents txtMostat1 As System.Windows.Forms.TextBox
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents txtMostat2 As System.Windows.Forms.TextBox
    Public WithEvents Label53 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared default instance of the form, assigned only by the constructor and only while it is
    ''' still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As twoaxisoperate02
    ''' <summary>
    ''' When True, the next form constructed becomes the default instance without the entry-point
    ''' test.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' In VB the number in parentheses is the upper bound, so each of these arrays has 33 slots,
    ''' indexes 0 through 32, and index 33 raises IndexOutOfRangeException.
    ''' </summary>
    Dim move_direction(32) As Integer
    ''' <summary>
    ''' Starts False, so no read/write is marked as in progress when the form is created.
    ''' </summary>
    Dim bolInRWData As Boolean = False
    Dim alm_logic(32) As Integer
    Dim alm_mode(32) As Integer
    Dim inp_logic(32) As Integer
    Dim inp_enable(32) As Integer
    Dim SVON_logic(32) As Integer
    Dim LIMIT_Logic(32) As Integer
    Dim org_logic(32) As Integer
    Dim ez_logic(32) As Integer
    Dim ez_count(32) As Integer
    Dim Home_mode(32) As Integer
    Dim ERC_Out(32) As Integer
    Dim ltc_logic(32) As Integer
    Dim ltc_src(32) As Integer
    Dim pcs_logic(32) As Integer
    Dim erc_logic(32) As Integer
    Dim ERC_Pulse_Width(32) As Integer
    Dim sd_logic(32) As Integer
    Dim sd_enable(32) As Integer
    Dim sd_mode(32) As Integer
    Dim sd_latch(32) As Integer
    Dim PLS_outmode(32) As Integer
    Dim Feedback_Src(32) As Integer
    Dim PLS_Iptmode(32) As Integer
    Dim PLS_logic(32) As Integer

    ''' <summary>
    ''' Ratio and limit arrays are Double and can hold fractional values, while the logic and mode
    ''' arrays above are Integer.
    ''' </summary>
    Dim move_ratio(32) As Double
    Dim INT_enable(32) As Integer
    Dim int_factor(32) As Integer
    Dim Soft_Limit_enable(32) As Integer
    Dim Soft_Limit_mode(32) As Integer
    Dim Soft_Limit_value_P(32) As Double
    Dim Soft_Limit_value_N(32) As Double
    Dim Limit_mode(32) As Integer
    Dim PLUS_Limit(32) As Double
    Dim NEG_Limit(32) As Double
    Dim FA_Speed(32) As Double
    Dim Speed_range(32) As Double
    Dim Fix_speed_flag(32) As Integer
    Dim Single_axis_move_profile(32) As Integer
    Dim Single_axis_move_mode(32) As Integer
    Dim Single_axis_move_repeat_mode(32) As Integer
    Dim Single_axis_move_position_abs1(32) As Double
    Dim Single_axis_move_position_abs2(32) As Double
    Dim Single_axis_move_position_rel(32) As Double
    Dim Single_axis_move_speed_min(32) As Double
    Dim Single_axis_move_speed_max(32) As Double
    Dim Single_axis_move_time_acc(32) As Double
    Dim Single_axis_move_time_dec(32) As Double
    Dim Single_axis_move_s_vsacc(32) As Double
    Dim Single_axis_move_s_vsdec(32) As Double
    Dim Single_axis_move_delay(32) As Double
    ''' <summary>
    ''' All four card and axis selections start at 0, the first index of the per-axis arrays.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim para_flag As Integer
    Dim timer1go As Boolean = False
    ''' <summary>
    ''' in_move, velcityarray, intChoiceAxisNoa and intSelectedIndexa each have two slots, 0 and 1,
    ''' matching the two paired control sets.
    ''' </summary>
    Dim in_move(1) As Integer
    Dim velcityarray(1) As Double
    Dim intChoiceAxisNoa(1) As Integer
    Dim intSelectedIndexa(1) As Integer
    ''' <summary>
    ''' Each Thread is built once when the field is initialized but is not started. A Thread object
    ''' can be started only once, so running a worker again needs a new Thread. Because IsBackground
    ''' is not set, a running worker will keep the process alive after the form closes.
    ''' </summary>
    Dim Thread_0 As Thread = New Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As Thread = New Thread(AddressOf Thread_repeat_mode_1)
    ''' <summary>
    ''' Integer flags default to 0 until other code sets them.
    ''' </summary>
    Dim Thread0_go As Integer
    Dim Thread1_go As Integer
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer
    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        ' Only the first instance constructed can become the default. Later instances skip this
        ' block, and InitializeComponent runs for every instance either way.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' The empty Catch swallows any exception from the entry-point lookup, such as a
                ' missing EntryPoint in a host without one, so the form is still built but is not
                ' made the default.
                Try
                    ' Becomes the default only when this form's own type declares the assembly's
                    ' entry point, as with a startup form that supplies Main.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components is Nothing when the designer added no container-owned components. When
        ' Disposing is False (finalizer path), managed objects are left alone.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both branches so the form's window handle and child controls are
        ' always released.
        MyBase.Dispose(Disposing)
    End Sub

End Class
