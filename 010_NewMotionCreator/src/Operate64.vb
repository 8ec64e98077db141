' Holds a Windows Forms window together with its per-axis motion settings, kept as parallel arrays
' indexed by axis number. A second set of arrays, indexed by group, holds two-axis linear and
' circular move parameters. The constructor decides whether this instance becomes the shared
' default form, then builds the controls. Two worker threads, bound to Thread_repeat_mode_0 and
' Thread_Int_mode_0, are created along with each instance but are not started here. Private
' counters and flags alongside them carry selection, motion and timer state between event
' handlers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Operate64
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Field initializers, including the two Thread objects, run during MyBase.New(), before this
    ''' body. The default-instance choice happens only while no default exists yet.
    ''' InitializeComponent always runs afterwards, so every instance gets its controls whether or
    ''' not it became the default.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                ' While the shared initializing flag is set, the instance under construction
                ' becomes the default with no further check.
                m_vb6FormDefInstance = Me
            Else
                ' For a DLL, GetExecutingAssembly.EntryPoint is Nothing, so reading DeclaringType
                ' throws. The empty Catch swallows that, and construction continues with no
                ' default set.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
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
        ' Disposing is True only on an explicit Dispose call. Owned components are released only
        ' in that case, but the base Dispose runs on every path.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handler methods attach with Handles clauses. Assigning a different control
    ''' to one of these fields moves those handlers to the new control.
    ''' </summary>
    Public WithEvents Show_Vel As System.Windows.Forms.TextBox
    Public WithEvents CMD_Show_Vel As System.Windows.Forms.Button
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents CMDClearINT As System.Windows.Forms.Button
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_3 As System.Windows.Forms.Label
    Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Set_Position_Bn As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents _Label2_8 As System.Windows.Forms.Label
    Friend WithEvents _Label2_7 As System.Windows.Forms.Label
    Friend WithEvents _Label2_6 As System.Windows.Forms.Label
    Friend WithEvents _Label2_5 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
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
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents _Label1_12 As System.Windows.Forms.Label
    Friend WithEvents _Label1_13 As System.Windows.Forms.Label
    Friend WithEvents Decel_Label As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Accel_Label As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
    Friend WithEvents CMD_P_change As System.Windows.Forms.Button
    Friend WithEvents CMD_V_Change As System.Windows.Forms.Button
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Play_Key2 As System.Windows.Forms.Label
    Friend WithEvents Play_Key1 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents _Label2_0 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents _Frame4_0 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents _Label1_10 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is an ActiveX control reached through its interop wrapper. Unlike the plain WinForms
    ''' controls, it depends on the COM component being registered on the machine.
    ''' </summary>
    Friend WithEvents DBoolean4 As AxADUILib.AxDBoolean
    Friend WithEvents Operate_Card_Label As System.Windows.Forms.Label
    Friend WithEvents Operate_Axis_Label As System.Windows.Forms.Label
    Friend WithEvents T_Deceleration As System.Windows.Forms.TextBox
    Friend WithEvents T_Acceleration As System.Windows.Forms.TextBox
    Friend WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
    Friend WithEvents Position1 As System.Windows.Forms.TextBox
#End Region

	''' <summary>
	''' Shared fields are one copy per process for the whole class. The constructor writes the
	''' default instance only while it is Nothing, so the first qualifying instance keeps that role.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Operate64
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' In VB a declared bound is the upper index, so (48) gives 49 elements, 0 through 48. Every
	''' per-axis array here uses the same bound, so a single axis index selects matching entries
	''' across all of them. Index 49 would throw IndexOutOfRangeException.
	''' </summary>
	Public move_direction(48) As Integer
	Public bolInRWData As Boolean = False
	Public hEvent64(48) As Integer
	Public Int_count(48) As Integer
	Public Event_int_factor(48) As Integer
	Public Error_int_factor(48) As Integer
	''' <summary>
	''' Pin-related settings are stored as Short, while counts and interrupt factors use Integer.
	''' Values copied between the two kinds need to fit the Short range of -32768 to 32767.
	''' </summary>
	Public alm_logic(48) As Short 'DIO - Pin 17
	Public alm_mode(48) As Short 'DIO - Pin 15
	Public inp_logic(48) As Short 'DIO - Pin 2
	Public inp_enable(48) As Short 'DIO - Pin 3
	Public SVON_logic(48) As Short 'DIO - Pin 4
	Public el_mode(48) As Short 'DIO - Pin 5
	Public org_logic(48) As Short 'DIO - Pin 6
	Public ez_logic(48) As Short 'DIO - Pin 8
	Public ez_count(48) As Short 'DIO - Pin 11
	Public home_move_mode(48) As Short 'DIO - Pin 12
	Public ERC_output(48) As Short 'DIO - Pin 26
	Public ltc_logic(48) As Short 'DIO - Pin 1. internal use only.
	Public erc_logic(48) As Short 'DIO - Pin 26. internal use only.
	Public ERC_time(48) As Short
	Public sd_logic(48) As Short 'DIO - Pin 10
	Public sd_enable(48) As Short 'DIO - Pin 9
	Public sd_mode(48) As Short 'DIO - Pin 14
	Public sd_latch(48) As Short 'DIO - Pin 13
	Public Pulse_output_mode(48) As Short 'DIO - Pin 34
	Public Pulse_input_source(48) As Short 'DIO - Pin 33
	Public Pulse_input_mode(48) As Short 'DIO - Pin 31
	Public Pulse_input_logic(48) As Short 'DIO - Pin 32
	Public move_ratio(48) As Double
	Public INT_enable(48) As Short
	Public int_factor(48) As Integer
	Public Soft_Limit_enable(48) As Integer
	Public Soft_Limit_mode(48) As Integer
	''' <summary>
	''' Positive and negative soft limits are kept in separate Double arrays, one pair per axis
	''' index.
	''' </summary>
	Public Soft_Limit_value_P(48) As Double
	Public Soft_Limit_value_N(48) As Double
	Public Speed_range(48) As Double
	Public Fix_speed_flag(48) As Integer
	Public Single_axis_move_profile(48) As Integer
	Public Single_axis_move_mode(48) As Integer
	Public Single_axis_move_repeat_mode(48) As Integer
	''' <summary>
	''' These arrays are parallel per axis and hold a single-axis move's parameters. For example,
	''' index 3 of the position, speed, acceleration-time and delay arrays together describe axis 3.
	''' </summary>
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
	Public Manual_Pulser_move_input_mode(48) As Integer
	Public Manual_Pulser_move_input_inverse(48) As Integer
	''' <summary>
	''' The two-axis arrays use bound 12, giving 13 groups indexed 0 through 12. This numbering is
	''' separate from the 0 to 48 axis numbering.
	''' </summary>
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
	''' <summary>
	''' The circular-move arrays are parallel by group index. The end and centre positions each use
	''' two arrays, one for each axis of the pair.
	''' </summary>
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

    ''' <summary>
    ''' Constructing a Thread does not start it. A Thread object can be started only once, so these
    ''' particular objects cannot run their bodies a second time.
    ''' </summary>
    Dim Thread_0 As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Thread_repeat_mode_0))
    ''' <summary>
    ''' This thread's entry point is Thread_Int_mode_0, kept separate from the repeat-mode thread.
    ''' </summary>
    Dim IntThread_0 As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Thread_Int_mode_0))

	Dim Thread0_go As Integer
	Dim Thread0_plus As Integer

	''' <summary>
	''' These fields are Public, so other classes can read or set the interrupt axis and flag
	''' directly without going through this form.
	''' </summary>
	Public INT_Axis64 As Integer
	Public INT_occur64 As Boolean

	''' <summary>
	''' These are instance fields, so each Operate64 form has its own selection state. The shared
	''' default instance is the only copy reachable through the class.
	''' </summary>
	Dim intSelectedIndexa As Integer
	Dim intChoiceAxisNoa As Integer
	Dim para_flag As Integer
	Dim in_move As Integer
	''' <summary>
	''' These flags start False on every new instance because their initializers run during
	''' construction.
	''' </summary>
	Dim timer1go As Boolean = False
	Dim DBoolean2go As Boolean = False
	''' <summary>
	''' This instance flag is separate from the shared m_InitializingDefInstance that the
	''' constructor checks.
	''' </summary>
	Dim m_IsInitializing As Boolean = False

End Class
