' Declares the controls and per-form state of a Windows form built around four axis slots: four
' remaining-pulse text boxes, four AxADUILib indicator controls, four Next_Axis buttons, a timer,
' and arrays of per-axis settings and single-axis move parameters. The constructor records a
' shared default instance before it builds the controls, and Dispose releases the designer
' component container before the base form's resources. Four worker threads, each with its own go
' and plus counters, are created along with every instance of the form.
Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default. Later instances leave the shared
        ' field unchanged, because it is already set.
        If m_vb6FormDefInstance Is Nothing Then
            ' When the default instance is being created deliberately, that flag is True and this
            ' instance is stored whatever type the entry point has.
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
        ' Managed components are released only on an explicit Dispose call (Disposing True), not
        ' on the finalizer path.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths, after this form's own components.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents DBoolean11 As AxADUILib.AxDBoolean
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents DBoolean12 As AxADUILib.AxDBoolean
    Friend WithEvents DBoolean13 As AxADUILib.AxDBoolean
    Friend WithEvents DBoolean14 As AxADUILib.AxDBoolean
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents RemainingPulse0 As System.Windows.Forms.TextBox
    Friend WithEvents RemainingPulse1 As System.Windows.Forms.TextBox
    Friend WithEvents RemainingPulse2 As System.Windows.Forms.TextBox
    Friend WithEvents RemainingPulse3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Next_Axis_1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Next_Axis_2 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Next_Axis_3 As System.Windows.Forms.Button
    Friend WithEvents Next_Axis_4 As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Because the field is Shared, all instances of this form type use one default instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As fouraxisoperate44
    Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' VB array bounds are upper indices, so move_direction(60) holds 61 elements, indexed 0 to 60.
	''' </summary>
	Dim move_direction(60) As Integer
	Dim bolInRWData As Boolean = False
	''' <summary>
	''' Each per-axis settings array declared with (70) has 71 slots, indexed 0 to 70.
	''' </summary>
	Dim LIMIT_Logic(70) As Integer
	Dim org_enable(70) As Integer
	Dim PLS_output_logic(70) As Integer
	Dim int_factor(70) As Integer
	Dim io_sensitivity(70) As Integer
	Dim PLS_outmode(70) As Integer
	Dim di_int_factor(70) As Integer
	
	''' <summary>
	''' These arrays hold the single-axis move parameters, one slot per index from 0 to 70. The
	''' profile, mode and repeat mode are stored as Integer; the position, speeds, acceleration time
	''' and delay are stored as Double.
	''' </summary>
	Dim Single_axis_move_profile(70) As Integer
	Dim Single_axis_move_mode(70) As Integer
	Dim Single_axis_move_repeat_mode(70) As Integer
	Dim Single_axis_move_position_rel(70) As Double
	Dim Single_axis_move_speed_min(70) As Double
	Dim Single_axis_move_speed_max(70) As Double
	Dim Single_axis_move_time_acc(70) As Double
	Dim Single_axis_move_delay(70) As Double

    ''' <summary>
    ''' There are four card/axis selection pairs, one for each slot, and every pair starts at card
    ''' 0, axis 0.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    Dim intChoiceCardNo3 As Integer = 0
    Dim intChoiceAxisNo3 As Integer = 0
    Dim intChoiceCardNo4 As Integer = 0
    Dim intChoiceAxisNo4 As Integer = 0
    Dim para_flag As Integer
    ''' <summary>
    ''' Starts False; a tick runs its body only while it is False.
    ''' </summary>
    Dim timer1go As Boolean = False

	''' <summary>
	''' A Thread object is constructed with each form instance, but constructing a Thread does not
	''' start it.
	''' </summary>
	Dim Thread_0 As New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
	Dim Thread_1 As New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
	Dim Thread_2 As New System.Threading.Thread(AddressOf Thread_repeat_mode_2)
	Dim Thread_3 As New System.Threading.Thread(AddressOf Thread_repeat_mode_3)
	
	''' <summary>
	''' In VB.NET the single As clause types every name in the list, so all eight go and plus
	''' counters are Integer and start at 0.
	''' </summary>
	Dim Thread0_go, Thread1_go, Thread2_go, Thread3_go As Integer
	Dim Thread0_plus, Thread1_plus, Thread2_plus, Thread3_plus As Integer
	''' <summary>
	''' in_move(3) has four entries, indexed 0 to 3, one per thread and axis slot.
	''' </summary>
	Dim in_move(3) As Integer
	''' <summary>
	''' Both arrays are Integer with four entries each, indexed 0 to 3.
	''' </summary>
	Dim intChoiceAxisNoa(3), intSelectedIndexa(3) As Integer

	''' <summary>
	''' This flag starts False for each new instance.
	''' </summary>
	Dim m_IsInitializing As Boolean = False

End Class
