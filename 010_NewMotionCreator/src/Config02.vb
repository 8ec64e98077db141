' Partial Windows Forms class that holds the designer-declared controls of a configuration dialog
' and a set of parallel per-index setting arrays. The constructor may register the instance as the
' shared default form before InitializeComponent builds the controls. Dispose releases the
' designer component container and then the base form. The arrays and the default-instance fields
' are form-level state for code in the other parts of this partial class.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config02
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	Public Sub New()
		MyBase.New()
		' Only the first eligible instance becomes the shared default. While
		' m_InitializingDefInstance is True, any new form is taken. Otherwise a form is taken only
		' when the assembly's entry point is declared in this form's type.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing for an assembly without an entry point, so reading
				' DeclaringType would throw. The empty Catch swallows that exception, and the
				' default instance stays unset instead of the constructor failing.
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose (Disposing = True), not on
		' the finalizer path. The base Dispose runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Unlike the Friend controls below, this button and ToolTip1 are Public, so they can be
	''' reached from outside the assembly. WithEvents lets handlers bind to the button with Handles
	''' clauses.
	''' </summary>
	Public WithEvents Save_Config As System.Windows.Forms.Button
	Friend WithEvents grp_sd_mode_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_sd_mode_0 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_sd_latch As System.Windows.Forms.GroupBox
	Friend WithEvents grp_sd_latch_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_sd_latch_0 As System.Windows.Forms.RadioButton
	Friend WithEvents _Frame3_4 As System.Windows.Forms.GroupBox
	Friend WithEvents grp_EZ_logic As System.Windows.Forms.GroupBox
	Friend WithEvents grp_EZ_logic_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_EZ_logic_0 As System.Windows.Forms.RadioButton
	Friend WithEvents _Frame3_3 As System.Windows.Forms.GroupBox
	Friend WithEvents grp_org_logic As System.Windows.Forms.GroupBox
	Friend WithEvents grp_org_logic_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_org_logic_0 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents grp_ltc_src As System.Windows.Forms.GroupBox
	Friend WithEvents grp_ltc_src_0 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_ltc_src_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_ltc_logic As System.Windows.Forms.GroupBox
	Friend WithEvents grp_ltc_logic_0 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_ltc_logic_1 As System.Windows.Forms.RadioButton
	Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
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
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents grp_Hardware_EL_Mode As System.Windows.Forms.GroupBox
	Friend WithEvents set_Hardware_Limit_mode_1 As System.Windows.Forms.RadioButton
	Friend WithEvents set_Hardware_Limit_mode_0 As System.Windows.Forms.RadioButton
#End Region
	''' <summary>
	''' Shared across all instances. It holds the form chosen by the constructor as the default
	''' instance, and stays Nothing until one qualifies.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Config02
	Private Shared m_InitializingDefInstance As Boolean
	Private bolInRWData As Boolean = False
	
	''' <summary>
	''' A VB array declared with upper bound 32 has 33 elements, indexes 0 through 32. The arrays
	''' from here down to Speed_range share that range, so one index addresses the same slot in each
	''' of them.
	''' </summary>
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
	''' These arrays are Double, unlike the Integer arrays around them, so they can hold fractional
	''' values.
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
	''' <summary>
	''' PIN23 and PIN57 have upper bound 16, so they have 17 elements, indexes 0 through 16. An
	''' index from 17 to 32 is valid for the arrays above but would throw IndexOutOfRangeException
	''' here.
	''' </summary>
	Dim PIN23(16) As Integer
	Dim PIN57(16) As Integer
	Dim check1_flag As Integer
	
	Dim m_IsInitializing As Boolean = False
End Class
