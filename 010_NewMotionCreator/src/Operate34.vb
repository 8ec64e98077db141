' Defines a Windows Forms dialog whose designer section declares its controls. The rest of the
' class holds a large set of public arrays of bytes, integers and doubles, plus flags and thread
' objects used by the form's other code. The constructor records a shared default instance before
' building the controls. That instance is set either while a default-instance initialization is
' flagged or when this form type declares the assembly's entry point.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Threading
Partial Friend Class Operate34
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
	Public Sub New()
		MyBase.New()
		' Only the first qualifying instance becomes the default; once the shared field is set,
		' later instances leave it unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				' When the initializing flag is True, this instance becomes the default instance
				' regardless of which type holds the entry point.
				m_vb6FormDefInstance = Me
			Else
				' Assembly.EntryPoint is Nothing when the executing assembly has no entry point,
				' so the chained call can throw; the empty Catch leaves the default unset instead
				' of failing construction.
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
		Try 
			' Owned components are released only on an explicit Dispose call; when Disposing is
			' False, only the base class cleanup runs.
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
			' The base Dispose sits inside the Try, so an exception from it or from components is
			' swallowed and never reaches the caller.
			MyBase.Dispose(Disposing)
		Catch e As Exception
			'Ignore
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Position1 As System.Windows.Forms.TextBox
	Public WithEvents Distance As System.Windows.Forms.TextBox
    Public WithEvents Position2 As System.Windows.Forms.TextBox
    Public WithEvents Repeat_Mode_OFF As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_ON As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Vel_S_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Vel_T_Curve As System.Windows.Forms.RadioButton
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents Memorize_Parameter As System.Windows.Forms.Button
    Friend WithEvents Timer_Renamed As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Image3 As System.Windows.Forms.PictureBox
    Friend WithEvents Image2 As System.Windows.Forms.PictureBox
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Operate_Card_Label As System.Windows.Forms.Label
    Friend WithEvents Operate_Axis_Label As System.Windows.Forms.Label
    Friend WithEvents Frame12 As System.Windows.Forms.GroupBox
    Friend WithEvents _Label3_0 As System.Windows.Forms.Label
    Friend WithEvents BN_SetCurity_Code As System.Windows.Forms.Button
    Friend WithEvents UnFixSpeed As System.Windows.Forms.Button
    Friend WithEvents FixSpeed As System.Windows.Forms.Button
#End Region
#Region "Upgrade Support "
    ''' <summary>
    ''' Shared by every instance of the form and assigned only by the constructor's default-instance
    ''' checks.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Operate34
    Private Shared m_InitializingDefInstance As Boolean
#End Region
    ''' <summary>
    ''' Each array declared with an upper bound of 48 holds 49 elements, indexed 0 through 48, so
    ''' callers must keep indexes in that range.
    ''' </summary>
    Public move_direction(48) As Integer
    Public PLS_outmode_340(48), PLS_iptmode_340(48), CNT_src_340(48), HOME_mode_340(48), ORG_logic_340(48), ORG_Latch_340(48), EZ_logic_340(48), SD_logic_340(48), SD_Enable_340(48) As Byte
    Public INP_logic_340(48), INP_Enable_340(48), ALM_logic_340(48), ALM_mode_340(48), MANU_iptmode_340(48), OP_mode_340(48) As Byte
    Public INT_factor_340(48) As Integer
    Public SCALING_factor_ratio_340(48), Pos_Err_Range(48) As Double
    Public Move_Mode(48), Repeat_Mode(48), Curve_Mode(48), ABSOLUTE_Move_Repeat_Mode(48), SVON_State(48) As Byte
    Public OM_Position1(48), OM_Position2(48), OM_Distance(48) As Double
    Public MP_Start_vel(48), MP_Max_vel(48), MP_Acceleration(48), MP_Deceleration(48), MP_S_Acceleration(48), MP_S_Deceleration(48), MP_Delay(48) As Double
    Public Motion_Status(48), Interrupt_Status(48) As Integer
    Private switch1 As Boolean
    Private switch2 As Boolean
    Private Play As Boolean
    Private Move_Play(48) As Byte
    Private play_key_s As Boolean
    Private User_define_pos As Double
    Private Current_INT_Axis As Integer
    Private in_move As Integer
    ''' <summary>
    ''' Field initializers construct both Thread objects when the form is created, but neither
    ''' delegate runs until Start is called, and each Thread object can be started only once.
    ''' </summary>
    Dim thread_0 As New Thread(AddressOf Thread_repeat_mode_0)
    Dim IntThread_0 As New Thread(AddressOf Thread_Int_mode_0)
    Public enc_ratio34(48) As Double
    Public INT_Axis34 As Integer
    Public hEvent34(48) As Integer
    Public INT_occur34 As Boolean
    ''' <summary>
    ''' Starts False for every new instance because the initializer runs before the constructor
    ''' body.
    ''' </summary>
    Private m_IsInitializing As Boolean = False
End Class
