' Declares the designer-side half of a Windows Forms window for two-axis interpolated motion. It
' holds the window's text boxes, radio buttons, combo box, timer and buttons, plus two sets of
' parameter tables kept as public arrays: one indexed per axis and one indexed per axis pair. The
' constructor may register the instance as the form's default instance, and then builds the
' controls through InitializeComponent. Dispose releases the component container and then the base
' form. Because the arrays are public fields, any code holding a reference to the form can read or
' change them directly.
Option Strict Off
Option Explicit On
Imports System
Imports System.Runtime.InteropServices
Imports AxDBGRAPHLib
Partial Friend Class XYInterpolation64
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the partial class attach to these controls
    ''' through Handles clauses; the ToolTip above is declared without it, so it raises no handled
    ''' events.
    ''' </summary>
    Public WithEvents Command_Position_2 As System.Windows.Forms.TextBox
    Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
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
    ''' Shared by every instance of the class, so it holds at most one form, the one treated as the
    ''' default instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As XYInterpolation64
    ''' <summary>
    ''' While this is True, the next form constructed becomes the default instance without the
    ''' entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Dim posx_c, posy_c As Double
    ''' <summary>
    ''' These are typed Object, and Option Strict Off at the top of the file lets members used on
    ''' them bind late at run time.
    ''' </summary>
    Dim varx, vary As Object
    ''' <summary>
    ''' A VB bound of (1) gives two elements, index 0 and index 1, and the same holds for max, min
    ''' and velcityarray.
    ''' </summary>
    Dim posarray(1) As Double
    Dim max(1) As Double
    Dim min(1) As Double
    ''' <summary>
    ''' The card and axis selections for both sides of the pair start at 0 until they are assigned.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim srtDIR As Integer = 0
    Dim dblCenterX As Double
    Dim dblCenterY As Double

    ''' <summary>
    ''' A bound of (48) gives 49 slots, indices 0 through 48, for every per-axis table in this
    ''' block.
    ''' </summary>
    Public move_direction(48) As Integer
    Public hEvent(48) As Integer
    Public Int_count(48) As Integer
    Public Event_int_factor(48) As Integer
    Public Error_int_factor(48) As Integer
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
    Public Soft_Limit_enable(48) As Integer
    Public Soft_Limit_mode(48) As Integer
    Public Soft_Limit_value_P(48) As Double
    Public Soft_Limit_value_N(48) As Double
    Public Speed_range(48) As Double
    Public Fix_speed_flag(48) As Integer
    '單軸運動參數宣告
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
    Public Manual_Pulser_move_input_mode(48) As Integer
    Public Manual_Pulser_move_input_inverse(48) As Integer
    '兩軸線性運動參數宣告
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
    '兩軸圓弧運動參數宣告
    Public Two_axis_circular_axis_select(12) As Integer
    Public Two_axis_circular_move_profile(12) As Integer
    Public Two_axis_circular_move_mode(12) As Integer
    ''' <summary>
    ''' The arc direction is stored next to the end and center positions, so each circular entry at
    ''' one index carries everything needed to describe the arc.
    ''' </summary>
    Public Two_axis_circular_move_direction(12) As Integer 'New add in ver 40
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

    Dim para_flag As Integer
    Dim timer1go As Boolean = False
    Dim in_move As Integer
    Dim velcityarray(1) As Double
    Dim m_IsInitializing As Boolean = False

    ''' <summary>
    ''' The default-instance bookkeeping runs before InitializeComponent, so the slot is set even if
    ''' building the controls later fails.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' The slot is claimed only while it is empty, so any instance built after the first
        ' qualifying one leaves it unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'The start-up form's first instance becomes the default instance.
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
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True, meaning Dispose was called
        ' explicitly and not from a finalizer.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on every path, whether or not the component container existed.
        MyBase.Dispose(Disposing)
    End Sub
End Class
