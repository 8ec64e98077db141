Option Strict Off
Option Explicit On
Partial Friend Class Operate32
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The constructor records the first qualifying instance as the shared default instance. It
	''' then builds the controls, so InitializeComponent runs for every instance, whether or not it
	''' is the default.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Only an instance created while no default exists can become the default. Later instances
		' leave m_vb6FormDefInstance unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			' While the initializing flag is set, the instance is taken as the default without the
			' start-up form check.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Otherwise this instance becomes the default only if this form type declares the
				' assembly's entry point. If that lookup throws (for example, when EntryPoint is
				' Nothing because the assembly has no entry point), the Catch swallows it and the
				' instance stays non-default.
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
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only on an explicit Dispose call. When Disposing is False,
		' they are left alone.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base release runs whether or not Disposing is set.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Next_Axis As System.Windows.Forms.Button
	Public WithEvents Next_Card As System.Windows.Forms.Button
	''' <summary>
	''' These are ActiveX control wrappers. WithEvents lets handlers attach through Handles clauses,
	''' and a handler detaches if the field is reassigned.
	''' </summary>
	Public WithEvents DI_B As AxADUILib.AxDBoolean
	Public WithEvents DO_B As AxADUILib.AxDBoolean
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Command_Position As System.Windows.Forms.Label
	Public WithEvents Actual_Position As System.Windows.Forms.Label
	Public WithEvents Error_Position As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Set_Position_1 As System.Windows.Forms.TextBox
	Public WithEvents Set_Position_Bn As System.Windows.Forms.Button
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Pos_Err As System.Windows.Forms.TextBox
	Friend WithEvents IO_Status_PEL As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MEL As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_PSD As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MSD As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ORG As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_EZ As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ALM As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_SVON As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_RDY As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ERC As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_INP As System.Windows.Forms.PictureBox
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
	Friend WithEvents FixSpeed As System.Windows.Forms.Button
	Friend WithEvents UnFixSpeed As System.Windows.Forms.Button
	Friend WithEvents BN_SetCurity_Code As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' This field is Shared, so there is one default form per process, not one per card or axis.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Operate32
    ''' <summary>
    ''' The constructor reads this flag. While it is True, the next instance built when no default
    ''' exists becomes the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' A VB array declared with (24) has indices 0 to 24, which is 25 slots. Every per-axis array
    ''' in this class uses that bound, so an axis index outside 0..24 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public move_direction(24) As Integer
    'move_direction ------ 象限记忆(1 ~ 4) 
    '--------------StartMOD定义初值-----------"
    '脉波输出模式
    '0=>PULSE/DIR正 Method, 
    '1=>PULSE/DIR 負Method, 
    '2=>CW/CCW Method, 
    '3=>A/B Phase * 1 Method, 
    '4=>A/B Phase * 2 Method, 
    '5=>A/B Phase * 4 Method
    Public PLS_outmode_320(24) As Byte
    'PLS_outmode_320-----  Pulse 输出方式
    '回授脉波讀值方式
    ' 0 : 不上數 0
    ' 1 : -DIR上數 1
    ' 2 : +DIR上數 2
    ' 3 : CW ↑ CCW ↓ 3
    ' 4 : CW↓ CCW ↑ 4
    ' 5 : 包含 1~3 5
    Public PLS_iptmode_320(24) As Byte
    'PLS_iptmode_320----- Pulse  讀入模式
    '內部計數器資料來源
    '0:  [0] 指令位置從 CMD
    '1:  [1] 實際位置從 EA/EB
    Public CNT_src_320(24) As Byte
    'CNT_src_320 ----------- CMD/EA
    '中斷訊號來源
    '0: [0] 致能無作用
    '1: [1] 致能PEL
    '2: [2] 致能MEL
    '3: [3] 致能SD
    '4: [4] 致能EMG
    '5: [5] 致能INP
    '6: [6] 致能ALM
    '7: [7] 致能ERC
    '8: [8] 致能EZ
    '9: [9] 致能SVON
    '10: [10] 致能RDY
    '11: [11] 致能Compare Equal
    '12~17 [12]~[17] 多維同步中斷 reserved
    Public INT_factor_320(24) As Integer
    'INT_ factor_320 ----- 設定中斷條件
    '原點模式
    '0: [0] Mode 0
    '1: [1] Mode 1
    '2: [2] Mode 2
    '3: [3] Mode 3
    '4: [4] Mode 4
    Public HOME_mode_320(24) As Byte
    'HOME_mode_320 ----- 設定原點模式
    '原點訊號邏輯狀態
    '[0]非反相: ORG_A = 0
    '[1]反相: ORG_A = 1
    Public ORG_logic_320(24) As Byte
    'ORG_logic_320-------  設定原點訊號邏輯狀態
    '[0]不使用
    '[1]使用
    Public ORG_Latch_320(24) As Byte
    'ORG_Latch_320 ------  設定原點鎖定
    '原點微動訊號邏輯選擇
    '[0]非反相: EZ_B = 0
    '[1]反相: EZ_B = 1
    Public EZ_logic_320(24) As Byte
    'EZ_logic_320--------  設定原點微動訊號邏輯狀態
    '減速訊號邏輯選擇
    '[0]非反相: SD_ A = 0
    '[1]反相: SD_A = 1
    Public SD_logic_320(24) As Byte
    'SD_logic_320--------設定減速訊號邏輯狀態
    '減速訊號致能
    '[0]不使用
    '[1]使用(for 快速減速停)
    Public SD_Enable_320(24) As Byte
    'SD_Enable_320  -----設定減速訊號功能啟動
    '定位完成訊號邏輯選擇
    '[0]非反相: INP_A = 0
    '[1]反相: INP_A = 1
    Public INP_logic_320(24) As Byte
    'INP_logic_320 -------  設定 INP訊號邏輯狀態
    '定位完成訊號致能
    '[0]不使用
    '[1]使用
    Public INP_Enable_320(24) As Byte
    'INP_Enable_320-------- 設定定位完成訊號功能啟動
    '異常訊號邏輯選擇
    '[0]非反相: ALM_A = 0
    '[1]反相: ALM_A = 1
    Public ALM_logic_320(24) As Byte
    'ALM_logic_320-------- 設定  ALM 訊號邏輯有效位準
    '異常訊號停止功能
    '[0]不使用
    '[1]使用
    Public ALM_mode_320(24) As Byte
    'ALM_mode_320--------  設定ALM訊號功能啟動
    '指示器訊號來源選擇
    '[0]CMD
    '[1]EA/EB
    Public MANU_iptmode_320(24) As Byte
    'MANU_iptmode_320-----   設定指示器訊號來源 CMD/EA
    '馬達座標系統
    '[0]絕對座標系統
    '[1]相對座標系統
    Public OP_mode_320(24) As Byte
    'OP_mode_320--------設定馬達座標系統
    '一般用途，can be scaling ratio    '將編碼器的形式單位轉換成系統單 位
    Public SCALING_factor_ratio_320(24) As Double
    'SCALING_factor_ratio_320-------單位換算
    '設定位置誤差容許範圍，設此功能則在 INP中加判定
    Public Pos_Err_Range(24) As Double
    'Pos_Err_Range-----------誤差值輸入

    Public Move_Mode(24) As Byte
    'Move_Mode--------------- 設定移動模式(0:單軸一按一動 1:單軸連續動作 2:雙軸同位 3:插補)
    Public Repeat_Mode(24) As Byte
    'Repeat_Mode-------------- 設定是否為重複運動(0:不重複 1:重複運動)
    Public Curve_Mode(24) As Byte
    'Curve_Mode-----------設定運動曲線模式(0:T-curve 1:S-curve)
    Public ABSOLUTE_Move_Repeat_Mode(24) As Byte
    'ABSOLUTE_Move_Repeat_Mode----------- 設定絕對運動模式
    '------0:相對 1:絕對
    Public SVON_State(24) As Byte
    'SVON_State ----------伺服致能狀態訊號
    Public OM_Position1(24) As Double '設定運動目的點 1
    ''' <summary>
    ''' Each of the per-axis motion values below holds one Double per axis, indexed the same way as
    ''' the mode arrays above.
    ''' </summary>
    Public OM_Position2(24) As Double '設定運動目的點 2
    Public OM_Distance(24) As Double ' 目的點間距
    Public MP_Start_vel(24) As Double '起始速度
    Public MP_Max_vel(24) As Double '設定最大速度
    Public MP_Acceleration(24) As Double '設定加速度
    Public MP_Deceleration(24) As Double  '減速度
    Public MP_S_Acceleration(24) As Double  '開始加速度
    Public MP_S_Deceleration(24) As Double  '結束減速度
    Public MP_Delay(24) As Double  '動作延遲
    ''' <summary>
    ''' Motion and interrupt status are kept as Integer per axis, unlike the Byte mode settings.
    ''' </summary>
    Public Motion_Status(24) As Integer ' 馬達狀態
    Public Interrupt_Status(24) As Integer '中斷狀態

    Dim switch1 As Boolean 'Operation mode 1,2 or 3
    Dim switch2 As Boolean 'Operation mode 4,5
    Dim Play As Boolean
    ''' <summary>
    ''' Move_Play is private but uses the same 0..24 axis bound as the public per-axis arrays.
    ''' </summary>
    Dim Move_Play(24) As Byte
    Dim play_key_s As Boolean
    Dim User_define_pos As Double
    Dim Current_INT_Axis As Integer
    Dim in_move As Integer

    ''' <summary>
    ''' The worker thread is built together with the form but is not started here. A Thread object
    ''' can be started only once, so running the repeat worker a second time needs a new Thread
    ''' instance.
    ''' </summary>
    Dim Thread_0 As New Threading.Thread(AddressOf Thread_repeat_mode_0)
    ''' <summary>
    ''' The interrupt worker follows the same rule: it is created with the form, not started here,
    ''' and cannot be started twice.
    ''' </summary>
    Dim IntThread_0 As New Threading.Thread(AddressOf Thread_Int_mode_0)
    Public enc_ratio32(24) As Double

    Public INT_Axis32 As Integer
    Public hEvent32(24) As Integer
    Public INT_occur32 As Boolean

    Dim m_IsInitializing As Boolean = False

End Class
