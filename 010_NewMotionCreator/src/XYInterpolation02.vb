' Declares a Windows Forms window and its controls, along with public arrays of motion settings
' for single-axis, two-axis linear and two-axis circular moves that other code can read and write.
' The constructor first decides whether this instance becomes the shared default instance of the
' form, and only then builds the controls with InitializeComponent. Dispose releases the
' components container before passing control to the base form. Option Strict Off lets the Object
' fields below be used with late binding.
Option Strict Off
Option Explicit On
Partial Friend Class XYInterpolation02
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Controls declared WithEvents can have their events bound to methods of this class through
    ''' Handles clauses.
    ''' </summary>
    Public WithEvents Command_Position_2 As System.Windows.Forms.TextBox
    Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents btnClearPlots As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents cbo_Operation_Mode As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents DIR_CCW As System.Windows.Forms.RadioButton
    Public WithEvents DIR_CW As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents Show_Vel_2 As System.Windows.Forms.TextBox
    Public WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Distance2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shared by every instance of the form, this holds the one instance treated as the default.
    ''' The constructor assigns it only while it is still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As XYInterpolation02
    ''' <summary>
    ''' When this is True at construction time, the new instance becomes the default without the
    ''' entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public bolInRWData As Boolean = False 'If reading data from card then true, otherwise false
    Dim posx_c, posy_c As Double
    ''' <summary>
    ''' Declared As Object, so with Option Strict Off, member access on it is resolved at run time.
    ''' </summary>
    Dim varx As Object
    Dim vary As Object
    ''' <summary>
    ''' An upper bound of 1 gives two elements, at indexes 0 and 1. The same holds for max and min
    ''' on the next line.
    ''' </summary>
    Dim posarray(1) As Double
    Dim max(1), min(1) As Double
    ''' <summary>
    ''' The card and axis selections for the two axes all start at 0 until something assigns them.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim srtDIR As Integer = 0
    Dim dblCenterX, dblCenterY As Double
    ''' <summary>
    ''' An upper bound of 32 gives 33 elements, indexes 0 through 32, for this and each following
    ''' array declared with 32.
    ''' </summary>
    Public move_direction(32) As Integer
    Public alm_logic(32) As Integer
    Public alm_mode(32) As Integer
    Public inp_logic(32) As Integer
    Public inp_enable(32) As Integer
    Public SVON_logic(32) As Integer
    Public LIMIT_Logic(32) As Integer
    Public org_logic(32) As Integer
    Public ez_logic(32) As Integer
    Public ez_count(32) As Integer
    Public Home_mode(32) As Integer
    Public ERC_Out(32) As Integer
    Public ltc_logic(32) As Integer
    Public ltc_src(32) As Integer
    Public pcs_logic(32) As Integer
    Public erc_logic(32) As Integer
    Public ERC_Pulse_Width(32) As Integer
    Public sd_logic(32) As Integer
    Public sd_enable(32) As Integer
    Public sd_mode(32) As Integer
    Public sd_latch(32) As Integer
    Public PLS_outmode(32) As Integer
    Public Feedback_Src(32) As Integer
    Public PLS_Iptmode(32) As Integer
    Public PLS_logic(32) As Integer
    Public move_ratio(32) As Double
    Public INT_enable(32) As Integer
    Public int_factor(32) As Integer
    Public Soft_Limit_enable(32) As Integer
    Public Soft_Limit_mode(32) As Integer
    Public Soft_Limit_value_P(32) As Double
    Public Soft_Limit_value_N(32) As Double
    Public PLUS_Limit(32) As Double
    Public NEG_Limit(32) As Double
    Public FA_Speed(32) As Double
    Public Speed_range(32) As Double
    Public Fix_speed_flag(32) As Integer
    Public Single_axis_move_profile(32) As Integer
    Public Single_axis_move_mode(32) As Integer
    Public Single_axis_move_repeat_mode(32) As Integer
    Public Single_axis_move_position_abs1(32) As Double
    Public Single_axis_move_position_abs2(32) As Double
    Public Single_axis_move_position_rel(32) As Double
    Public Single_axis_move_speed_min(32) As Double
    Public Single_axis_move_speed_max(32) As Double
    Public Single_axis_move_time_acc(32) As Double
    Public Single_axis_move_time_dec(32) As Double
    Public Single_axis_move_s_vsacc(32) As Double
    Public Single_axis_move_s_vsdec(32) As Double
    Public Single_axis_move_delay(32) As Double
    Public Manual_Pulser_move_input_mode(32) As Integer
    Public Manual_Pulser_move_input_inverse(32) As Integer
    ''' <summary>
    ''' An upper bound of 16 gives 17 elements, indexes 0 through 16.
    ''' </summary>
    Public PIN23(16) As Integer
    Public PIN57(16) As Integer

    ''' <summary>
    ''' The two-axis linear arrays all share the bound 16, so one index addresses the matching entry
    ''' in each of them.
    ''' </summary>
    Public Two_axis_linear_axis_select(16) As Integer
    Public Two_axis_linear_move_profile(16) As Integer
    Public Two_axis_linear_move_mode(16) As Integer
    Public Two_axis_linear_move_position1(16) As Double
    Public Two_axis_linear_move_position2(16) As Double
    Public Two_axis_linear_move_speed_min(16) As Double
    Public Two_axis_linear_move_speed_max(16) As Double
    Public Two_axis_linear_move_time_acc(16) As Double
    Public Two_axis_linear_move_time_dec(16) As Double
    Public Two_axis_linear_move_s_vsacc(16) As Double
    Public Two_axis_linear_move_s_vsdec(16) As Double
'==================================================================
'2 axes circular move
    Public Two_axis_circular_axis_select(16) As Integer
    ''' <summary>
    ''' The circular-move arrays use the same bound of 16 as the linear ones, giving 17 entries per
    ''' setting.
    ''' </summary>
    Public Two_axis_circular_move_profile(16) As Integer
    Public Two_axis_circular_move_mode(16) As Integer
    Public Two_axis_circular_move_direction(16) As Integer
    Public Two_axis_circular_move_end_pos1(16) As Double
    Public Two_axis_circular_move_end_pos2(16) As Double
    Public Two_axis_circular_move_center_pos1(16) As Double
    Public Two_axis_circular_move_center_pos2(16) As Double
    Public Two_axis_circular_move_speed_min(16) As Double
    Public Two_axis_circular_move_speed_max(16) As Double
    Public Two_axis_circular_move_time_acc(16) As Double
    Public Two_axis_circular_move_time_dec(16) As Double
    Public Two_axis_circular_move_s_vsacc(16) As Double
    Public Two_axis_circular_move_s_vsdec(16) As Double
    Dim para_flag As Integer
	''' <summary>
	''' Starts False, so any code that checks it sees the timer as not yet started.
	''' </summary>
	Dim timer1go As Boolean = False
	Dim in_move As Integer
	''' <summary>
	''' Holds two elements, at indexes 0 and 1.
	''' </summary>
	Dim velcityarray(1) As Double
	Dim m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default; instances created later leave it
        ' unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception from the entry-point lookup is swallowed, and the instance is then
                ' not made the default. An example is EntryPoint returning Nothing for an assembly
                ' that has no entry point.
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
        ' Disposing is True for an explicit Dispose call and False during finalization. The
        ' components container is released only in the first case, because other managed objects
        ' must not be touched from a finalizer.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form is disposed whatever the value of Disposing.
        MyBase.Dispose(Disposing)
    End Sub
End Class
