Option Strict Off
Option Explicit On

Partial Class fouraxisoperate34
    Inherits System.Windows.Forms.Form

    Private bolInRWData As Boolean = False
    Private move_direction(48) As Integer
    Private PLS_outmode_340(48) As Byte
    Private PLS_iptmode_340(48) As Byte
    Private CNT_src_340(48) As Byte
    Private HOME_mode_340(48) As Byte
    Private ORG_logic_340(48) As Byte
    Private ORG_Latch_340(48) As Byte
    Private EZ_logic_340(48) As Byte
    Private SD_logic_340(48) As Byte
    Private SD_Enable_340(48) As Byte
    Private INP_logic_340(48) As Byte
    Private INP_Enable_340(48) As Byte
    Private ALM_logic_340(48) As Byte
    Private ALM_mode_340(48) As Byte
    Private MANU_iptmode_340(48) As Byte
    Private OP_mode_340(48) As Byte
    Private INT_factor_340(48) As Integer
    Private SCALING_factor_ratio_340(48) As Double
    Private Pos_Err_Range(48) As Double
    Private Move_Mode(48) As Byte
    Private Repeat_Mode(48) As Byte
    Private Curve_Mode(48) As Byte
    Private ABSOLUTE_Move_Repeat_Mode(48) As Byte
    Private SVON_State(48) As Byte
    Private OM_Position1(48) As Double
    Private OM_Position2(48) As Double
    Private OM_Distance(48) As Double
    Private MP_Start_vel(48) As Double
    Private MP_Max_vel(48) As Double
    Private MP_Acceleration(48) As Double
    Private MP_Deceleration(48) As Double
    Private MP_S_Acceleration(48) As Double
    Private MP_S_Deceleration(48) As Double
    Private MP_Delay(48) As Double
    Private Motion_Status(48) As Integer
    Private Interrupt_Status(48) As Integer
    Private intChoiceCardNo1 As Integer = 0
    Private intChoiceAxisNo1 As Integer = 0
    Private intChoiceCardNo2 As Integer = 0
    Private intChoiceAxisNo2 As Integer = 0
    Private intChoiceCardNo3 As Integer = 0
    Private intChoiceAxisNo3 As Integer = 0
    Private intChoiceCardNo4 As Integer = 0
    Private intChoiceAxisNo4 As Integer = 0
    Private timer1go As Boolean = False
    Private in_move(3) As Integer
    Private velcityarray(3) As Double
    Private intChoiceAxisNoa(3) As Integer
    Private intSelectedIndexa(3) As Integer
    Private Thread_0 As New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Private Thread_1 As New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
    Private Thread_2 As New System.Threading.Thread(AddressOf Thread_repeat_mode_2)
    Private Thread_3 As New System.Threading.Thread(AddressOf Thread_repeat_mode_3)
    Private enc_ratio34(48) As Double
    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_GO_UP_2 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_2 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_DOWN_2 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Next_Axis_2 As System.Windows.Forms.Button
    Public WithEvents Next_Card_2 As System.Windows.Forms.Button
    Public WithEvents Distance2 As System.Windows.Forms.TextBox
    Public WithEvents cbo_Operation_Mode_2 As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Repeat_Mode_ON_2 As System.Windows.Forms.RadioButton
    Public WithEvents Repeat_Mode_OFF_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Public WithEvents Start_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents T_Deceleration_2 As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents _Label25_0 As System.Windows.Forms.Label
    Public WithEvents Accel_Label As System.Windows.Forms.Label
    Public WithEvents Decel_Label As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Public WithEvents Distance1 As System.Windows.Forms.TextBox
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents T_Deceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents T_Acceleration_1 As System.Windows.Forms.TextBox
    Public WithEvents Maximum_Velocity_1 As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents DBoolean2 As System.Windows.Forms.PictureBox
    Public WithEvents DBoolean3 As System.Windows.Forms.PictureBox
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents btnClearPlots As System.Windows.Forms.Button
End Class
