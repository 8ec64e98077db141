' Declares the state of a Windows Forms dialog for per-axis motion settings, I/O and interrupt
' counters. The constructor may record this instance in a shared default-instance slot, then
' builds the controls through InitializeComponent. Dispose releases the designer's component
' container before the base form cleans up. Per-axis settings live in parallel arrays indexed by
' axis number, each with indices 0 to 70. Three worker Thread objects are built with each
' instance, bound to methods of this form, and wait to be started.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Diagnostics
Partial Friend Class Operate44
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' The default slot is filled only while it is Nothing, so a later instance never replaces
		' the one already stored.
		If m_vb6FormDefInstance Is Nothing Then
			' When the shared initializing flag is True, this instance becomes the default at
			' once, without the entry-point test.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Assembly.EntryPoint is Nothing when the executing assembly is a library, so the
				' comparison would throw; the empty Catch swallows that and leaves the slot empty.
				Try
					' This form becomes the default only when its type is the class holding the
					' program's entry point, i.e. when it is the startup form.
					If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'此调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub
	'Form 重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call; from a finalizer, managed objects
		' such as the component container must not be touched.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, so its own handles are released even when the
		' container is skipped.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declared without WithEvents, so no Handles clause can bind to this tooltip.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses bind to these controls; assigning a new object to a field
	''' moves those handlers to the new control.
	''' </summary>
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Accel_Label As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents Play_Key2 As System.Windows.Forms.Label
	Public WithEvents Play_Key1 As System.Windows.Forms.Label
	Public WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents _Frame4_0 As System.Windows.Forms.GroupBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents _Label1_10 As System.Windows.Forms.Label
	Public WithEvents Next_Card As System.Windows.Forms.Button
	Public WithEvents Next_Axis As System.Windows.Forms.Button
	Public WithEvents Save_Config As System.Windows.Forms.Button
	Public WithEvents Operate_Card_Label As System.Windows.Forms.Label
	Public WithEvents Operate_Axis_Label As System.Windows.Forms.Label
	Public WithEvents Move_Delay As System.Windows.Forms.TextBox
	Public WithEvents T_Acceleration As System.Windows.Forms.TextBox
	Public WithEvents Maximum_Velocity As System.Windows.Forms.TextBox
	Public WithEvents Distance As System.Windows.Forms.TextBox
	Public WithEvents grp_Single_axis_move_repeat_mode As System.Windows.Forms.GroupBox
	Public WithEvents grp_Single_axis_move_repeat_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Single_axis_move_repeat_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Single_axis_move_profile As System.Windows.Forms.GroupBox
	Public WithEvents grp_Single_axis_move_profile_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Single_axis_move_profile_0 As System.Windows.Forms.RadioButton
	Public WithEvents Start_Velocity As System.Windows.Forms.TextBox
	Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
	Public WithEvents labTimeOut_ms As System.Windows.Forms.Label
	Public WithEvents txtint_factor As System.Windows.Forms.TextBox
	Public WithEvents DBoolean1 As AxADUILib.AxDBoolean
	Public WithEvents DBoolean2 As AxADUILib.AxDBoolean
	Public WithEvents DBoolean3 As AxADUILib.AxDBoolean
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
	Public WithEvents DBoolean4 As AxADUILib.AxDBoolean
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents DBoolean5 As AxADUILib.AxDBoolean
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents DI_B As AxADUILib.AxDBoolean
	Public WithEvents DO_B_Set As AxADUILib.AxDBoolean
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents IntOccur As System.Windows.Forms.Label
	Public WithEvents IntCount As System.Windows.Forms.TextBox
	Public WithEvents IntOccurClear As System.Windows.Forms.Button
	Public WithEvents IntCounterClear As System.Windows.Forms.Button
	Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents GPIOIntCounterClear As System.Windows.Forms.Button
	Public WithEvents GPIOIntOccurClear As System.Windows.Forms.Button
	Public WithEvents GPIOIntOccur As System.Windows.Forms.Label
	Public WithEvents GPIOIntCount As System.Windows.Forms.TextBox
	Public WithEvents GPIO_txtint_factor As System.Windows.Forms.TextBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _Label2_8 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Public WithEvents Set_Remain_Pulse As System.Windows.Forms.TextBox
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Remain_Pulses As System.Windows.Forms.TextBox
	Public WithEvents BN_SetCurity_Code As System.Windows.Forms.Button
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Button2 As System.Windows.Forms.Button
	'UPGRADE_INFO (#1802): Form was referenced done by using predefined From variable name and therefore is moved to NewMotionCreator scope [Global Form Instance]
	Private Shared m_vb6FormDefInstance As Operate44
	''' <summary>
	''' Shared flag that, when True, makes the constructor take the next instance as the default
	''' without the entry-point test.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	''' <summary>
	''' In VB, (70) is the upper bound, so each of these per-axis arrays holds 71 elements, indices
	''' 0 to 70, and every instance of the form gets its own copies.
	''' </summary>
	Dim move_direction(70) As Integer
	Dim bolInRWData As Boolean = False
	Dim LIMIT_Logic(70) As Integer
	Dim org_enable(70) As Integer
	Dim PLS_output_logic(70) As Integer
	Dim int_factor(70) As Integer
	Dim io_sensitivity(70) As Integer
	Dim PLS_outmode(70) As Integer
	Dim di_int_factor(70) As Integer


	''' <summary>
	''' Public, unlike its neighbours: a class-level Dim is Private, so this profile array is the
	''' only per-axis setting visible outside the form.
	''' </summary>
	Public Single_axis_move_profile(70) As Integer
	Dim Single_axis_move_mode(70) As Integer
	Dim Single_axis_move_repeat_mode(70) As Integer
	''' <summary>
	''' Double arrays with the same 0 to 70 range; one index selects the same axis in every array
	''' here.
	''' </summary>
	Dim Single_axis_move_position_rel(70) As Double
	Dim Single_axis_move_speed_min(70) As Double
	Dim Single_axis_move_speed_max(70) As Double
	Dim Single_axis_move_time_acc(70) As Double
	Dim Single_axis_move_delay(70) As Double


	''' <summary>
	''' Starts at 0, the default for an Integer field.
	''' </summary>
	Dim para_flag As Integer


	Dim in_move As Integer
	Dim timer1go As Boolean = False
	Dim DBoolean2go As Boolean = False
	Dim intChoiceAxisNoa As Integer
	Dim intSelectedIndexa As Integer

	''' <summary>
	''' Field initializers run after MyBase.New and before the constructor body, so this thread
	''' exists on every instance; a Thread can be started only once, and a second Start throws
	''' ThreadStateException.
	''' </summary>
	Dim Thread_0 As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Thread_repeat_mode_0)) 'mapping to form sub

	Dim Thread0_go As Integer
	Dim Thread0_plus As Integer


	Dim DI_Data As Integer
	Dim Do_Data As Integer

	''' <summary>
	''' Starts False; the initializer makes the value explicit.
	''' </summary>
	Dim bolwait_Normal_interrupt As Boolean = False
	''' <summary>
	''' Both wait results start at 1000 until a value is assigned.
	''' </summary>
	Dim retwait_Normal_interrupt As Integer = 1000
	Dim retwait_gpio_interrupt As Integer = 1000

	Dim int_count_number As Integer = 0 '0813中断
	Dim GPIO_int_count_number As Integer = 0 '0813GPIO中断

	''' <summary>
	''' The normal and GPIO paths keep separate timeout values, 10 and 2, and separate interrupt bit
	''' numbers, so each can be changed without touching the other.
	''' </summary>
	Dim TempTimeOut As Integer = 10
	Dim GPIOTempTimeOut As Integer = 2
	Dim Int_Bit_No As Integer = 0
	Dim GPIOInt_Bit_No As Integer = 0
	''' <summary>
	''' Like Thread_0, these two threads are created unstarted with each instance and can each be
	''' started once.
	''' </summary>
	Dim Thread_normal_int As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Thread_wait_normal_interrupt))
	Dim Thread_gpio_int As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Thread_wait_gpio_interrupt))


	'3dot0' Change form state "intialize"
	Dim m_IsInitializing As Boolean = False


End Class
