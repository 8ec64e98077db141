' Defines a Windows Forms dialog that holds the controls of a configuration window and a large set
' of public arrays that any code holding the form can read and write directly. The constructor
' reproduces a Visual Basic 6 style default instance. The first instance created becomes the
' shared default, either while a default is being built on request or when this form type declares
' the assembly's entry point. Dispose releases the designer's component container before the base
' form disposes itself. The arrays carry no logic of their own and are plain shared state.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Friend Class Config64
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Controls declared WithEvents can have their events bound to handler methods through Handles
    ''' clauses, so renaming one of these fields also requires renaming it in those clauses.
    ''' </summary>
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents _Frame3_4 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_3 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_2 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_6 As System.Windows.Forms.GroupBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_chk_int_factor_1 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_2 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_3 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_4 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_5 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_6 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_7 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_8 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_9 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_10 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_11 As System.Windows.Forms.CheckBox
    Friend WithEvents grp_chk_int_factor_12 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ltc_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ltc_logic_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ltc_logic_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Pulse_input_logic_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Pulse_input_logic_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Pulse_output_mode_6 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Pulse_output_mode_7 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The behaviour of this ActiveX control comes from the interop wrapper library, not from this
    ''' form.
    ''' </summary>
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Shared by all instances; the constructor assigns it only while it is still Nothing, so the
    ''' first qualifying instance keeps the role.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Config64
    ''' <summary>
    ''' The constructor reads this flag. When it is True, the instance being built becomes the
    ''' default without the entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        ' Once a default exists, later instances skip this block and are ordinary extra forms.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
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
        ' Managed components are released only on explicit disposal. When Disposing is False, the
        ' call comes from finalization and those objects may already be finalized.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases, so the form's own resources are freed whether or not
        ' the component container was.
        MyBase.Dispose(Disposing)
    End Sub
#End Region

	''' <summary>
	''' Declaring upper bound 48 gives 49 elements, indices 0 through 48. All the per-index arrays
	''' down to the manual pulser ones share this length.
	''' </summary>
	Public hEvent(48) As Integer
	Public Int_count(48) As Integer
	Public Event_int_factor(48) As Integer
	Public Error_int_factor(48) As Integer
	
	''' <summary>
	''' These are 16-bit Short settings. With Option Strict Off, assigning a wider Integer or Double
	''' to them compiles as an implicit narrowing conversion.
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

  ''' <summary>
  ''' This Double array has the same 49-element length, so it is indexed in step with the Short and
  ''' Integer arrays above.
  ''' </summary>
  Public move_ratio(48) As Double

  Public INT_enable(48) As Short
  Public int_factor(48) As Integer
  ''' <summary>
  ''' These Integer and Double arrays are the same length as the earlier groups, so one index value
  ''' is valid across every array from hEvent to here.
  ''' </summary>
  Public Soft_Limit_enable(48) As Integer
  Public Soft_Limit_mode(48) As Integer
  Public Soft_Limit_value_P(48) As Double
  Public Soft_Limit_value_N(48) As Double
  Public Speed_range(48) As Double
  Public Fix_speed_flag(48) As Integer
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

  ''' <summary>
  ''' Upper bound 12 gives 13 elements, indices 0 to 12. An index valid for the 49-element arrays
  ''' above can overflow these.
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
  ''' This group has the same 13-element length as the linear group, so one index value is valid in
  ''' both.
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
  ''' This is a per-instance Integer, unlike the public arrays, and is reachable only from inside
  ''' the form.
  ''' </summary>
  Private check1_flag As Integer

  ''' <summary>
  ''' Per instance and starting False, unlike the shared m_InitializingDefInstance read by the
  ''' constructor.
  ''' </summary>
  Private m_IsInitializing As Boolean = False
End Class
