' Declares a Windows Forms window with buttons, a text box, a timer, group boxes and labels, plus
' per-axis setting and status arrays and two worker threads. Every per-axis array is indexed by
' axis number from 0 to 48, while small two-entry arrays and paired card and axis fields hold the
' two chosen axes. The constructor may record the instance as the shared default form before
' building the controls, and Dispose releases the component container before the base form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Threading

Partial Friend Class twoaxisoperate34
    Inherits System.Windows.Forms.Form
#Region "Windows 窗體設計工具產生的程式碼 "
    ''' <summary>
    ''' Owns designer components such as the tooltip and timer, and is disposed in Dispose when it
    ''' has been created.
    ''' </summary>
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
#End Region

    ''' <summary>
    ''' Shared default form, assigned only by the constructor and only while it is still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As twoaxisoperate34
    ''' <summary>
    ''' When True during construction, the instance being built becomes the default form without the
    ''' entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public bolInRWData As Boolean = False
    ''' <summary>
    ''' A bound of 48 gives 49 entries, indices 0 to 48, so the same axis index selects a value in
    ''' each of these arrays.
    ''' </summary>
    Public move_direction(48) As Integer
    Public PLS_outmode_340(48) As Byte
    Public PLS_iptmode_340(48) As Byte
    Public CNT_src_340(48) As Byte
    Public HOME_mode_340(48) As Byte
    Public ORG_logic_340(48) As Byte
    Public ORG_Latch_340(48) As Byte
    Public EZ_logic_340(48) As Byte
    Public SD_logic_340(48) As Byte
    Public SD_Enable_340(48) As Byte
    Public INP_logic_340(48) As Byte
    Public INP_Enable_340(48) As Byte
    Public ALM_logic_340(48) As Byte
    Public ALM_mode_340(48) As Byte
    Public MANU_iptmode_340(48) As Byte
    Public OP_mode_340(48) As Byte
    Public INT_factor_340(48) As Integer
    Public SCALING_factor_ratio_340(48) As Double
    Public Pos_Err_Range(48) As Double
    Public Move_Mode(48) As Byte
    Public Repeat_Mode(48) As Byte
    Public Curve_Mode(48) As Byte
    Public ABSOLUTE_Move_Repeat_Mode(48) As Byte
    Public SVON_State(48) As Byte
    Public OM_Position1(48) As Double
    Public OM_Position2(48) As Double
    Public OM_Distance(48) As Double
    Public MP_Start_vel(48) As Double
    Public MP_Max_vel(48) As Double
    Public MP_Acceleration(48) As Double
    Public MP_Deceleration(48) As Double
    Public MP_S_Acceleration(48) As Double
    Public MP_S_Deceleration(48) As Double
    Public MP_Delay(48) As Double
    Public Motion_Status(48) As Integer
    Public Interrupt_Status(48) As Integer
    ''' <summary>
    ''' Card and axis picked for the first and second axis of the pair; both start at card 0, axis
    ''' 0.
    ''' </summary>
    Private intChoiceCardNo1 As Integer = 0
    Private intChoiceAxisNo1 As Integer = 0
    Private intChoiceCardNo2 As Integer = 0
    Private intChoiceAxisNo2 As Integer = 0
    Private para_flag As Integer
    Private timer1go As Boolean = False
    ''' <summary>
    ''' A bound of 1 gives two entries, index 0 for the first chosen axis and index 1 for the
    ''' second.
    ''' </summary>
    Private in_move(1) As Integer
    Private velcityarray(1) As Double
    Private intChoiceAxisNoa(1) As Integer
    Private intSelectedIndexa(1) As Integer
    ''' <summary>
    ''' Both Thread objects are built when the form is constructed but are not started here; a
    ''' Thread object can be started only once.
    ''' </summary>
    Dim Thread_0 As New Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As New Thread(AddressOf Thread_repeat_mode_1)
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer
    Dim switch1 As Boolean
    Dim switch2 As Boolean
    Dim switch3 As Boolean
    Dim switch4 As Boolean
    Public enc_ratio34(48) As Double
    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance is recorded, so later forms never replace the
        ' default.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' For an assembly without an entry point, EntryPoint is Nothing and reading
                    ' DeclaringType throws; the empty Catch swallows that and leaves the default
                    ' unset.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releases the component container only on an explicit dispose, not during finalization.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must still run in both cases so the form's own window and controls are
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
