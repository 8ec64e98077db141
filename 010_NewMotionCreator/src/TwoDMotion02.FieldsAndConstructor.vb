' Declares the state of a two-axis motion form. It holds a few labels and a tooltip, per-axis
' board setting arrays, per-card circular-move parameter arrays, buffers for a list of X/Y points,
' and two thread objects bound to InterThread32 and JogThread32. The constructor records one
' shared default instance of the form and then builds the controls. Dispose releases the designer
' component container before handing off to the base form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class TwoDMotion02
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer components; Dispose releases it only when Disposing is True and it is not
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared by every instance of the form; it is set at most once, by the first constructor call
    ''' that qualifies, and nothing shown clears it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As TwoDMotion02
    Private Shared m_InitializingDefInstance As Boolean

    Private posx_c As Double
    Private posy_c As Double
    ''' <summary>
    ''' Declared As Object; Option Strict Off lets these be used late-bound, with member and
    ''' conversion checks done at run time.
    ''' </summary>
    Private varx, vary As Object
    Private posarray(1) As Double

    ''' <summary>
    ''' max and min each have two slots, indices 0 and 1, matching posarray and velcityarray.
    ''' </summary>
    Private max As Double() = New Double(1) {}
    Private min As Double() = New Double(1) {}

    Private srtDIR As Integer = 0

    '-----------------------------------------------------------------------
    '  Global Parameter of Board Setting (*.INI) 1.0.112.21
    Private move_direction(32) As Integer
    ''' <summary>
    ''' Each per-axis array declared with bound 32 holds 33 entries, indices 0 through 32, so axis
    ''' numbers can be used directly as indices up to 32.
    ''' </summary>
    Private alm_logic(32) As Integer
    Private alm_mode(32) As Integer
    Private inp_logic(32) As Integer
    Private inp_enable(32) As Integer
    Private SVON_logic(32) As Integer
    Private LIMIT_Logic(32) As Integer
    Private org_logic(32) As Integer
    Private ez_logic(32) As Integer
    Private ez_count(32) As Integer
    Private Home_mode(32) As Integer
    Private ERC_Out(32) As Integer
    Private ltc_logic(32) As Integer
    Private ltc_src(32) As Integer
    Private pcs_logic(32) As Integer
    Private erc_logic(32) As Integer
    Private ERC_Pulse_Width(32) As Integer
    Private sd_logic(32) As Integer
    Private sd_enable(32) As Integer
    Private sd_mode(32) As Integer
    Private sd_latch(32) As Integer
    Private PLS_outmode(32) As Integer
    Private Feedback_Src(32) As Integer
    Private PLS_Iptmode(32) As Integer
    Private PLS_logic(32) As Integer
    Private move_ratio(32) As Double      '1.4.12.24
    Private INT_enable(32) As Integer
    Private int_factor(32) As Integer
    Private Soft_Limit_enable(32) As Integer
    Private Soft_Limit_mode(32) As Integer
    Private Limit_mode(32) As Integer
    Private PLUS_Limit(32) As Double      '1.4.12.24
    Private NEG_Limit(32) As Double      '1.4.12.24
    '2D move
    Private FA_Speed(32) As Double      '1.4.12.24
    Private Speed_range(32) As Double      '1.4.12.24
    Private Single_axis_move_profile(32) As Integer    '1.4.16.19   governing by AXIS no.
    '-----------------------------------------------------------------------
    '  Global Parameter of Multicard Function (*.INI)
    '2D move
    Private PIN23(16) As Integer                                        '1.4.12.24
    ''' <summary>
    ''' Per-card arrays declared with bound 16 hold 17 entries, indices 0 through 16.
    ''' </summary>
    Private PIN57(16) As Integer                                        '1.4.12.24
    '2D move
    Private Two_axis_circular_move_end_pos1(16) As Double               '1.4.12.24
    Private Two_axis_circular_move_end_pos2(16) As Double               '1.4.12.24
    Private Two_axis_circular_move_center_pos1(16) As Double            '1.4.12.24
    Private Two_axis_circular_move_center_pos2(16) As Double            '1.4.12.24
    Private Two_axis_circular_move_speed_min(16) As Double              '1.4.12.24
    Private Two_axis_circular_move_speed_max(16) As Double              '1.4.12.24
    Private Two_axis_circular_move_time_acc(16) As Double               '1.4.12.24
    Private Two_axis_circular_move_time_dec(16) As Double               '1.4.12.24
    Private Two_axis_circular_move_s_vsacc(16) As Double                '1.4.12.24
    Private Two_axis_circular_move_s_vsdec(16) As Double                '1.4.12.24
    '-----------------------------------------------------------------------
    '  Predefine of Input control register Bit and Variable
    Private para_flag As Integer
    Private timer1go As Boolean = False
    Private velcityarray(1) As Double

    ''' <summary>
    ''' The point buffers hold 256 entries, indices 0 to 255; PPdataCount and RunPPdataCount start
    ''' at 0, so the list begins empty.
    ''' </summary>
    Private PPdataX(255) As Double
    Private PPdataY(255) As Double
    Private PPdataCount As Integer = 0
    Private bolcenter As Boolean = False
    Private bolcenter2 As Boolean = False
    Private RunPPdataCount As Integer = 0
    Private Page As Integer
    Private RoomFactor As Integer

    '-----------------------------------------------------------------------
    Private StopButton As Object
    Private StartX As Object
    Private StartY As Double

    Private HomeSel As Integer
    Private Total_Card As Integer

    Private hJogThread As Integer
    Private hInterThread As Integer
    Private hThreadID As Integer
    Private iThreadID, ThreadID As Integer
    Private CurPosX, CurPosY As Double
    Private CmdX As Object
    Private CmdY As Double

    Private MaxSpeedLimit As Double
    '----

    '-----------------------------------------
    Dim Thread_InterThread32 As New System.Threading.Thread(AddressOf InterThread32)
    Dim Thread_JogThread32 As New System.Threading.Thread(AddressOf JogThread32)

    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        ' The default instance is claimed only if none exists yet. It goes to this form either
        ' while m_InitializingDefInstance is True, or when this form's type declares the
        ' assembly's entry point.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' If EntryPoint is Nothing, for example in an assembly with no entry method,
                    ' this line throws; the empty Catch swallows the exception and leaves the
                    ' default instance unset.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are disposed only on an explicit Dispose (Disposing True), not when
        ' called from finalization; the base form is disposed in both cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
