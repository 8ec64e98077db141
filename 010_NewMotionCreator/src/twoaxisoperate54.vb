' Declares the controls and per-axis state of a Windows Forms window that drives motion axes, and
' supplies its disposal and construction logic. Configuration arrays indexed by axis number sit
' beside small two-slot arrays that follow two motors. Two worker threads are built when each
' instance is created. The constructor records a shared default instance before it builds the
' controls, so code that reaches the form through that instance sees the first qualifying one
' created.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class twoaxisoperate54
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Overloads Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are released only on an explicit dispose; when Disposing is False, managed
		' objects are left alone and only the base class cleanup runs.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs in both branches, so the form's own resources are freed even when
		' components is Nothing or Disposing is False.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Save_Config As System.Windows.Forms.Button
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Button2 As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	''' <summary>
	''' DChart1 and the DBoolean fields are typed as ActiveX host wrappers rather than standard
	''' Windows Forms controls, so their events and properties come through those wrapper classes.
	''' </summary>
	Public WithEvents DChart1 As AxDBGRAPHLib.AxDChart
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents DBoolean8 As AxADUILib.AxDBoolean
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents _Label25_0 As System.Windows.Forms.Label
	Friend WithEvents Accel_Label As System.Windows.Forms.Label
	Friend WithEvents Decel_Label As System.Windows.Forms.Label
	Friend WithEvents btnClearPlots As System.Windows.Forms.Button
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtMostat1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Frame11 As System.Windows.Forms.GroupBox
#End Region

    ''' <summary>
    ''' In VB the declared bound is the upper index, so each of these arrays holds 129 entries,
    ''' indices 0 through 128, one per axis number; any axis number above 128 raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim move_direction(128) As Integer
    Dim bolInRWData As Boolean = False
    Dim alm_logic(128) As Integer
    Dim alm_mode(128) As Integer
    Dim inp_logic(128) As Integer
    Dim inp_enable(128) As Integer
    Dim SVON_logic(128) As Integer
    Dim LIMIT_Logic(128) As Integer
    Dim org_logic(128) As Integer
    Dim ez_logic(128) As Integer
    Dim ez_count(128) As Integer
    Dim Home_mode(128) As Integer
    Dim ERC_Out(128) As Integer
    Dim ltc_logic(128) As Integer
    Dim ltc_src(128) As Integer
    Dim pcs_logic(128) As Integer
    Dim erc_logic(128) As Integer
    Dim ERC_Pulse_Width(128) As Integer
    Dim erc_mode(128) As Integer
    Dim sd_logic(128) As Integer
    Dim sd_enable(128) As Integer
    Dim sd_mode(128) As Integer
    Dim sd_latch(128) As Integer
    Dim PLS_outmode(128) As Integer
    Dim Feedback_Src(128) As Integer
    Dim PLS_Iptmode(128) As Integer
    Dim PLS_logic(128) As Integer
    Dim move_ratio(128) As Double
    Dim INT_enable(128) As Integer
    Dim int_factor(128) As Integer
    Dim Soft_Limit_enable(128) As Integer
    Dim Soft_Limit_mode(128) As Integer
    Dim Soft_Limit_value_P(128) As Double
    Dim Soft_Limit_value_N(128) As Double
    Dim Limit_mode(128) As Integer
    Dim PLUS_Limit(128) As Double
    Dim NEG_Limit(128) As Double
    Dim FA_Speed(128) As Double
    Dim Speed_range(128) As Double
    Dim Fix_speed_flag(128) As Integer
    Dim Single_axis_move_profile(128) As Integer
    Dim Single_axis_move_mode(128) As Integer
    Dim Single_axis_move_repeat_mode(128) As Integer
    Dim Single_axis_move_position_abs1(128) As Double
    Dim Single_axis_move_position_abs2(128) As Double
    Dim Single_axis_move_position_rel(128) As Double
    Dim Single_axis_move_speed_min(128) As Double
    Dim Single_axis_move_speed_max(128) As Double
    Dim Single_axis_move_time_acc(128) As Double
    Dim Single_axis_move_time_dec(128) As Double
    Dim Single_axis_move_s_vsacc(128) As Double
    Dim Single_axis_move_s_vsdec(128) As Double
    Dim Single_axis_move_delay(128) As Double
    ''' <summary>
    ''' Card and axis selections start at 0, which is a valid index into every per-axis array above.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim para_flag As Integer
    Dim timer1go As Boolean = False

    ''' <summary>
    ''' These arrays have only slots 0 and 1, one per tracked motor, so their index must be 0 or 1
    ''' rather than an axis number.
    ''' </summary>
    Dim in_move(1) As Integer '標記電機開始移動
    Dim velcityarray(1) As Double '記錄電機移動前速度，用於校正停止時計算出的速度
    Dim intChoiceAxisNoa(1) As Integer '記錄目前移動電機
    Dim intSelectedIndexa(1) As Integer '強制停止專用
    ''' <summary>
    ''' Both threads are constructed when the instance's fields are initialized, before the
    ''' constructor body runs, but nothing here starts them; a .NET Thread can be started only once,
    ''' so running a delegate again needs a new Thread object.
    ''' </summary>
    Dim Thread_0 As New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
    ''' <summary>
    ''' With no initializer these Integer fields start at 0 for every new instance.
    ''' </summary>
    Dim Thread0_go As Integer
    Dim Thread1_go As Integer
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer

    Dim m_IsInitializing As Boolean = False

#Region "Upgrade Support "
    ''' <summary>
    ''' The shared field holds a single default instance for all instances of the form, and once set
    ''' it is never replaced by later constructions.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As twoaxisoperate54
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' When no default instance exists yet, an instance built while m_InitializingDefInstance is
    ''' True is adopted as the default. Otherwise an instance is adopted only if this form's type
    ''' declares the assembly's entry point. Later instances leave the default untouched.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing for a library assembly, so the property access
                ' can throw; the empty Catch lets construction continue with no default instance
                ' recorded.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If

                Catch
                End Try
            End If
        End If

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

End Class
