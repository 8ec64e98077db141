' Declares a Windows Forms window for two-axis motion: on-screen controls, per-axis configuration
' arrays, circular-move parameters, point buffers and two worker Thread objects. The constructor
' registers a shared default instance and then builds the controls. Dispose releases the component
' container before the base form is disposed. Most fields are public, so other code shares this
' state through the form instance.
Imports System.Threading
Partial Friend Class TwoDMotion58
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Only the first instance can become the default. It is taken when m_InitializingDefInstance
	''' is set, or when this form's type declares the assembly entry point.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Reading EntryPoint.DeclaringType throws if EntryPoint is Nothing. The empty
				' Catch swallows that, so construction still reaches InitializeComponent.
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
		' components is released only when Disposing is True, which means an explicit Dispose
		' rather than finalization. The base Dispose runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Every control field declared WithEvents lets Handles clauses bind to its events. Reassigning
	''' such a field moves those bindings to the new control.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents T_Step As System.Windows.Forms.TextBox
	Public WithEvents O_Mode1 As System.Windows.Forms.RadioButton
	Public WithEvents O_Mode0 As System.Windows.Forms.RadioButton
	Public WithEvents O_Mode2 As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents O_HY As System.Windows.Forms.RadioButton
	Public WithEvents O_HX As System.Windows.Forms.RadioButton
	Public WithEvents T_CmdY As System.Windows.Forms.TextBox
	Public WithEvents T_CmdX As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
#End Region 
	''' <summary>
	''' This is Shared, so one default form is seen by every instance. It stays Nothing until the
	''' constructor assigns it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As TwoDMotion58
	Private Shared m_InitializingDefInstance As Boolean
	Public bolInRWData As Boolean = False
	Private RunSX As Boolean = False
	Private RunSY As Boolean = False
	Private RunSXO As Boolean = False
	Private RunSYO As Boolean = False
	Private posx_c As Double
	Private posy_c As Double
	''' <summary>
	''' These are declared As Object, so values stored here are boxed and any arithmetic on them is
	''' resolved at run time.
	''' </summary>
	Private varx As Object
	Private vary As Object
	''' <summary>
	''' A VB array bound is the upper index, so each of these arrays has two elements, indices 0 and
	''' 1.
	''' </summary>
	Private posarray(1) As Double
	Private max(1) As Double
	Private min(1) As Double
	Private intChoiceCardNo1 As Integer = 0
	Private intChoiceAxisNo1 As Integer = 0
	Private intChoiceCardNo2 As Integer = 0
	Private intChoiceAxisNo2 As Integer = 0
	Private srtDIR As Integer = 0
	''' <summary>
	''' Each of these arrays has upper bound 128, so it holds 129 entries, indices 0 through 128.
	''' All entries start at zero.
	''' </summary>
	Public move_direction(128) As Integer
	Public alm_logic(128) As Integer
	Public alm_mode(128) As Integer
	Public inp_logic(128) As Integer
	Public inp_enable(128) As Integer
	Public SVON_logic(128) As Integer
	Public LIMIT_Logic(128) As Integer
	Public org_logic(128) As Integer
	Public ez_logic(128) As Integer
	Public ez_count(128) As Integer
	Public Home_mode(128) As Integer
	Public ERC_Out(128) As Integer
	Public ltc_logic(128) As Integer
	Public ltc_src(128) As Integer
	Public pcs_logic(128) As Integer
	Public erc_logic(128) As Integer
	Public ERC_Pulse_Width(128) As Integer
	Public erc_mode(128) As Integer
	Public sd_logic(128) As Integer
	Public sd_enable(128) As Integer
	Public sd_mode(128) As Integer
	Public sd_latch(128) As Integer
	Public PLS_outmode(128) As Integer
	Public Feedback_Src(128) As Integer
	Public PLS_Iptmode(128) As Integer
	Public PLS_logic(128) As Integer
	Public move_ratio(128) As Double
	Public INT_enable(128) As Integer
	Public int_factor(128) As Integer
	Public Soft_Limit_enable(128) As Integer
	Public Soft_Limit_mode(128) As Integer
	Private Limit_mode(128) As Integer
	Public PLUS_Limit(128) As Double
	Public NEG_Limit(128) As Double
	Public FA_Speed(128) As Double
	Public Speed_range(128) As Double
	Public Single_axis_move_profile(128) As Integer
	''' <summary>
	''' An upper bound of 16 gives 17 entries, indices 0 through 16.
	''' </summary>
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
	Private para_flag As Integer
	Private timer1go As Boolean = False
	Private in_move As Integer
	Private velcityarray(1) As Double
	''' <summary>
	''' Each buffer holds 256 values, indices 0 through 255. PPdataCount starts at 0.
	''' </summary>
	Private PPdataX(255) As Double
	Private PPdataY(255) As Double
	Private PPdataCount As Integer = 0
	Private bolcenter As Boolean = False
	Private bolcenter2 As Boolean = False
	Private RunPPdataCount As Integer = 0
	Private Page As Integer
	Private XRatio As Object
	Private YRatio As Double
	Private RoomFactor As Integer
	Private StopButton As Object
	Private RunButton As Boolean
	Private StartX As Object
	Private StartY As Double
	Private HomeSel As Integer
	Public Total_Card As Integer
	Public Jog As Integer
	Public hJogThread As Integer
	Public hInterThread As Integer
	Public hThreadID As Integer
	Public iThreadID As Integer
	Public ThreadID As Integer
	Public CurPosX As Double
	Public CurPosY As Double
	Public StepSize As Double
	Public OpMode As Integer
	Public CmdX As Object
	Public CmdY As Double
	Public InterStart As Boolean
	Public JogStart As Boolean
	Public JogType As Integer
	Public MaxSpeedLimit As Double
	''' <summary>
	''' These Thread objects are built during field initialization, before the constructor body
	''' runs. Creating one does not run its delegate; Start does, and a Thread can be started only
	''' once.
	''' </summary>
	Private Thread_InterThread32 As New Thread(AddressOf InterThread32)
	Private Thread_JogThread32 As New Thread(AddressOf JogThread32)
	Private m_IsInitializing As Boolean = False

End Class
