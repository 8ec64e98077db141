' Declares the state behind a form for jogging and test motion on two selected axes: its controls,
' settings arrays indexed by axis, and two worker threads. The constructor registers the first
' instance as a shared default instance, in the way VB6 forms had an implicit instance. The
' threads are created along with the form but are not started here. Dispose releases the
' designer's component container before the base form is torn down.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Partial Friend Class twoaxisoperate32
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
  'Windows フォーム デザイナーで必要です。
  Private components As System.ComponentModel.IContainer
  Public ToolTip1 As System.Windows.Forms.ToolTip
Public WithEvents Timer1 As System.Windows.Forms.Timer
Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
Public WithEvents Frame10 As System.Windows.Forms.GroupBox
Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
Public WithEvents Frame9 As System.Windows.Forms.GroupBox
Friend WithEvents Label4 As System.Windows.Forms.Label
Friend WithEvents Label8 As System.Windows.Forms.Label
Friend WithEvents Label13 As System.Windows.Forms.Label
Friend WithEvents Label15 As System.Windows.Forms.Label
Friend WithEvents Label16 As System.Windows.Forms.Label
Friend WithEvents Label17 As System.Windows.Forms.Label
Friend WithEvents Label18 As System.Windows.Forms.Label
Friend WithEvents Label19 As System.Windows.Forms.Label
Friend WithEvents Label22 As System.Windows.Forms.Label
Friend WithEvents Label26 As System.Windows.Forms.Label
Friend WithEvents Label42 As System.Windows.Forms.Label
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
Friend WithEvents Label43 As System.Windows.Forms.Label
''' <summary>
''' The shared default instance is set at most once, and only by the constructor of the first
''' instance that qualifies.
''' </summary>
Private Shared m_vb6FormDefInstance As twoaxisoperate32
Private Shared m_InitializingDefInstance As Boolean
#End Region 
	Public bolInRWData As Boolean = False

    ''' <summary>
    ''' A VB array declared with (24) has indices 0 through 24, so each of these per-axis arrays
    ''' holds 25 entries.
    ''' </summary>
    Public move_direction(24) As Integer 'for positive/negative direction jog
    Public PLS_outmode_320(24) As Byte
    Public PLS_iptmode_320(24) As Byte
    Public CNT_src_320(24) As Byte
    Public HOME_mode_320(24) As Byte
    Public ORG_logic_320(24) As Byte
    Public ORG_Latch_320(24) As Byte
    Public EZ_logic_320(24) As Byte
    Public SD_logic_320(24) As Byte
    Public SD_Enable_320(24) As Byte
    Public INP_logic_320(24) As Byte
    Public INP_Enable_320(24) As Byte
    Public ALM_logic_320(24) As Byte
    Public ALM_mode_320(24) As Byte
    Public MANU_iptmode_320(24) As Byte
    Public OP_mode_320(24) As Byte
    Public INT_factor_320(24) As Integer
    Public SCALING_factor_ratio_320(24) As Double
    Public Pos_Err_Range(24) As Double
    Public Move_Mode(24) As Byte
    Public Repeat_Mode(24) As Byte
    Public Curve_Mode(24) As Byte
    Public ABSOLUTE_Move_Repeat_Mode(24) As Byte
    Public SVON_State(24) As Byte

    Public OM_Position1(24) As Double 'for test motion
    Public OM_Position2(24) As Double
    Public OM_Distance(24) As Double
    Public MP_Start_vel(24) As Double
    Public MP_Max_vel(24) As Double
    Public MP_Acceleration(24) As Double
    Public MP_Deceleration(24) As Double
    Public MP_S_Acceleration(24) As Double
    Public MP_S_Deceleration(24) As Double
    Public MP_Delay(24) As Double

    Public Motion_Status(24) As Integer
    Public Interrupt_Status(24) As Integer

    ''' <summary>
    ''' Card and axis selections start at 0, so before the user picks anything they point at the
    ''' first card and the first axis.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim para_flag As Integer  'for parameter control
    Dim timer1go As Boolean = False

    ''' <summary>
    ''' These two-element arrays hold one slot per worker thread: index 0 belongs to Thread_0 and
    ''' index 1 to Thread_1.
    ''' </summary>
    Dim in_move() As Integer = New Integer(1) {} 'for thread
    Dim velcityarray() As Double = New Double(1) {}  'for thread
    Dim intChoiceAxisNoa() As Integer = New Integer(1) {} 'for thread
    Dim intSelectedIndexa() As Integer = New Integer(1) {}  'for thread
    ''' <summary>
    ''' Both threads are built when the form is constructed. A .NET Thread can be started only once,
    ''' so running a repeat loop again needs a new Thread object.
    ''' </summary>
    Dim Thread_0 As New Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As New Thread(AddressOf Thread_repeat_mode_1)
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer

    Dim switch1 As Boolean
    Dim switch2 As Boolean
    Dim switch3 As Boolean
    Dim switch4 As Boolean

    Public enc_ratio32(24) As Double
    Private m_IsInitializing As Boolean = False

  Public Sub New()
    MyBase.New()
    ' Only the first instance can become the default. It qualifies if m_InitializingDefInstance is
    ' set, or if this form's type is the one that declares the program's entry point.
    If m_vb6FormDefInstance Is Nothing Then
      If m_InitializingDefInstance Then
        m_vb6FormDefInstance = Me
      Else
        ' EntryPoint is Nothing when the executing assembly has no entry method. Reading
        ' DeclaringType then throws, and the empty Catch leaves the default instance unset instead
        ' of failing construction.
        Try
          If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
            m_vb6FormDefInstance = Me
          End If
        Catch
        End Try
      End If
    End If
    InitializeComponent()
  End Sub

  '  Dispose はコンポーネント一覧をクリーンアップするために
  'Windows フォーム デザイナーで必要です。
  Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    ' Disposing is True only on an explicit Dispose call. The managed components are released only
    ' then, while the base class is always called.
    If Disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub

End Class
