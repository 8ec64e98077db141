' Partial form class that keeps one shared default instance of itself, declares its state fields
' and designer controls, and disposes its component container. The DefInstance getter raises
' m_InitializingDefInstance around New, so the constructor registers that object as the default. A
' form built some other way becomes the default only if none exists and this type declares the
' program's entry point. Once the stored form is disposed, the next DefInstance read builds a
' fresh one.
Option Strict Off
Option Explicit On
Imports System.Threading.Thread
Partial Friend Class TwoDMotion32
	Inherits System.Windows.Forms.Form
	Dim Page As Integer
	
	'///////////////給Data_View 數值的
	Public bn, status, Total_Card, Pair, Jog As Integer
	
	''' <summary>
	''' All five names here are Integer as well.
	''' </summary>
	Public hJogThread, hInterThread, hThreadID, iThreadID, ThreadID As Integer
	' The routines handed to CreateThread, held by the form: Mono frees the native entry of a collected
	' delegate, and a thread still running the routine returns through it.
	Dim JogRoutine As ProcWaitThreadDelegate = AddressOf JogThread32, InterRoutine As ProcWaitThreadDelegate = AddressOf InterThread32

    ''' <summary>
    ''' Under Option Strict Off this Object field is late bound, so member calls and arithmetic on
    ''' it are resolved at run time.
    ''' </summary>
    Dim XRatio As Object
    Dim YRatio As Double
    Dim RoomFactor As Integer
    Dim PathPoints() As Integer
    Dim pathPointCount As Integer
    Dim StopButton As Object
    Dim RunButton As Boolean
    Dim ExFactor As Double
    Dim StartX As Object
    Dim StartY As Double
    ''' <summary>
    ''' One As Double per name, so all three are Double.
    ''' </summary>
    Public CurPosX As Double, CurPosY As Double, StepSize As Double
    Dim HomeSel As Integer
    '///////////////
    Public OpMode As Integer
    ''' <summary>
    ''' MVel and SVel share the final As Object with DivDegree, so all three are late-bound Object
    ''' fields.
    ''' </summary>
    Public MVel, SVel As Object, DivDegree As Object
    Public Tacc As Double
    ''' <summary>
    ''' MoveDegree is Double while CmdX is Object, unlike CmdY on the next line.
    ''' </summary>
    Public MoveDegree As Double, CmdX As Object
    Public CmdY As Double
    Public DivAxis As Integer

    Dim g As Graphics
    Public InterStart As Boolean
    Public cardNo As Integer
    Public JogStart As Boolean 'Jog start flag
    Public JogType As Integer '1=Step, 2=Continuous
    Public MaxSpeedLimit As Double  'For type 2 Jog
    ''' <summary>
    ''' The single default form read and written by DefInstance and by the constructor.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As TwoDMotion32
    ''' <summary>
    ''' True only while the DefInstance getter is running New, so the constructor can tell that call
    ''' apart from any other construction.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

	Private m_IsInitializing As Boolean = False

	''' <summary>
	''' Returns the shared form and builds a new one when none exists or the previous one was
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As TwoDMotion32
		Get
			' A disposed form cannot be shown again, so after the user closes it the next read
			' builds a replacement instead of returning the dead object.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' Raising the flag before New makes the constructor store itself at once; it is
				' lowered again as soon as New returns.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New TwoDMotion32()
				m_InitializingDefInstance = False
			End If
			' Assigning to the property name sets the getter's return value.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As TwoDMotion32)
			' Storing Nothing here makes the next get build a new form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' True only from the end of TwoDMotion32_Load until close; the timer and guarded handlers do
	''' nothing while it is False.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' WithEvents lets this class's handlers attach to these controls through Handles clauses.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents C_J3 As System.Windows.Forms.Button
	Public WithEvents C_J2 As System.Windows.Forms.Button
	Public WithEvents C_J4 As System.Windows.Forms.Button
	Public WithEvents C_J1 As System.Windows.Forms.Button
	Public WithEvents T_Step As System.Windows.Forms.TextBox
    Public WithEvents O_Mode1 As System.Windows.Forms.RadioButton
    Public WithEvents O_Mode0 As System.Windows.Forms.RadioButton
    Public WithEvents O_Mode2 As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents O_HY As System.Windows.Forms.RadioButton
    Public WithEvents O_HX As System.Windows.Forms.RadioButton
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Frame12 As System.Windows.Forms.GroupBox
	Public WithEvents Lock2 As System.Windows.Forms.CheckBox
	Public WithEvents SYO As System.Windows.Forms.HScrollBar
	Public WithEvents SXO As System.Windows.Forms.HScrollBar
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents Lock1 As System.Windows.Forms.CheckBox
	Public WithEvents SY As System.Windows.Forms.HScrollBar
	Public WithEvents SX As System.Windows.Forms.HScrollBar
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
	Public WithEvents T_ArcDegree As System.Windows.Forms.TextBox
	Public WithEvents T_CmdY As System.Windows.Forms.TextBox
	Public WithEvents T_CmdX As System.Windows.Forms.TextBox
	''' <summary>
	''' The AxDBoolean fields are ActiveX wrapper controls from AxADUILib.
	''' </summary>
	Friend WithEvents DBoolean1 As AxADUILib.AxDBoolean
	Friend WithEvents DBoolean2 As AxADUILib.AxDBoolean
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents HScroll1 As System.Windows.Forms.HScrollBar
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents C_YF As System.Windows.Forms.Button
	Friend WithEvents C_YB As System.Windows.Forms.Button
	Friend WithEvents C_XB As System.Windows.Forms.Button
	Friend WithEvents C_XF As System.Windows.Forms.Button
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents C_Clear As System.Windows.Forms.Button
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents Option2 As System.Windows.Forms.RadioButton
	Friend WithEvents Option1 As System.Windows.Forms.RadioButton
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents Close_Renamed As System.Windows.Forms.Button
	Friend WithEvents Line1 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents B_CJog As System.Windows.Forms.RadioButton
    Friend WithEvents B_IJog As System.Windows.Forms.RadioButton
	Friend WithEvents Frame11 As System.Windows.Forms.GroupBox
	Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Friend WithEvents Command2 As System.Windows.Forms.Button
	Friend WithEvents Command3 As System.Windows.Forms.Button
	Friend WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
	
    ''' <summary>
    ''' Registration happens before InitializeComponent, so a getter that reads m_vb6FormDefInstance
    ''' already finds this object while its controls are being built.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' If a default already exists, any later New leaves it in place and yields a separate,
        ' unregistered form.
        If m_vb6FormDefInstance Is Nothing Then
            ' Set only by DefInstance, so a form built through that getter always becomes the
            ' default.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing for an assembly without an entry point, and the resulting
                ' exception is swallowed so construction still goes on.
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
		' Disposing is True only on an explicit Dispose call, not during finalization, so managed
		' components are released only on that path.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Form call runs in both cases and releases the controls and the window handle.
		MyBase.Dispose(Disposing)
	End Sub
End Class
