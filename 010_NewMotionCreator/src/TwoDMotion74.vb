' Defines the fields and construction logic for a Windows Forms window that drives a two-axis
' motion card. It holds the designer-declared controls, per-axis configuration arrays,
' circular-move parameter tables, point buffers and the jog/interpolation state shared by the
' form's code. The constructor may register the instance as the form's default instance before
' building its controls. Dispose releases the designer component container.
Imports System.Threading
Partial Friend Class TwoDMotion74
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds designer-created components so that Dispose can release them together; it stays
	''' Nothing if the designer adds none.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	Public WithEvents Frm_Command As System.Windows.Forms.GroupBox
	Public WithEvents C_Clear_Command As System.Windows.Forms.Button
	Public WithEvents T_CmdY As System.Windows.Forms.TextBox
	Public WithEvents T_CmdX As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Frm_Home As System.Windows.Forms.GroupBox
	Public WithEvents O_HY As System.Windows.Forms.RadioButton
	Public WithEvents O_HX As System.Windows.Forms.RadioButton
	Public WithEvents Home_Backward As System.Windows.Forms.Button
	Public WithEvents Home_Forward As System.Windows.Forms.Button
	Public WithEvents Frm_Current_Position As System.Windows.Forms.GroupBox

	''' <summary>
	''' Default instance shared by the whole class; the constructor sets it at most once, while it
	''' is still Nothing.
	''' </summary>
	Private Shared m_vb6FormDefInstance As TwoDMotion74
	''' <summary>
	''' When True, the next constructed instance becomes the default instance without the
	''' entry-point check.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	'==========================================================================
	Public bolInRWData As Boolean = False
	Dim RunSX As Boolean = False
	Dim RunSY As Boolean = False
	Dim RunSXO As Boolean = False
	Dim RunSYO As Boolean = False
	Dim posx_c As Double
	Dim posy_c As Double
	Dim varx As Object
	Dim vary As Object
	''' <summary>
	''' VB array bounds are upper indexes, so (1) gives two slots, index 0 and 1.
	''' </summary>
	Dim posarray(1) As Double
	Dim max(1) As Double
	Dim min(1) As Double
    '加工軸選擇
	Dim intChoiceCardNo1 As Integer = 0
	Dim intChoiceAxisNo1 As Integer = 0
	Dim intChoiceCardNo2 As Integer = 0
	Dim intChoiceAxisNo2 As Integer = 0

	Dim srtDIR As Integer = 0
	''' <summary>
	''' Each (64) array has 65 slots, indexed 0 to 64, addressed by an axis index.
	''' </summary>
	Public move_direction(64) As Integer '0:Positive , 1:Negative
	Public alm_logic(64) As Integer '0,1
	Public alm_mode(64) As Integer '0,1 Set ALarm Signal Torrance Time
	Public inp_logic(64) As Integer '0,1
	Public inp_enable(64) As Integer '0,1
	Public SVON_logic(64) As Integer
	Public LIMIT_Logic(64) As Integer
	Public org_logic(64) As Integer '0,1
	Public ez_logic(64) As Integer '0,1
	Public ez_count(64) As Integer
	Public Home_mode(64) As Integer
	Public ERC_Out(64) As Integer
	Public ltc_logic(64) As Integer
	Public ltc_src(64) As Integer
	Public pcs_logic(64) As Integer
	Public erc_logic(64) As Integer
	Public ERC_Pulse_Width(64) As Integer
	Public erc_mode(64) As Integer
	Public sd_logic(64) As Integer
	Public sd_enable(64) As Integer
	Public sd_mode(64) As Integer
	Public sd_latch(64) As Integer
	Public PLS_outmode(64) As Integer '0:pulse/Dir
	Public Feedback_Src(64) As Integer
	Public PLS_Iptmode(64) As Integer '0:A/B phase , 1:Negative phase
	Public PLS_logic(64) As Integer

	Public move_ratio(64) As Double
	Public INT_enable(64) As Integer
	Public int_factor(64) As Integer
	Public Soft_Limit_enable(64) As Integer
	Public Soft_Limit_mode(64) As Integer
	Dim Limit_mode(64) As Integer
	Public PLUS_Limit(64) As Double
	Public NEG_Limit(64) As Double
	Public FA_Speed(64) As Double 'Open loop Speed
	Public Speed_range(64) As Double
	Public Single_axis_move_profile(64) As Integer

	''' <summary>
	''' The (16) bound gives 17 slots per circular-move table; the same index selects matching end,
	''' center, speed, time and S-curve values across all ten arrays.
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

	Dim para_flag As Integer
	Dim timer1go As Boolean = False
	Dim in_move As Integer
	Dim velcityarray(1) As Double
	''' <summary>
	''' Point buffers with 256 slots each (index 0 to 255); PPdataCount starts at 0.
	''' </summary>
	Dim PPdataX(255) As Double
	Dim PPdataY(255) As Double
	Dim PPdataCount As Integer = 0
	Dim bolcenter As Boolean = False
	Dim bolcenter2 As Boolean = False
	Dim RunPPdataCount As Integer = 0
	Dim Page As Integer
	'grid
	Dim XRatio
	Dim YRatio As Double
	Dim RoomFactor As Integer
	Dim StopButton
	Dim RunButton As Boolean
	'CurrentPosistion
	Dim StartX
	Dim StartY As Double
	Dim HomeSel As Integer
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
	Public OpMode As Integer '0:Line 1:Arc 2:Jog
	Public CmdX
	Public CmdY As Double
	Public InterStart As Boolean
	Public JogStart As Boolean
	Public JogType As Integer '1:Step 2:Continuous
	Public MaxSpeedLimit As Double
	''' <summary>
	''' Both Thread objects are created with each form instance but not started here; a Thread
	''' object can be started only once, so a second run needs a new Thread.
	''' </summary>
	Dim Thread_InterThread32 As New System.Threading.Thread(AddressOf InterThread32) '宣告執行緒
	Dim Thread_JogThread32 As New System.Threading.Thread(AddressOf JogThread32) '宣告執行緒

	Private m_IsInitializing As Boolean = False

	Public Sub New()
		MyBase.New()
		' Only the first qualifying instance claims the default slot; later instances leave it
		' unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the reflection check, such as a missing entry point, is
				' swallowed, and no default instance is set.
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
		' Managed components are released only on an explicit Dispose call (Disposing True), not
		' during finalization.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Form dispose runs in every case so that the window handle and child controls
		' are released.
		MyBase.Dispose(Disposing)
	End Sub

#Region "Form filed"

	'***********************************************************************
	'    2012/10/05 application vb.net 16 axis motion card
	'***********************************************************************

#End Region


End Class
